/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_CustomFileGetSizeEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_CustomFileGetSizeEventHandler(object sender, _IPDFViewerEvents_CustomFileGetSizeEvent e);
}
