/*
 * Delegate matching OnOpenFile, receiving its Error code as a short.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnOpenFileEventHandler(short Error);
}
