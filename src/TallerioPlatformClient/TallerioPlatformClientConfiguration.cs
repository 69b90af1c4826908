using System.Configuration;

namespace TallerioPlatformClient
{
    /// <summary>
    /// Settings of the Tallerio platform client. The platform host, key and key type come from the
    /// caller (CreateAndConnect); this holds what the callers don't pass.
    /// </summary>
    public static class TallerioPlatformClientConfiguration
    {
        private static string _apiScheme;

        /// <summary>
        /// Scheme of the platform's REST API ("https" unless the appSetting
        /// "TallerioPlatformApiScheme" says otherwise).
        /// </summary>
        public static string ApiScheme
        {
            get
            {
                if (string.IsNullOrEmpty(_apiScheme))
                {
                    _apiScheme = ConfigurationManager.AppSettings["TallerioPlatformApiScheme"];
                    if (string.IsNullOrEmpty(_apiScheme)) _apiScheme = "https";
                }
                return _apiScheme;
            }
            set { _apiScheme = value; }
        }
    }
}
