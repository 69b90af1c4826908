/*
 * Tests the meeting server's data contracts that fill their string properties from XML through
 * Init. Shared builders give sample agenda item, motion and vote XML. The tests check the values
 * read, the defaults for missing, empty or null input, a vote's round trip through AsXElement, and
 * that a full ExtendedMeetingState survives DataContractSerializer.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.Serialization;
using System.Xml.Linq;
using NUnit.Framework;

namespace Tallerio.MeetingServer.ServiceInterfaces.Tests
{
    [TestFixture]
    public class DataContractTests
    {
        /// <summary>
        /// A fully filled item with two Speaker elements. The first Speaker also serves as the
        /// current speaker of the extended state.
        /// </summary>
        private static XElement AgendaItemXml()
        {
            return XElement.Parse(@"
<AgendaItem>
  <Properties>
    <ID>12</ID>
    <AgendaItemText>Approve the budget</AgendaItemText>
    <Department>Finance</Department>
    <SuggestedAction>Approve</SuggestedAction>
    <ActivationTime>2024-03-05T19:02:00</ActivationTime>
    <SuppressForOutput>False</SuppressForOutput>
    <DisplayName>4.a</DisplayName>
    <Speakers>
      <Speaker><ID>1</ID><SpeakerType>Public</SpeakerType><Duration>180</Duration><TimerState>Stopped</TimerState><ItemID>12</ItemID><Name>Ann Lee</Name></Speaker>
      <Speaker><ID>2</ID><SpeakerType>Staff</SpeakerType><Duration>60</Duration><TimerState>Running</TimerState><ItemID>12</ItemID><Name>Bo Kim</Name></Speaker>
    </Speakers>
  </Properties>
</AgendaItem>");
        }

        /// <summary>
        /// ActivationTime here is only a time of day, and Mover and Seconder are person IDs.
        /// </summary>
        private static XElement MotionXml()
        {
            return XElement.Parse(@"
<MotionItem>
  <Properties>
    <ID>7</ID><State>Seconded</State><Mover>3</Mover><Seconder>5</Seconder><MotionAction>Approve</MotionAction>
    <MotionText>Move to approve</MotionText><ActivationTime>19:05</ActivationTime><SuppressForOutput>False</SuppressForOutput><DisplayName>Motion 1</DisplayName>
  </Properties>
</MotionItem>");
        }

        /// <summary>
        /// Built in code rather than parsed, so the tests can read it back from its own AsXElement
        /// output.
        /// </summary>
        private static RollCallVoteItem Vote()
        {
            // ActivationTime is left unset; after the round trip it reads as an empty string.
            var vote = new RollCallVoteItem { ID = "9", MotionID = "7", State = "Closed", PassageNumerator = "2", PassageDenominator = "3", Passage = "Passed", DisplayName = "Vote 1" };
            vote.Votes.Add(new VoteEntry("3", "Yes"));
            vote.Votes.Add(new VoteEntry("5", "No"));
            return vote;
        }

        [Test]
        public void AgendaItem_FromAgendaXml()
        {
            var item = new AgendaItem();
            item.Init(AgendaItemXml());

            Assert.AreEqual("12", item.ID);
            Assert.AreEqual("Approve the budget", item.AgendaItemText);
            Assert.AreEqual("Finance", item.Department);
            Assert.AreEqual("4.a", item.DisplayName);
            // An item read from XML has Status "0", while Init(null) gives Status "2" with a
            // message.
            Assert.AreEqual("0", item.Status);
            Assert.AreEqual(new[] { "Ann Lee", "Bo Kim" }, item.Speakers.Select(s => s.Name).ToArray());
            Assert.AreEqual("Running", item.Speakers[1].TimerState);
        }

        [Test]
        public void AgendaItem_MissingPropertiesAndSpeakers_GiveEmptyValues()
        {
            var item = new AgendaItem();
            // With only an ID, missing text properties read as "" and a missing Speakers element
            // as an empty list.
            item.Init(XElement.Parse("<AgendaItem><Properties><ID>12</ID></Properties></AgendaItem>"));

            Assert.AreEqual("12", item.ID);
            Assert.AreEqual("", item.Department);
            Assert.IsEmpty(item.Speakers);
        }

        [Test]
        public void AgendaItem_NoActiveItem_IsNotActive()
        {
            var item = new AgendaItem();
            item.Init(null);

            Assert.AreEqual("2", item.Status);
            Assert.AreEqual("No Active AgendaItem", item.StatusMessage);
        }

        [Test]
        public void MotionItem_FromXml()
        {
            var motion = new MotionItem();
            motion.Init(MotionXml());

            Assert.AreEqual("7", motion.ID);
            Assert.AreEqual("Seconded", motion.State);
            Assert.AreEqual("5", motion.Seconder);
            Assert.AreEqual("Move to approve", motion.MotionText);
        }

        [Test]
        public void RollCallVoteItem_XmlReadsBack()
        {
            var copy = new RollCallVoteItem();
            copy.Init(Vote().AsXElement());

            Assert.AreEqual("7", copy.MotionID);
            Assert.AreEqual("Passed", copy.Passage);
            Assert.AreEqual("", copy.ActivationTime);
            Assert.AreEqual(new[] { "3:Yes", "5:No" }, copy.Votes.Select(v => v.PersonID + ":" + v.Vote).ToArray());
        }

        [Test]
        public void RollCallVoteItem_WithoutVotes_Throws()
        {
            var vote = new RollCallVoteItem();
            // Without a Votes element, Init throws NullReferenceException, and the test expects
            // exactly that exception type.
            Assert.Throws<System.NullReferenceException>(() => vote.Init(XElement.Parse("<RollCallVoteItem><Properties><ID>9</ID></Properties></RollCallVoteItem>")));
        }

        [Test]
        public void Attendees_FromXml_MissingFlagsAreFalse()
        {
            // The attendees cover every case of the flags. For the second, the empty IsVoting and
            // the missing IsMeetingChair both read "False", but the empty LoggedIn stays "". For
            // the third, with only a PersonID, LoggedIn reads "False" and Title "".
            var attendees = new Attendees(new List<XElement>
            {
                XElement.Parse("<Attendee><PersonID>3</PersonID><IsVoting>True</IsVoting><IsMeetingChair>True</IsMeetingChair><FullName>Ann Lee</FullName><LoggedIn>True</LoggedIn></Attendee>"),
                XElement.Parse("<Attendee><PersonID>5</PersonID><IsVoting></IsVoting><FullName>Bo Kim</FullName><LoggedIn></LoggedIn></Attendee>"),
                XElement.Parse("<Attendee><PersonID>6</PersonID></Attendee>"),
            });

            Assert.AreEqual(new[] { "3", "5", "6" }, attendees.AttendeeList.Select(a => a.PersonID).ToArray());
            Assert.AreEqual("True", attendees.AttendeeList[0].IsMeetingChair);
            Assert.AreEqual("False", attendees.AttendeeList[1].IsVoting);
            Assert.AreEqual("False", attendees.AttendeeList[1].IsMeetingChair);
            Assert.AreEqual("", attendees.AttendeeList[1].LoggedIn);
            Assert.AreEqual("False", attendees.AttendeeList[2].LoggedIn);
            Assert.AreEqual("", attendees.AttendeeList[2].Title);
        }

        [Test]
        public void ExtendedMeetingState_FromXml_TravelsAsDataContract()
        {
            var state = new ExtendedMeetingState();
            // The state goes in as the enum's integer value, which the receiving check expects to
            // be 1.
            state.Init((int)MeetingStates.Running, AgendaItemXml(), MotionXml(), Vote().AsXElement(), AgendaItemXml().Descendants("Speaker").First());

            var serializer = new DataContractSerializer(typeof(ExtendedMeetingState));
            var stream = new MemoryStream();
            serializer.WriteObject(stream, state);
            // The stream is rewound after writing so ReadObject starts from the serialized
            // contract's beginning.
            stream.Position = 0;
            var received = (ExtendedMeetingState)serializer.ReadObject(stream);

            Assert.AreEqual(1, received.MeetingState);
            Assert.AreEqual("Approve the budget", received.ActiveAgendaItem.AgendaItemText);
            Assert.AreEqual(2, received.ActiveAgendaItem.Speakers.Count);
            Assert.AreEqual("Move to approve", received.CurrentMotion.MotionText);
            Assert.AreEqual("No", received.CurrentVote.Votes[1].Vote);
            Assert.AreEqual("Ann Lee", received.CurrentSpeaker.Name);
        }
    }
}
