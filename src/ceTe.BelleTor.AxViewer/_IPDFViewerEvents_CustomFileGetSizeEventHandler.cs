/*
 * Delegate mirroring CustomFileGetSize, where the handler supplies size through ref.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_CustomFileGetSizeEventHandler(ref int size);
}
