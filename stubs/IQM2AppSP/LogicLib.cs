// Stand-in for IQM2AppSP (App_Code.LogicLib.LogicLib): the members 020 (Util.GetFileAssignId, Util.ConvertTimeZone)
// calls. Time zones are converted with the framework's zone list; file assignment belongs to the portal's own
// database, which does not exist here, so it fails with NotSupportedException.
using System;
using System.Globalization;

namespace IQM2AppSP.App_Code.LogicLib
{
    public static class LogicLib
    {
        public static int GetFileAssignId(string fileName, M2Common.M2Entry m2Entry, M2Common.AttachmentType attachmentType, string letterId, string date, string template)
        {
            throw new NotSupportedException("File assignment needs the web portal's database, which is not available here.");
        }

        /// <summary>Converts a local date and time (text) into the named time zone; text that is no date comes back unchanged.</summary>
        public static string ConvertTimeZone(string value, string timeZone)
        {
            if (!DateTime.TryParse(value, CultureInfo.CurrentCulture, DateTimeStyles.None, out var local)) return value;
            TimeZoneInfo zone;
            try { zone = TimeZoneInfo.FindSystemTimeZoneById(timeZone); }
            catch (TimeZoneNotFoundException) { return value; }
            return TimeZoneInfo.ConvertTime(local, TimeZoneInfo.Local, zone).ToString(CultureInfo.CurrentCulture);
        }
    }
}
