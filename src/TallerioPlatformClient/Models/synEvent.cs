using System;

namespace TallerioPlatformClient.Models
{
    /// <summary>
    /// An event as the platform's REST API takes it for create and update.
    /// </summary>
    public class synEvent
    {
        public string name { get; set; }
        public int folderid { get; set; }
        public int cameraid { get; set; }
        public DateTime starttime { get; set; }
        public int duration { get; set; }
        public bool record { get; set; }
        public bool broadcast { get; set; }
    }
}
