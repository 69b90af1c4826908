/*
 * Forwards Enterprise Library log entries to a MediaManager SDK connection, tagged with the
 * calling class and method, the entry assembly's module name, a category number, and the host name
 * and IP address. TraceData finds the caller by walking the stack for Log.LogMessage and reads
 * SiteId and Category from the entry's extended properties. It then calls the private WriteLine
 * overload, which opens the connection lazily through InitalizeSDK. The connection and the proxy
 * it last applied belong to each instance, while the proxy to use sits in a static field that
 * UpdateProxyInformation replaces.
 */
namespace Tallerio
{
    using System.Diagnostics;
    using Microsoft.Practices.EnterpriseLibrary.Common.Configuration;
    using Microsoft.Practices.EnterpriseLibrary.Logging;
    using Microsoft.Practices.EnterpriseLibrary.Logging.Configuration;
    using Microsoft.Practices.EnterpriseLibrary.Logging.Formatters;
    using Microsoft.Practices.EnterpriseLibrary.Logging.TraceListeners;
    using System;
    using System.ComponentModel;
    using System.Net;
    using System.Reflection;
    using Tallerio.Components.ProxyFactory;
    using Tallerio.MediaManager.SDK;

    [ConfigurationElementType(typeof (CustomTraceListenerData))]
    public class MediaManagerLogListener : CustomTraceListener
    {
        /// <summary>
        /// Connection opened by InitalizeSDK; null means not connected, and it is rebuilt on the
        /// next write after a failed send or a site change.
        /// </summary>
        private Tallerio.MediaManager.SDK.MediaManager _userSDK = null;
        private string _siteId = null;
        private IWebProxy _webProxy = null;

        /// <summary>
        /// The cast to int sends these as 0 to 3 in declaration order, so Error goes out as 3.
        /// </summary>
        public enum MediaManagerCategories { Audit, Info, Warning, Error };

        #region CustomTraceListener Members

        public override void TraceData(
            TraceEventCache eventCache,
            string source,
            TraceEventType eventType,
            int id,
            object data)
        {
            string siteID;
            string appName = "Unknown";
            string className = "UnknownClass";
            var category = MediaManagerCategories.Warning;

            try
            {
                var objStackTrace = new StackTrace();
                StackFrame objStackFrame = null;
                MethodBase mbase = null;

                //This will grab the class and method of the code being run.

                int intCol;
                // Walks from the outermost frame inwards; on a match, the frame at intCol + 1 is
                // the caller of Log.LogMessage. If no frame matches, mbase ends on frame 0, this
                // method, so className names TraceData.
                for (intCol = objStackTrace.FrameCount - 1; intCol >= 0; intCol--)
                {
                    objStackFrame = objStackTrace.GetFrame(intCol);

                    mbase = objStackFrame.GetMethod();

                    if (mbase.ReflectedType.Name == "Log" && mbase.Name == "LogMessage")
                    {
                        // we need to save the calling function, which will be in the next string
                        objStackFrame = objStackTrace.GetFrame(intCol + 1);
                        mbase = objStackFrame.GetMethod();
                        break;
                    }
                }
                className = string.Format(
                    "{0}::{1}", 
                    mbase.ReflectedType.Name.ToString(), 
                    mbase.Name);
            }
            catch (Exception)
            {
                // ok to ignore, reporting class name is a nice to have
            }

            // GetEntryAssembly can return null, for example when called from unmanaged code, and
            // appName then stays Unknown.
            Assembly currentAssembly = Assembly.GetEntryAssembly();
            if (currentAssembly != null)
                appName = currentAssembly.ManifestModule.Name;

            LogEntry objZinetLog = (LogEntry)data;

            // Entries with no extended properties are not forwarded at all.
            if (objZinetLog.ExtendedProperties.Count == 0)
                return;

            if (objZinetLog.ExtendedProperties.ContainsKey("SiteId")) // SiteId is being able to refer to different locations where the media is being uploaded
            {
                siteID = objZinetLog.ExtendedProperties["SiteId"] as string;
                // A different site id with an open connection disconnects and disposes it, so
                // InitalizeSDK connects again under the new site id.
                if (_siteId != siteID && _userSDK != null)
                {
                	// Reset connection to avoid "Site Verification Failed"
					_userSDK.Disconnect();
                    _userSDK.Dispose();
                	_userSDK = null;
                }
                _siteId = siteID;
            }


            // getting the Category value: used to distinguish the type of Analytic data being processed
            if (objZinetLog.ExtendedProperties.ContainsKey("Category"))
            {
                // The category is taken from the source name, not from the Category value, and
                // only when that key is present; otherwise it stays Warning. Source "Error"
                // lowercases to "error" and gives 3, while an unlisted source such as "General"
                // gives Audit, 0.
                switch (source.ToLower())
                {
                    case "audit":
                        category = MediaManagerCategories.Audit;
                        break;
                    case "info":
                        category = MediaManagerCategories.Info;
                        break;
                    case "warning":
                        category = MediaManagerCategories.Warning;
                        break;
                    case "error":
                        category = MediaManagerCategories.Error;
                        break;
                    default:
                        category = MediaManagerCategories.Audit;
                        break;
                }
            }

            string hostName = string.Empty, ipAddress = string.Empty;

            // Host lookup failures leave hostName and ipAddress empty, and the message is still
            // sent.
            try
            {
                hostName = Dns.GetHostName();
                IPAddress[] ipAddresses = Dns.GetHostByName(hostName).AddressList;

                if (ipAddresses.Length > 0)
                    ipAddress = ipAddresses[0].ToString();
            }
            catch (Exception) { }

            this.WriteLine(objZinetLog.Message, appName, className, (int)category, hostName, ipAddress);
        }

        public override void Write(string message)
        {
            // Nothing to write at this time
        }

        public override void WriteLine(string message)
        {
            // Nothing to write at this time
        }
        
        void WriteLine(string message, string applicationName, string className, int priority, string hostName, string ipAddress)
        {
            InitalizeSDK();
            message = string.Format("{0} ({1} - {2})", message, hostName, ipAddress);
            
            if (_userSDK != null)
            {
                try
                {
                    // UserSDK allows cross store sends
                    _userSDK.LogMessage(message, applicationName, className, priority);
                }
                catch (Exception)
                {
                    // A failed send tears the connection down, ignoring errors from the teardown
                    // itself. The message is lost, and the next write reconnects.
                    try { _userSDK.Disconnect(); } catch (Exception) { }
                    try { _userSDK.Dispose(); } catch (Exception) { }
                    _userSDK = null;
                }
            }
        }
        
        void InitalizeSDK()
        {
            // Already connected with the current shared proxy, so there is nothing to do.
            if (_userSDK != null && _webProxy == s_webProxy)
                return;

            try
            {
                //Cache proxy information at this level
                if (_userSDK != null && _webProxy != s_webProxy)
                {
                    // The shared proxy changed since this instance last applied it, so the open
                    // connection takes the new one.
                    _userSDK.Proxy = s_webProxy;
                    _webProxy = s_webProxy;
                }

                if (_userSDK == null)
                {
                    _userSDK = new Tallerio.MediaManager.SDK.MediaManager();
                    _userSDK.Proxy = s_webProxy;
                    _webProxy = s_webProxy;

                    var md5 = System.Security.Cryptography.MD5.Create();
                    // The second credential is the lowercase hex MD5 hash of the ASCII site id,
                    // with BitConverter's dashes removed. ServerConnect is also passed a time one
                    // day ahead.
                    string encryptedSiteId = BitConverter.ToString(md5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(_siteId))).Replace("-", "").ToLower();						
                    _userSDK.ServerConnect(_siteId, encryptedSiteId, DateTime.Now.AddDays(1));
                }
            }
            catch (Exception)
            {
                // Any failure while connecting leaves _userSDK null, so WriteLine skips the send
                // and the next write tries again.
                if (_userSDK != null)
                {
                    try { _userSDK.Disconnect(); } catch (Exception) { }
                    try { _userSDK.Dispose(); } catch (Exception) { }
                }
                _userSDK = null;
            }
        }

        #endregion

        #region ProxyConfiguration
        
        /// <summary>
        /// Static, so a proxy change is shared by all listener instances; each instance applies it
        /// while s_webProxy is not the proxy it applied last (_webProxy).
        /// </summary>
        private static IWebProxy s_webProxy = WebRequest.DefaultWebProxy;
       
        /// <summary>
        /// Builds a proxy from the settings and stores it in the shared field. Each instance
        /// applies it on its next forwarded write through InitalizeSDK.
        /// </summary>
        public static void UpdateProxyInformation(bool isProxyEnabled, string proxyServerName, int proxyPort,
            bool bypassOnLocal, bool isProxyAuthenticationEnabled, string proxyUserName,
            string proxyUserPassword)
        {
            string exceptionString = String.Empty;

            s_webProxy = ProxyFactory.CreateProxy(
                isProxyEnabled,
                proxyServerName,
                proxyPort,
                bypassOnLocal,
                isProxyAuthenticationEnabled,
                proxyUserName,
                proxyUserPassword,
                ref exceptionString);

            // Proxy creation errors come back through exceptionString and are logged under the
            // Error category.
            if (exceptionString != string.Empty) Log.LogMessage("Error", exceptionString);
        }
        
        #endregion
    }
}
