/*
 * Bundles three ints, hWnd, clientX and client, each copied unchanged from the constructor into a
 * public, writable field of the same name.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnRButtonClickEvent
	{
		public _IPDFViewerEvents_OnRButtonClickEvent (int hWnd, int clientX, int client)
		{
			this.hWnd = hWnd;
			this.clientX = clientX;
			this.client = client;
		}
		
		public int hWnd;
		public int clientX;
		public int client;
	}
}
