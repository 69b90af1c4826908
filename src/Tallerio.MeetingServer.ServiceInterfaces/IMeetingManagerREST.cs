/*
 * Declares a second WCF contract exposing a small HTTP surface over the meeting: JSON GET routes
 * for the active agenda item, meeting state, attendees, sign-in and sign-off, and PUT routes that
 * accept a vote either as raw XML or as a typed RollCallVoteItem. Each GET route also binds a
 * callback query value to a parameter named parameter. MeetingStates names the three meeting
 * states.
 */
using System.ServiceModel;
using System.ServiceModel.Web;
using System.Xml.Linq;

namespace Tallerio.MeetingServer.ServiceInterfaces
{
    [ServiceContract]
    public interface IMeetingManagerREST
    {
        /// <summary>
        /// Each {name} in a UriTemplate binds to the method parameter of the same name; a query
        /// value the caller leaves out arrives as null.
        /// </summary>
        [OperationContract]
        [WebGet(UriTemplate = "/ActiveAgendaItem?callback={parameter}", ResponseFormat = WebMessageFormat.Json)]
        AgendaItem GetActiveAgendaItem(string parameter);

        [OperationContract]
        [WebGet(UriTemplate = "/MeetingState?callback={parameter}", ResponseFormat = WebMessageFormat.Json)]
        ExtendedMeetingState GetExtendedMeetingState(string parameter);

        /// <summary>
        /// Bare body style makes the request body the XElement itself with no wrapper element; with
        /// no ResponseFormat set, the reply uses the default XML format.
        /// </summary>
        [OperationContract]
        [WebInvoke(Method = "PUT", BodyStyle = WebMessageBodyStyle.Bare, UriTemplate = "/VoteXML")]
        RollCallVoteItem PutVoteXML(XElement vote);

        [OperationContract]
        [WebInvoke(Method = "PUT", BodyStyle = WebMessageBodyStyle.Bare, UriTemplate = "/Vote")]
        RollCallVoteItem PutVote(RollCallVoteItem vote);

        /// <summary>
        /// Sign-in is a GET whose identifiers all travel in the query string.
        /// </summary>
        [OperationContract]
        [WebGet(UriTemplate = "/Auth?clientID={clientID}&personID={personID}&applicationName={applicationName}&callback={parameter}", ResponseFormat = WebMessageFormat.Json)]
        bool AuthUser(string clientID, string personID, string applicationName, string parameter);

        [OperationContract]
        [WebGet(UriTemplate = "/Signoff?personID={personID}&callback={parameter}", ResponseFormat = WebMessageFormat.Json)]
        bool SignoffUser(string personID, string parameter);

        [OperationContract]
        [WebGet(UriTemplate = "/Attendees?callback={parameter}", ResponseFormat = WebMessageFormat.Json)]
        Attendees GetCurrentAttendees(string parameter);
    }

    /// <summary>
    /// Enumeration containing the possible state of a meeting.
    /// </summary>
    public enum MeetingStates
    {
        Stopped = 0,
        Running = 1,
        Paused = 2
    };
}
