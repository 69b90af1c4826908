namespace Tallerio.Components.ProxyFactory
{
    using System;
    using System.Net;

    /// <summary>
    /// Builds the web proxy that outgoing SDK connections use from the user's proxy settings.
    /// </summary>
    public static class ProxyFactory
    {
        /// <summary>
        /// Returns null (a direct connection) when the proxy is turned off. When the settings can't
        /// make a proxy, the reason goes to exceptionString and the system default proxy is
        /// returned instead.
        /// </summary>
        public static IWebProxy CreateProxy(
            bool isProxyEnabled,
            string proxyServerName,
            int proxyPort,
            bool bypassOnLocal,
            bool isProxyAuthenticationEnabled,
            string proxyUserName,
            string proxyUserPassword,
            ref string exceptionString)
        {
            if (!isProxyEnabled)
                return null;

            try
            {
                var proxy = new WebProxy(proxyServerName, proxyPort);
                proxy.BypassProxyOnLocal = bypassOnLocal;

                if (isProxyAuthenticationEnabled)
                    proxy.Credentials = new NetworkCredential(proxyUserName, proxyUserPassword);

                return proxy;
            }
            catch (Exception ex)
            {
                exceptionString = string.Format("Failed to create the proxy {0}:{1}: {2}", proxyServerName, proxyPort, ex.Message);
                return WebRequest.DefaultWebProxy;
            }
        }
    }
}
