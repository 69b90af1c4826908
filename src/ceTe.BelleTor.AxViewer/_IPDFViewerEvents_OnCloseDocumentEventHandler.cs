/*
 * Delegate matching OnCloseDocument, with the path marshaled in as BSTR.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnCloseDocumentEventHandler([MarshalAs(UnmanagedType.BStr)][In] string FilePath);
}
