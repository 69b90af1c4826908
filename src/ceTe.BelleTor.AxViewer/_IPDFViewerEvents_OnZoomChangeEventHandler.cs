/*
 * Parameterless delegate matching OnZoomChange, not exposed to COM callers.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnZoomChangeEventHandler();
}
