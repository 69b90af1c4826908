/*
 * Holds a string password and a bool cancel in public fields, so a handler holding the object can
 * change either.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnOpenPasswordEvent
	{
		public _IPDFViewerEvents_OnOpenPasswordEvent (string password, bool cancel)
		{
			this.password = password;
			this.cancel = cancel;
		}
		
		public string password;
		public bool cancel;
	}
}
