/*
 * Signature for handlers taking a sender and an _IPDFViewerEvents_OnShowSavePromptEvent argument.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public delegate void _IPDFViewerEvents_OnShowSavePromptEventHandler(object sender, _IPDFViewerEvents_OnShowSavePromptEvent e);
}
