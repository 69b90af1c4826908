/*
 * Data contracts that carry meeting state (agenda items with their speakers, attendees, motions,
 * roll-call votes and a client identity) across a WCF service boundary, filled from meeting XML.
 * Agenda, motion and roll-call items read named values through PropertyValueOrDefault with an
 * empty-string default, while Attendee and Speaker read direct child elements. RollCallVoteItem
 * can also write itself back to XML under the same element names its Init reads. Every field,
 * including flags, counts and times, travels as a string.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Serialization;
using System.ServiceModel;
using System.ServiceModel.Configuration;
using System.ServiceModel.Description;
using System.Xml.Linq;
using Tallerio.MeetingDocumentLibrary;

namespace Tallerio.MeetingServer.ServiceInterfaces
{
    /// <summary>
    /// The parameterless constructor marks a new instance as uninitialized, and Init then moves it
    /// to Ok or NotActive depending on whether an element was supplied.
    /// </summary>
    [DataContract]
    public class AgendaItem
    {
        [DataMember]
        public string ID { get; set; }
        [DataMember]
        public string AgendaItemText { get; set; }
        [DataMember]
        public string Department { get; set; }
        [DataMember]
        public string SuggestedAction { get; set; }
        [DataMember]
        public string ActivationTime { get; set; }
        [DataMember]
        public string SuppressForOutput { get; set; }
        [DataMember]
        public string DisplayName { get; set; }
        /// <summary>
        /// Stays null until Init runs with a non-null element, because the constructor does not
        /// create the list.
        /// </summary>
        [DataMember]
        public List<Speaker> Speakers { get; set; }
        /// <summary>
        /// Holds the StatusValues number as text, for example "0" for Ok or "2" for NotActive, with
        /// StatusMessage giving the readable form.
        /// </summary>
        [DataMember]
        public string Status { get; set; }
        [DataMember]
        public string StatusMessage { get; set; }

        /// <summary>
        /// Members number 0 to 3 in declaration order, and ToString("D") is used on them so clients
        /// receive the digit rather than the name.
        /// </summary>
        public enum StatusValues
        {
            Ok = 0,
            UnInitialized,
            NotActive,
            ExceptionEncountered
        }

        /// <summary>
        /// A null element means there is no active agenda item; otherwise each property is copied,
        /// and any that is absent becomes an empty string.
        /// </summary>
        public void Init(XElement agendaItem)
        {
            if (agendaItem != null)
            {
                ID = agendaItem.PropertyValueOrDefault("ID", String.Empty);
                AgendaItemText = agendaItem.PropertyValueOrDefault("AgendaItemText", String.Empty);
                Department = agendaItem.PropertyValueOrDefault("Department", String.Empty);
                SuggestedAction = agendaItem.PropertyValueOrDefault("SuggestedAction", String.Empty);
                ActivationTime = agendaItem.PropertyValueOrDefault("ActivationTime", String.Empty);
                SuppressForOutput = agendaItem.PropertyValueOrDefault("SuppressForOutput", String.Empty);
                DisplayName = agendaItem.PropertyValueOrDefault("DisplayName", String.Empty);

                // A fresh list on every call keeps repeated Init calls from piling up speakers,
                // and it stays empty when the XML has no Speakers element.
                Speakers = new List<Speaker>();

                // Element returns null when Speakers is absent, so this check keeps the loop from
                // calling Elements on null.
                if (agendaItem.Properties().Element("Speakers") != null)
                {
                    foreach (var speakerElement in agendaItem.Properties().Element("Speakers").Elements("Speaker"))
                    {
                        var speaker = new Speaker();
                        speaker.Init(speakerElement);
                        Speakers.Add(speaker);
                    }
                }

                Status = StatusValues.Ok.ToString("D");
                StatusMessage = "OK";
            }
            else
            {                
                // Only the status pair changes here; the other fields keep whatever they held
                // before, which is null on a new instance.
                Status = StatusValues.NotActive.ToString("D");
                StatusMessage = "No Active AgendaItem";
            }
        }

        /// <summary>
        /// Sets Status to "1" so that a serialized but never-initialized item can be told apart
        /// from one with no active agenda item.
        /// </summary>
        public AgendaItem()
        {
            Status = StatusValues.UnInitialized.ToString("D");
            StatusMessage = "Uninitialized AgendaItem";
        }
    }

    /// <summary>
    /// Pairs a client identifier with a timestamp, and both are set only through the constructor.
    /// </summary>
    [DataContract]
    public class ClientContext
    {
        [DataMember]
        public string ClientId { get; set; }
        [DataMember]
        public DateTime TimeStamp { get; set; }
        public ClientContext(string id, DateTime timeStamp)
        {
            ClientId = id;
            TimeStamp = timeStamp;
        }
    }

    /// <summary>
    /// Built directly from an element whose values are immediate children; a null element leaves
    /// every field null.
    /// </summary>
    [DataContract]
    public class Attendee
    {
        [DataMember]
        public string PersonID { get; set; }
        [DataMember]
        public string IsVoting { get; set; }
        [DataMember]
        public string IsMeetingChair { get; set; }
        [DataMember]
        public string Title { get; set; }
        [DataMember]
        public string FullName { get; set; }
        [DataMember]
        public string Status { get; set; }
        [DataMember]
        public string LoggedIn { get; set; }

        public Attendee(XElement attendee)
        {
            if (attendee != null)
            {
                PersonID = attendee.Element("PersonID") != null ? attendee.Element("PersonID").Value : String.Empty;
                // IsVoting and IsMeetingChair fall back to "False" when the child element is
                // missing or empty.
                IsVoting = attendee.Element("IsVoting") != null && attendee.Element("IsVoting").Value != String.Empty ? attendee.Element("IsVoting").Value : false.ToString();
                IsMeetingChair = attendee.Element("IsMeetingChair") != null && attendee.Element("IsMeetingChair").Value != String.Empty ? attendee.Element("IsMeetingChair").Value : false.ToString();
                Title = attendee.Element("Title") != null ? attendee.Element("Title").Value : String.Empty;
                FullName = attendee.Element("FullName") != null ? attendee.Element("FullName").Value : String.Empty;
                Status = attendee.Element("Status") != null ? attendee.Element("Status").Value : String.Empty;
                // LoggedIn falls back to "False" only when the element is missing, so an empty
                // LoggedIn element yields an empty string.
                LoggedIn = attendee.Element("LoggedIn") != null ? attendee.Element("LoggedIn").Value : false.ToString();
            }
        }
    }

    /// <summary>
    /// Has no status fields, so a MotionItem whose Init got null keeps all its fields null.
    /// </summary>
    [DataContract]
    public class MotionItem
    {
        [DataMember]
        public string ID { get; set; }
        [DataMember]
        public string State { get; set; }
        [DataMember]
        public string Mover { get; set; }
        [DataMember]
        public string Seconder { get; set; }
        [DataMember]
        public string MotionAction { get; set; }
        [DataMember]
        public string MotionText { get; set; }
        [DataMember]
        public string ActivationTime { get; set; }
        [DataMember]
        public string SuppressForOutput { get; set; }
        [DataMember]
        public string DisplayName { get; set; }

        public MotionItem()
        {

        }

        /// <summary>
        /// Copies each named property, and any that is absent becomes an empty string.
        /// </summary>
        public void Init(XElement motionItem)
        {
            if (motionItem != null)
            {
                ID = motionItem.PropertyValueOrDefault("ID", String.Empty);
                State = motionItem.PropertyValueOrDefault("State", String.Empty);
                Mover = motionItem.PropertyValueOrDefault("Mover", String.Empty);
                Seconder = motionItem.PropertyValueOrDefault("Seconder", String.Empty);
                MotionAction = motionItem.PropertyValueOrDefault("MotionAction", String.Empty);
                MotionText = motionItem.PropertyValueOrDefault("MotionText", String.Empty);                
                ActivationTime = motionItem.PropertyValueOrDefault("ActivationTime", String.Empty);
                SuppressForOutput = motionItem.PropertyValueOrDefault("SuppressForOutput", String.Empty);
                DisplayName = motionItem.PropertyValueOrDefault("DisplayName", String.Empty);
            }
        }
    }

    /// <summary>
    /// Roll-call vote state, including the passage fraction as numerator and denominator strings
    /// and the list of individual votes.
    /// </summary>
    [DataContract]
    public class RollCallVoteItem
    {
        [DataMember]
        public string ID { get; set; }
        [DataMember]
        public string State { get; set; }
        [DataMember]
        public string MotionID { get; set; }
        [DataMember]
        public string ActivationTime { get; set; }
        [DataMember]
        public string PassageNumerator { get; set; }
        [DataMember]
        public string PassageDenominator { get; set; }
        [DataMember]
        public string Passage { get; set; }
        [DataMember]
        public List<VoteEntry> Votes { get; set; }
        [DataMember]
        public string SuppressForOutput { get; set; }
        [DataMember]
        public string DisplayName { get; set; }

        /// <summary>
        /// Creating Votes here lets both Init and AsXElement use the list without a null check.
        /// </summary>
        public RollCallVoteItem()
        {
            Votes = new List<VoteEntry>();
        }

        /// <summary>
        /// Writes every property as a child of Properties, and a null property becomes an empty
        /// element. The query over Votes runs while the element is built, so two votes give two
        /// VoteEntry children, each holding PersonID and Vote.
        /// </summary>
        public XElement AsXElement()
        {
            return
                new XElement("RollCallVoteItem"
                    , new XElement("Properties"
                        , new XElement("ID", ID)
                        , new XElement("MotionID", MotionID)
                        , new XElement("ActivationTime", ActivationTime)
                        , new XElement("State", State)
                        , new XElement("PassageNumerator", PassageNumerator)
                        , new XElement("PassageDenominator", PassageDenominator)
                        , new XElement("Passage", Passage)
                        , new XElement("SuppressForOutput", SuppressForOutput)
                        , new XElement("DisplayName", DisplayName)
                        , new XElement("Votes"
                            , from vote in Votes
                              select new XElement("VoteEntry"
                                  , new XElement("PersonID", vote.PersonID)
                                  , new XElement("Vote", vote.Vote)
                              )
                        )
                    )
                );
        }

        /// <summary>
        /// Fields are overwritten, but votes are appended to the existing list, so calling Init
        /// twice on one instance repeats every vote.
        /// </summary>
        public void Init(XElement rollcallVoteItem)
        {
            if (rollcallVoteItem != null)
            {
                ID = rollcallVoteItem.PropertyValueOrDefault("ID", String.Empty);
                State = rollcallVoteItem.PropertyValueOrDefault("State", String.Empty);
                MotionID = rollcallVoteItem.PropertyValueOrDefault("MotionID", String.Empty);
                ActivationTime = rollcallVoteItem.PropertyValueOrDefault("ActivationTime", String.Empty);
                PassageNumerator = rollcallVoteItem.PropertyValueOrDefault("PassageNumerator", String.Empty);
                PassageDenominator = rollcallVoteItem.PropertyValueOrDefault("PassageDenominator", String.Empty);
                Passage = rollcallVoteItem.PropertyValueOrDefault("Passage", String.Empty);
                SuppressForOutput = rollcallVoteItem.PropertyValueOrDefault("SuppressForOutput", String.Empty);
                DisplayName = rollcallVoteItem.PropertyValueOrDefault("DisplayName", String.Empty);

                // Requires a Votes element. When it is absent, Element returns null and calling
                // Elements on it throws, whereas the scalar properties tolerate absence.
                foreach (var voteNode in rollcallVoteItem.Properties().Element("Votes").Elements("VoteEntry"))
                {
                    // Each VoteEntry element must have both PersonID and Vote children, or Value
                    // is read from null and throws. The values are passed in the order PersonID,
                    // then Vote.
                    var vote = new VoteEntry(voteNode.Element("PersonID").Value, voteNode.Element("Vote").Value);
                    Votes.Add(vote);
                }                
            }
        }
    }

    /// <summary>
    /// One speaker on an agenda item, where ItemID holds the owning item's identifier as read from
    /// the XML.
    /// </summary>
    [DataContract]
    public class Speaker
    {
        [DataMember]
        public string ID { get; set; }
        [DataMember]
        public string SpeakerType { get; set; }
        [DataMember]
        public string Duration { get; set; }
        [DataMember]
        public string TimerState { get; set; }
        [DataMember]
        public string ItemID { get; set; }
        [DataMember]
        public string Name { get; set; }

        public Speaker()
        {

        }

        /// <summary>
        /// Unlike the other Init methods, this one has no defaults. All six child elements must be
        /// present, or Element returns null and reading Value throws NullReferenceException.
        /// </summary>
        public void Init(XElement speakerXml)
        {
            if (speakerXml != null)
            {
                ID = speakerXml.Element("ID").Value;
                SpeakerType = speakerXml.Element("SpeakerType").Value;
                Duration = speakerXml.Element("Duration").Value;
                TimerState = speakerXml.Element("TimerState").Value;
                ItemID = speakerXml.Element("ItemID").Value;
                Name = speakerXml.Element("Name").Value;
            }
        }
    }
}
