/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_AfterDrawEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_AfterDrawEventHandler(object sender, _IPDFViewerEvents_AfterDrawEvent e);
}
