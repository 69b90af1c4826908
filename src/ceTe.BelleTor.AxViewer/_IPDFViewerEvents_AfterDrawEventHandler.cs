/*
 * Delegate matching the AfterDraw signature, hidden from COM by ComVisible(false).
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_AfterDrawEventHandler(int dc);
}
