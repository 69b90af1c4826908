/*
 * Delegate matching OnOpenPassword, whose ref parameters let a handler hand back password and
 * cancel.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnOpenPasswordEventHandler([MarshalAs(UnmanagedType.BStr)][In][Out] ref string Password, ref bool cancel);
}
