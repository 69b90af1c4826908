/*
 * Holds one short, error, copied from the constructor into a public field.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnOpenFileEvent
	{
		public _IPDFViewerEvents_OnOpenFileEvent (short error)
		{
			this.error = error;
		}
		
		public short error;
	}
}
