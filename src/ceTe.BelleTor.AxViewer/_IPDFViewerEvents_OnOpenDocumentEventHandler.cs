/*
 * Delegate matching OnOpenDocument, with the file path marshaled as BSTR.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnOpenDocumentEventHandler([MarshalAs(UnmanagedType.BStr)][In] string FilePath);
}
