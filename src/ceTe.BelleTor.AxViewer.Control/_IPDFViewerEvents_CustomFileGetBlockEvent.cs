/*
 * Bundles three ints, pos, pBuf and size, each copied unchanged from the constructor into a
 * public, writable field.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_CustomFileGetBlockEvent
	{
		public _IPDFViewerEvents_CustomFileGetBlockEvent (int pos, int pBuf, int size)
		{
			this.pos = pos;
			this.pBuf = pBuf;
			this.size = size;
		}
		
		public int pos;
		public int pBuf;
		public int size;
	}
}
