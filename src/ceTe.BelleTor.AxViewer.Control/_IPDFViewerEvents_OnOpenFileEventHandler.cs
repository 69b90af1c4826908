/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnOpenFileEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnOpenFileEventHandler(object sender, _IPDFViewerEvents_OnOpenFileEvent e);
}
