/*
 * Holds a bool bShow and a short nResult in public fields, so a handler holding the object can
 * change either.
 */
namespace ceTe.BelleTor.AxViewer.Control
{
	public class _IPDFViewerEvents_OnShowSavePromptEvent
	{
		public _IPDFViewerEvents_OnShowSavePromptEvent (bool bShow, short nResult)
		{
			this.bShow = bShow;
			this.nResult = nResult;
		}
		
		public bool bShow;
		public short nResult;
	}
}
