/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnContextMenuIndexEvent
 * argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnContextMenuIndexEventHandler(object sender, _IPDFViewerEvents_OnContextMenuIndexEvent e);
}
