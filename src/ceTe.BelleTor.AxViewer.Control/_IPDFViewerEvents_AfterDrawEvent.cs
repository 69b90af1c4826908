/*
 * Holds one int, dc, copied from the constructor into a public field.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_AfterDrawEvent
	{
		public _IPDFViewerEvents_AfterDrawEvent (int dc)
		{
			this.dc = dc;
		}
		
		public int dc;
	}
}
