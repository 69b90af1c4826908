/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnSearchProgressEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnSearchProgressEventHandler(object sender, _IPDFViewerEvents_OnSearchProgressEvent e);
}
