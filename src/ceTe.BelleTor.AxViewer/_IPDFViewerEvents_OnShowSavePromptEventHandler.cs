/*
 * Delegate matching OnShowSavePrompt, where both ref arguments carry values back.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnShowSavePromptEventHandler(ref bool bShow, ref short nResult);
}
