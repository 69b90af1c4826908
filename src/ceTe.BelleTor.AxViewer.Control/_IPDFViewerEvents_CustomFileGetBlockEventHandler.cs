/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_CustomFileGetBlockEvent
 * argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_CustomFileGetBlockEventHandler(object sender, _IPDFViewerEvents_CustomFileGetBlockEvent e);
}
