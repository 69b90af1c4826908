/*
 * Holds one int, dc, copied from the constructor into a public field.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_BeforeDrawEvent
	{
		public _IPDFViewerEvents_BeforeDrawEvent (int dc)
		{
			this.dc = dc;
		}
		
		public int dc;
	}
}
