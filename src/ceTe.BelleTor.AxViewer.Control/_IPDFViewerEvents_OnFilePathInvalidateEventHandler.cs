/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnFilePathInvalidateEvent
 * argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnFilePathInvalidateEventHandler(object sender, _IPDFViewerEvents_OnFilePathInvalidateEvent e);
}
