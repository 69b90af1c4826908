/*
 * Delegate mirroring OnContextMenuIndex, receiving the chosen index as short.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnContextMenuIndexEventHandler(short nIndex);
}
