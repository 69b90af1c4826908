/*
 * Delegate mirroring OnSearchProgress, passing the page number and page count.
 */
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[ComVisible(false)]
	public delegate void _IPDFViewerEvents_OnSearchProgressEventHandler(int pageNumber, int PageCount);
}
