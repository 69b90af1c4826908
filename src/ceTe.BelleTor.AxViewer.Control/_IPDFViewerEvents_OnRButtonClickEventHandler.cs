/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnRButtonClickEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnRButtonClickEventHandler(object sender, _IPDFViewerEvents_OnRButtonClickEvent e);
}
