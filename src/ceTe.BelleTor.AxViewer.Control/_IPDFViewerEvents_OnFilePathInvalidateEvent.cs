/*
 * Holds one string, warnString, stored as given, so it may be null.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnFilePathInvalidateEvent
	{
		public _IPDFViewerEvents_OnFilePathInvalidateEvent (string warnString)
		{
			this.warnString = warnString;
		}
		
		public string warnString;
	}
}
