/*
 * Bundles a meeting's integer state code with its active agenda item, current motion, roll-call
 * vote and current speaker into one data contract. The constructor creates an empty object for
 * each of the four parts. Init then fills those same objects from XML elements instead of
 * replacing them. If any of the four properties has been set to null, Init throws.
 */
using System.Runtime.Serialization;
using System.Xml.Linq;

using Tallerio.MeetingServer.MeetingDocumentLibrary;

namespace Tallerio.MeetingServer.ServiceInterfaces
{
    [DataContract]
    public class ExtendedMeetingState
    {

        int _meetingState;
         [DataMember]
        public int MeetingState
        {
            get { return _meetingState; }
            set { _meetingState = value; }
        }
        
        AgendaItem _activeAgendaItem;
         [DataMember]
        public AgendaItem ActiveAgendaItem
        {
            get { return _activeAgendaItem; }
            set { _activeAgendaItem = value; }
        }
        
        MotionItem _currentMotion;
         [DataMember]
        public MotionItem CurrentMotion
        {
            get { return _currentMotion; }
            set { _currentMotion = value; }
        }

        RollCallVoteItem _currentVote;
        [DataMember]
        public RollCallVoteItem CurrentVote
        {
            get { return _currentVote; }
            set { _currentVote = value; }
        }

        Speaker _currentSpeaker;
        [DataMember]
        public Speaker CurrentSpeaker
        {
            get { return _currentSpeaker; }
            set { _currentSpeaker = value; }
        }


        /// <summary>
        /// The state code is copied as given, with no range check. Each XElement is then handed to
        /// the Init method of the matching object that already exists.
        /// </summary>
        public void Init(int meetingState, XElement activeAgendaItem, XElement currentMotion, XElement currentVote, XElement currentSpeaker)
        {
            MeetingState = meetingState;
            ActiveAgendaItem.Init(activeAgendaItem);
            CurrentMotion.Init(currentMotion);
            CurrentVote.Init(currentVote);
            CurrentSpeaker.Init(currentSpeaker);
        }
                 
        /// <summary>
        /// Creating all four objects here is what lets Init call their Init methods without null
        /// checks.
        /// </summary>
        public ExtendedMeetingState()
        {
            ActiveAgendaItem = new AgendaItem();
            CurrentMotion = new MotionItem();
            CurrentVote = new RollCallVoteItem();
            CurrentSpeaker = new Speaker();
        }
    }
}
