/*
 * Delegate matching OnDbClick, carrying a window handle and client coordinates.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnDbClickEventHandler(int hWnd, int ClientX, int ClientY);
}
