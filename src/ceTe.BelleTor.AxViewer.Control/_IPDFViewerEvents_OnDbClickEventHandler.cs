/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnDbClickEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnDbClickEventHandler(object sender, _IPDFViewerEvents_OnDbClickEvent e);
}
