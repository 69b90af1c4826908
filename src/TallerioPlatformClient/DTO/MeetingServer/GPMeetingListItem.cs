using System.Xml.Linq;

namespace TallerioPlatformClient.DTO.MeetingServer
{
    /// <summary>
    /// A meeting (platform event) in a list, read from an element with ID and Name attributes.
    /// </summary>
    public class GPMeetingListItem
    {
        public GPMeetingListItem(XElement element)
        {
            UID = (string)element.Attribute("ID");
            Name = (string)element.Attribute("Name");
        }

        public string UID { get; private set; }
        public string Name { get; private set; }
    }
}
