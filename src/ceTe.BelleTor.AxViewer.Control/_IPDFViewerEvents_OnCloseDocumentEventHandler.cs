/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnCloseDocumentEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnCloseDocumentEventHandler(object sender, _IPDFViewerEvents_OnCloseDocumentEvent e);
}
