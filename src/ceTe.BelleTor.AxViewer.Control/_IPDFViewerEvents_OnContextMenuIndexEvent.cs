/*
 * Holds one short, nIndex, copied from the constructor into a public field.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnContextMenuIndexEvent
	{
		public _IPDFViewerEvents_OnContextMenuIndexEvent (short nIndex)
		{
			this.nIndex = nIndex;
		}
		
		public short nIndex;
	}
}
