/*
 * Provides a process-wide clock that prefers the shared TimeManager's synced result and falls back
 * to the system clock. UTC, local time and offset each come from one TimeResult fetched per call.
 */
using System;
using CydeVio.GoodTimes;

namespace TimeSync
{
    public class TimeSyncManager
    {
        private static TimeManager mTimeManager;
        public static TimeManager TimeManager { get { return mTimeManager; } }
        /// <summary>
        /// Until this runs, the field stays null, so the time getters use the system clock.
        /// </summary>
        public static void Initialize()
        {
            mTimeManager = TimeManager.FromNistURLS(TimeSpan.FromMinutes(15), TimeSpan.FromMinutes(1), TimeManager.DefaultTimeServers);
        }

        public static TimeResult GetCurrentTimeResultOrDefault()
        {
            TimeResult lcRet = null;
            if (TimeManager != null)
            {
                // TryGetTime can return null, so a failed lookup also falls back to a TimeResult
                // built from DateTime.Now.
                lcRet = TimeManager.TryGetTime() ?? new TimeResult(DateTime.Now);
            }
            else
            {
                lcRet = new TimeResult(DateTime.Now);
            }
            return lcRet;
        }

        public static DateTime GetCurrentUTCTime()
        {
            return GetCurrentTimeResultOrDefault().GetTimeNowUTC();
        }

        public static DateTime GetCurrentLocalTime()
        {
            // Converting from UTC keeps the synced time, not the raw system local clock.
            return GetCurrentUTCTime().ToLocalTime();
        }

        public static TimeSpan GetOffset()
        {            
            return TimeSpan.FromSeconds(GetCurrentTimeResultOrDefault().GetSecondsOffsetFromSystemTime());
        }
        
        public static string GetDiagnosticString()
        {
            var asString = TimeManager.GetDiagnosticString();

            string sep = " ";
            DateTime now = GetCurrentTimeResultOrDefault().GetTimeNowUTC();
            now = now.ToLocalTime();
            // Appends local time in 12-hour form, e.g. 03:07:09 PM.
            return asString + sep + now.ToString("hh:mm:ss tt");
        }

    }
}
