/*
 * Delegate mirroring CustomFileGetBlock, taking position, buffer and size as ints.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_CustomFileGetBlockEventHandler(int pos, int pBuf, int size);
}
