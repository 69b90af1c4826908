// Stand-in for the Accela Web SDK (Accela.Web.SDK.ApplicationType): the kind of application the
// handlers are made for. Written from the callers in 007 (ClientConstructAPIManager).
namespace Accela.Web.SDK
{
    public enum ApplicationType
    {
        CIAP
    }
}
