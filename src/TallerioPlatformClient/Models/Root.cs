using System;
using System.Collections.Generic;

namespace TallerioPlatformClient.Models
{
    /// <summary>
    /// The agenda of a clip as sent to the platform by AgendaSync.
    /// </summary>
    public class Root
    {
        public List<item> items { get; set; }
        public List<attendees> attendees { get; set; }
    }

    public class item
    {
        public string id { get; set; }
        public string title { get; set; }
        public string origin { get; set; }
        public string layout { get; set; }
        public string agendaid { get; set; }
        public string createdat { get; set; }
        public DateTime updatedat { get; set; }
        public int motionscount { get; set; }
        public int position { get; set; }
        public int note { get; set; }
        public string peak_guid { get; set; }
        public string agendanumber { get; set; }
        public string parent_id { get; set; }
        public string mema_guid { get; set; }
        public bool is_note_private { get; set; }
        public Dictionary<string, string> metadata { get; set; }
        public int foreignid { get; set; }
        public string visibility { get; set; }
        /// <summary>Seconds into the clip, or -1 for no timestamp.</summary>
        public int entrytime { get; set; }
        public string type { get; set; }
    }

    /// <summary>Attendees of the meeting (the client sends an empty list).</summary>
    public class attendees
    {
    }
}
