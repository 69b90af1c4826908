/*
 * Pairs a person ID with a vote string as a data contract. Both values are stored exactly as
 * given, with no check.
 */
using System.Runtime.Serialization;

using Tallerio.MeetingServer.MeetingDocumentLibrary;

namespace Tallerio.MeetingServer.ServiceInterfaces
{
    [DataContract]
    public class VoteEntry
    {
        string _personID;
        [DataMember]
        public string PersonID
        {
            get { return _personID; }
            set { _personID = value; }
        }

        string _vote;
        [DataMember]
        public string Vote
        {
            get { return _vote; }
            set { _vote = value; }
        }
        
        /// <summary>
        /// The only constructor needs both values. DataContractSerializer can still deserialize
        /// this type because it does not call constructors.
        /// </summary>
        public VoteEntry(string personID, string vote)
        {
            PersonID = personID;
            Vote = vote;
        }
    }
}
