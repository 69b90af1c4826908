/*
 * Delegate matching the BeforeDraw signature, kept invisible to COM callers.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_BeforeDrawEventHandler(int dc);
}
