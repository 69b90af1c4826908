/*
 * Holds a serializable list of Attendee objects that starts either empty or built from XML
 * elements.
 */
using System.Collections.Generic;
using System.Runtime.Serialization;
using System.Xml.Linq;



namespace Tallerio.MeetingServer.ServiceInterfaces
{
    [DataContract]
    public class Attendees
    {
        List<Attendee> _attendeeList;
        [DataMember]
        public List<Attendee> AttendeeList
        {
            get { return _attendeeList; }
            set { _attendeeList = value; }
        }

        public Attendees()
        {
            AttendeeList = new List<Attendee>();
        }

        /// <summary>
        /// Builds one Attendee per XElement and keeps the input order. An empty list leaves
        /// AttendeeList empty, and a null list throws when the loop starts.
        /// </summary>
        public Attendees(List<XElement> attendeeList)
        {
            AttendeeList = new List<Attendee>();
            Attendee attendee;
            foreach (XElement element in attendeeList)
            {
                attendee = new Attendee(element);
                AttendeeList.Add(attendee);
            }
        }

    }
}
