// Stand-in for the Foxit PDF SDK interop assembly (FoxitPDFSDKProLib): the other half of the
// partial _DFoxitPDFSDKEvents_EventProvider, which the repository does not hold. It has to live in
// this assembly because the provider is an internal partial class. Dispose calls Cleanup.
namespace FoxitPDFSDKProLib
{
    internal sealed partial class _DFoxitPDFSDKEvents_EventProvider
    {
        /// <summary>
        /// Unadvises every sink that is still registered and releases the connection point, which
        /// leaves the provider as it was before its first add. With no sink registered it does
        /// nothing.
        /// </summary>
        private void Cleanup()
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                    return;
                try
                {
                    foreach (_DFoxitPDFSDKEvents_SinkHelper sinkHelper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
                catch (System.Exception)
                {
                }
                this.m_ConnectionPoint = null;
                this.m_aEventSinkHelpers = null;
            }
        }
    }
}
