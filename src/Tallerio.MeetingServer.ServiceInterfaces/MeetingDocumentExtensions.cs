using System.Xml.Linq;

namespace Tallerio.MeetingDocumentLibrary
{
    /// <summary>
    /// Reads meeting document items laid out as &lt;Item&gt;&lt;Properties&gt;&lt;Name&gt;value&lt;/Name&gt;...&lt;/Properties&gt;&lt;/Item&gt;,
    /// the layout RollCallVoteItem.AsXElement writes.
    /// </summary>
    public static class XElementExtensions
    {
        /// <summary>
        /// The item's Properties child element, or null when the item has none.
        /// </summary>
        public static XElement Properties(this XElement item)
        {
            return item.Element("Properties");
        }

        /// <summary>
        /// Text of the named property; defaultValue when the item has no Properties element or
        /// that property is absent. A property that is present but empty gives an empty string.
        /// </summary>
        public static string PropertyValueOrDefault(this XElement item, string name, string defaultValue)
        {
            XElement properties = item.Properties();
            XElement property = properties != null ? properties.Element(name) : null;
            return property != null ? property.Value : defaultValue;
        }
    }
}

namespace Tallerio.MeetingServer.MeetingDocumentLibrary
{
    // Imported by ExtendedMeetingState.cs and VoteEntry.cs, which use no type from it.
}
