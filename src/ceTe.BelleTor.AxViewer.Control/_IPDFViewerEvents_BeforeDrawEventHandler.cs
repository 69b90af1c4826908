/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_BeforeDrawEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_BeforeDrawEventHandler(object sender, _IPDFViewerEvents_BeforeDrawEvent e);
}
