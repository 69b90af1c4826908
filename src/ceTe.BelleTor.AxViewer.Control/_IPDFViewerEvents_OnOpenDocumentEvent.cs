/*
 * Holds one string, filePath, stored as given, so it may be null.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnOpenDocumentEvent
	{
		public _IPDFViewerEvents_OnOpenDocumentEvent (string filePath)
		{
			this.filePath = filePath;
		}
		
		public string filePath;
	}
}
