/*
 * Delegate mirroring OnFilePathInvalidate, with the warning text marshaled as BSTR.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnFilePathInvalidateEventHandler([MarshalAs(UnmanagedType.BStr)][In] string WarnString);
}
