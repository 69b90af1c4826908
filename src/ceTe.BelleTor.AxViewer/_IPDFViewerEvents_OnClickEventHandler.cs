/*
 * Delegate matching OnClick, carrying a window handle and client coordinates.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnClickEventHandler(int hWnd, int ClientX, int ClientY);
}
