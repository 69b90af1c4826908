using System;
using System.Collections.Generic;
using System.Diagnostics;
using Microsoft.Practices.EnterpriseLibrary.Logging;
using System.ComponentModel;

namespace Tallerio
{
    //Use this class to log messages to the configured trace listeners.
    public static class Log
    {
        static string _siteId = string.Empty;

        //The Entlib logging APIs are incredibly complex, so I'm creating some simple APIs to 
        //encapsulate them. These can be expanded to take in whatever enterprise lib paramters
        //you need to manage within the group's code.
        public static void InitializeSiteId(string siteId)
        {
            // Not synchronized; every later LogMessage call tags its entry with whatever value was
            // set last, and the default is an empty string.
            _siteId = siteId;
        }


        public static void LogMessage(string category, string message)
        {
            string origMessage = message;
            try
            {
                // the Write static method uses the following all through, because we're using the configured logger
                Dictionary<string, object> extendedProperties = new Dictionary<string, object>();
                // The remote listener returns early when ExtendedProperties is empty, so these two
                // keys are what let this overload reach it.
                extendedProperties.Add("SiteId", _siteId);
                extendedProperties.Add("Category", category);
                LogEntry log = new LogEntry();
                log.Categories.Add(category);
                log.Message = message;
                log.ExtendedProperties = extendedProperties;
                Logger.Write(log);
            }
            catch (Exception ex)
            {
                // Failures are swallowed so that logging never throws into the caller; the
                // composed text is not written anywhere.
                origMessage = string.Format("Failed to write message: {0} received exception {1} {2}", 
                    origMessage, ex.ToString(), ex.StackTrace);
            }
        }

        /// <summary>
        /// The caller's properties become the entry's ExtendedProperties as given; an empty
        /// dictionary means the remote listener skips the entry.
        /// </summary>
        public static void LogMessage(
            ICollection<string> categories, string message, int priority, 
            int eventId, TraceEventType severity, string title, 
            IDictionary<string, object> properties)
        {
            string origMessage = message;
            try
            {
                LogEntry log = new LogEntry();
                log.Message = message;
                log.Categories = categories;
                log.Priority = priority;
                log.EventId = eventId;
                log.Severity = severity;
                log.Title = title;
                // The timestamp is local time, taken when the entry is built rather than when a
                // listener handles it.
                log.TimeStamp = DateTime.Now;
                log.ExtendedProperties = properties;
                Logger.Write(log);
            }
            catch (Exception ex)
            {
                origMessage = string.Format("Failed to write message: {0} received exception {1} {2}", origMessage, ex.ToString(), ex.StackTrace);
            }
        }

    }
}
