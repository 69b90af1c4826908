/*
 * Delegate matching OnRButtonClick, with a window handle and two coordinate ints.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnRButtonClickEventHandler(int hWnd, int ClientX, int Client);
}
