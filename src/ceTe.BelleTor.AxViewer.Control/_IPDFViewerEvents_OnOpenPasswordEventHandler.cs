/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnOpenPasswordEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnOpenPasswordEventHandler(object sender, _IPDFViewerEvents_OnOpenPasswordEvent e);
}
