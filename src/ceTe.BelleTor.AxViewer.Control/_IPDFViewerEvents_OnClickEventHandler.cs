/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnClickEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnClickEventHandler(object sender, _IPDFViewerEvents_OnClickEvent e);
}
