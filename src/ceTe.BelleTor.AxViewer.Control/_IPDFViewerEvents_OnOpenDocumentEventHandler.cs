/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnOpenDocumentEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnOpenDocumentEventHandler(object sender, _IPDFViewerEvents_OnOpenDocumentEvent e);
}
