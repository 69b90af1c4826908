using System.Net;

namespace TallerioPlatformClient.GPUtil
{
    /// <summary>
    /// WebClient used for clip downloads from the media vault.
    /// </summary>
    public class WebClientExtended : WebClient
    {
    }
}
