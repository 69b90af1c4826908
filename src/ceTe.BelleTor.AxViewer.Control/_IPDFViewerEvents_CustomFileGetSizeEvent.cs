/*
 * Holds one int, size, copied from the constructor into a public field.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_CustomFileGetSizeEvent
	{
		public _IPDFViewerEvents_CustomFileGetSizeEvent (int size)
		{
			this.size = size;
		}
		
		public int size;
	}
}
