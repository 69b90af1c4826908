// Stand-in for CydeVio.GoodTimes (TimeResult): a time reading kept as its offset from the system
// clock, written from the callers in 013 TimeSync.
using System;

namespace CydeVio.GoodTimes
{
    public class TimeResult
    {
        private readonly TimeSpan mOffset;

        /// <summary>Where the time came from (a server URL, or "system clock").</summary>
        internal string Source { get; private set; }

        /// <summary>The time is taken to be "now": its difference from the system clock is kept.</summary>
        public TimeResult(DateTime timeNow)
            : this(timeNow.ToUniversalTime(), DateTime.UtcNow, "system clock")
        {
        }

        internal TimeResult(DateTime timeUtc, DateTime systemUtc, string source)
        {
            mOffset = timeUtc - systemUtc;
            Source = source;
        }

        public DateTime GetTimeNowUTC()
        {
            return DateTime.UtcNow + mOffset;
        }

        public double GetSecondsOffsetFromSystemTime()
        {
            return mOffset.TotalSeconds;
        }
    }
}
