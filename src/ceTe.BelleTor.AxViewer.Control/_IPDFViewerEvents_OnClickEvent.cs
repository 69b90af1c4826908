/*
 * Bundles three ints, hWnd, clientX and clientY, copied unchanged from the constructor into public
 * fields that any holder may overwrite.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnClickEvent
	{
		public _IPDFViewerEvents_OnClickEvent (int hWnd, int clientX, int clientY)
		{
			this.hWnd = hWnd;
			this.clientX = clientX;
			this.clientY = clientY;
		}
		
		public int hWnd;
		public int clientX;
		public int clientY;
	}
}
