namespace TallerioPlatformClient.DTO.MeetingServer
{
    /// <summary>
    /// The platform's answer to starting a meeting: the player URL, the live event stream URL and
    /// the clip that records it.
    /// </summary>
    public class EventStart
    {
        public string streamUrl { get; set; }
        public string eventStreamUrl { get; set; }
        public string clipUid { get; set; }
    }
}
