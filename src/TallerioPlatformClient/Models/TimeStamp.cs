namespace TallerioPlatformClient.Models
{
    /// <summary>
    /// A timestamp set on a clip while a meeting records: the agenda item (uid, parentuid) reached
    /// at entrytime seconds into the event.
    /// </summary>
    public class TimeStamp
    {
        public string id { get; set; }
        public string uid { get; set; }
        public string parentuid { get; set; }
        public string sourceuid { get; set; }
        public int entrytime { get; set; }
        public string name { get; set; }
        public string visibility { get; set; }
        public string type { get; set; }
    }
}
