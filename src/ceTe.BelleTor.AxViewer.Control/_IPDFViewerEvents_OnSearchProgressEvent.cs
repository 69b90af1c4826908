/*
 * Holds two ints, pageNumber and pageCount, copied unchanged from the constructor; nothing here
 * checks their range or relation.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnSearchProgressEvent
	{
		public _IPDFViewerEvents_OnSearchProgressEvent (int pageNumber, int pageCount)
		{
			this.pageNumber = pageNumber;
			this.pageCount = pageCount;
		}
		
		public int pageNumber;
		public int pageCount;
	}
}
