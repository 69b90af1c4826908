' Holds the payload classes passed in eBoardroom messages, covering meeting details, login, the
' speaker queue and public speaker signup, status, timers, notes, attendance and presence,
' versions, video and voting. The top-level payloads implement IEBoardroomMessage, and helper
' classes such as EBSpeakerInQueue, ItemForSpeakerSignup, UserVote and VersionNumber appear as
' field types inside them. MessageWrapper pairs a body with its EBMessageType, while
' MessageJSONWrapper carries a type name, a class name and a body as text. The only behavior here
' is EBSpeakerInQueue's key check, parsing and equality, and VersionNumber's conversions;
' everything else only holds data.
#Region " Imports "
Imports System.Runtime.Serialization

Imports EBoardroom.Logic

Imports M2Common
Imports M2Common.Model.Abstraction

Imports MinuteTraqMisc.Enums
#End Region

Namespace Messages

#Region "Enums"

#End Region

#Region "Message Container Classes"

    <Serializable()>
    Public Class MeetingInfoMessage
        Implements IEBoardroomMessage

        <DataMember()> Public MeetingID As Integer
        <DataMember()> Public MeetingURL As String
        <DataMember()> Public MeetingDate As Date
        <DataMember()> Public MeetingDescription As String
        <DataMember()> Public MinutesUnanimousVote As UnanimousVoteOption
        <DataMember()> Public AgencyName As String
        <DataMember()> Public AgencyID As Integer

        <DataMember()> Public SpeakerSignupCommentRequired As Boolean
        <DataMember()> Public ShowVoteResultsInRealTime As Boolean
    End Class

    ''' <summary>
    ''' PageNumberView does not implement IEBoardroomMessage, so it is not a message of its own.
    ''' </summary>
    <Serializable()> Public Class PageNumberView
        <DataMember()> Public Property AgendaVersion As AgendaMinutesType
        <DataMember()> Public Property DocumentPart As DocumentPart '.4.8.6
        <DataMember()> Public Property AgendaPageNum As Integer
    End Class

    <Serializable()>
    Public Class AuthenticateMessage
        Implements IEBoardroomMessage

        <DataMember()> Public UserLogin As String
        <DataMember()> Public Password As String
    End Class

    <Serializable()>
    Public Class SpeakerQueueMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Property CurrentlySpeaking As Boolean
        <DataMember()> Public Property UnfilteredSpeakers() As EBSpeakerInQueue()
        'This currently is not serialized. Who wants to slog throught the object graph??

        Public Property CurrentItemProvider As IEBCurrentItemProvider
    End Class

    ''' <summary>
    ''' A queued speaker is either a board member or a public signup, told apart by IsBoardMember
    ''' and by the first letter of Key; MinutesItemID ties the entry to one minutes item.
    ''' </summary>
    <Serializable()>
    Public Class EBSpeakerInQueue
        <DataMember()>
        Public Property UserName As String

        <DataMember()>
        Public Property IsBoardMember As Boolean

        Private mKey As String
        <DataMember()>
        Public Property Key As String
            Get
                Return mKey
            End Get
            Set(Value As String)
                ' Rejects any key whose prefix does not match IsBoardMember (U when it is True, S
                ' otherwise) or whose remainder is not numeric, so IsBoardMember must be assigned
                ' before Key. For example, with IsBoardMember True, "U12" is stored, "S12" throws,
                ' and "U" throws because Substring(1) gives an empty string that IsNumeric
                ' refuses. OrElse stops at the first failing test, so the StartsWith calls only
                ' run once the first check has passed.
                If Util.IsNullOrEmpty(Value) OrElse
                    (IsBoardMember AndAlso Not Value.StartsWith("U")) OrElse
                    (Not IsBoardMember AndAlso Not Value.StartsWith("S")) OrElse
                    Not IsNumeric(Value.Substring(1)) Then
                    Throw New Exception("Invalid key: " & Value)
                End If

                mKey = Value
            End Set
        End Property

        ''' <summary>
        ''' Reads the user ID back out of a board member's key, so "U12" gives 12, while an S key
        ''' gives Nothing.
        ''' </summary>
        Public Function GetIDAsUserID() As Integer?
            If Util.Ne(Key, "").StartsWith("U") Then
                Return CType(Key.Substring(1), Integer)
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Mirror of GetIDAsUserID for signup speakers: "S7" gives 7 and a U key gives Nothing, so
        ''' exactly one of the two returns a value for a valid key.
        ''' </summary>
        Public Function GetIDAsSpeakerSignupID() As Integer?
            If Util.Ne(Key, "").StartsWith("S") Then
                Return CType(Key.Substring(1), Integer)
            Else
                Return Nothing
            End If
        End Function

        <DataMember()>
        Public Property MinutesItemID As Long

        ''' <summary>
        ''' Two entries are equal only when both have a key, the keys match exactly (String.Equals
        ''' is ordinal) and the MinutesItemID values match. The same board member queued under two
        ''' items therefore counts as two entries, and an entry without a key equals nothing, not
        ''' even itself.
        ''' </summary>
        Public Overrides Function Equals(obj As Object) As Boolean
            Dim other = TryCast(obj, EBSpeakerInQueue)
            If other Is Nothing Then
                Return False
            ElseIf other.Key Is Nothing OrElse Me.Key Is Nothing Then
                Return False
            Else
                Return other.Key.Equals(Me.Key) AndAlso other.MinutesItemID = Me.MinutesItemID
            End If
        End Function
        ''' <summary>
        ''' Joins the user name and key with a space, so a UserName of "Chair" with Key "U3" gives
        ''' "Chair U3".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return UserName & " " & Key
        End Function
    End Class

    <Serializable()>
    Public Class SpeakerQueueReorderRequestMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Property Speakers() As EBSpeakerInQueue()

        ''' <summary>
        ''' As a nullable Boolean, DeleteOtherSpeakers has three states: True, False and Nothing.
        ''' </summary>
        <DataMember()> Public Property DeleteOtherSpeakers() As Boolean?
    End Class

    <Serializable()>
    Public Class SpeakerQueueAddRequestMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Property Speaker() As EBSpeakerInQueue
    End Class

    <Serializable()>
    Public Class SpeakerQueueRemoveRequestMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Property Speaker() As EBSpeakerInQueue
    End Class


    <Serializable()> Public Class SpeakerSignupItemsRequestMessage
        Implements IEBoardroomMessage

        <DataMember()> Public MeetingID As Integer
    End Class
    <Serializable()> Public Class SpeakerSignupItemsMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Items As ItemForSpeakerSignup()
    End Class
    ''' <summary>
    ''' One entry of the list in SpeakerSignupItemsMessage, naming a minutes item by MinutesItemID
    ''' along with its type and title.
    ''' </summary>
    <Serializable()> Public Class ItemForSpeakerSignup
        <DataMember()> Public MinutesItemID As Long
        <DataMember()> Public ItemType As M2Common.MinutesItemType
        <DataMember()> Public Title As String
    End Class

    <Serializable()> Public Class SpeakerSignupRequestMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Name As String
        <DataMember()> Public Phone As String
        <DataMember()> Public Address As String

        <DataMember()> Public Comment As String

        ''' <summary>
        ''' Each SpeakerSignupItem names one MinutesItemID with its own comment and a three-state
        ''' SpeakerApproves, where Nothing is distinct from False.
        ''' </summary>
        <DataMember()> Public Items As SpeakerSignupItem()
        <DataMember()> Public Created As Date
    End Class
    <Serializable()> Public Class SpeakerSignupItem
        <DataMember()> Public SpeakerApproves As Boolean?
        <DataMember()> Public Comment As String
        <DataMember()> Public MinutesItemID As Long
    End Class

    <Serializable()>
    Public Class StatusResponseMessage
        Implements IEBoardroomMessage

        <DataMember()> Public IsVoting As Boolean
        <DataMember()> Public CurrentItems As Long()
        <DataMember()> Public TotalOutlineItems As Integer
    End Class

    <Serializable()>
    Public Class TimerMessage
        Implements IEBoardroomMessage

        <DataMember()>
        Public Property Seconds As Integer
        <DataMember()>
        Public Property Prompt As Integer
        <DataMember()>
        Public Property AutoStop As Boolean
        <DataMember()>
        Public Property Active As Boolean

        <DataMember()>
        Public Property Paused As Boolean
        <DataMember()>
        Public Property PausedTime As DateTime

        <DataMember()>
        Public CurrentTimeClerk As System.DateTime
        <DataMember()>
        Public StopTimeClerk As System.DateTime
    End Class

    <Serializable()>
    Public Class UserNotesMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Items As UserNoteEntry()
    End Class
    <Serializable()>
    Public Class UserNoteUpdateMessage
        Implements IEBoardroomMessage

        <DataMember()> Public UserID As Integer
        <DataMember()> Public Item As UserNoteEntry
    End Class
    ''' <summary>
    ''' A note is identified by ItemID together with ItemTable, so an ItemID value alone does not
    ''' pick the item.
    ''' </summary>
    Public Class UserNoteEntry
        <DataMember()> Public ItemID As Long
        <DataMember()> Public ItemTable As M2Common.M2Table
        <DataMember()> Public Comment As String
    End Class

    <Serializable()>
    Public Class UsersMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Attendance As AttendanceView()
    End Class

    <Serializable()> Public Class AttendanceView
        <DataMember()> Public UserID As Integer
        <DataMember()> Public UserName As String
        <DataMember()> Public AttendanceStatus As AttendanceStatus
        <DataMember()> Public IsVoter As Boolean
        <DataMember()> Public IsChairperson As Boolean
    End Class


    <Serializable()>
    Public Class UsersOnlineMessage
        Implements IEBoardroomMessage

        <DataMember()> Public UsersOnline As UserOnlineView()
    End Class

    <Serializable()>
    Public Class UserOnlineView
        <DataMember()> Public UserID As Long
        <DataMember()> Public UserName As String
    End Class

    <Serializable()>
    Public Class VersionInfoMessage
        Implements IEBoardroomMessage

        <DataMember()> Public ServerVersion As VersionNumber
        <DataMember()> Public AvailableVersion As VersionNumber
    End Class
    ''' <summary>
    ''' Holds the four System.Version components as plain integer fields so that a version can
    ''' travel inside VersionInfoMessage.
    ''' </summary>
    <Serializable()> Public Class VersionNumber
        <DataMember()> Public Major As Integer
        <DataMember()> Public Minor As Integer
        <DataMember()> Public Build As Integer
        <DataMember()> Public Revision As Integer
        ''' <summary>
        ''' Copies each component, so a Nothing version throws on the first read. Components that a
        ''' Version was built without read as -1; for example, New Version(2, 1) leaves Build and
        ''' Revision at -1.
        ''' </summary>
        Public Sub New(version As System.Version)
            Me.Major = version.Major
            Me.Minor = version.Minor
            Me.Build = version.Build
            Me.Revision = version.Revision
        End Sub
        ''' <summary>
        ''' Rebuilds a System.Version from the four fields. The four-argument constructor throws
        ''' ArgumentOutOfRangeException for any negative part, so a VersionNumber taken from a two-
        ''' or three-part version, whose missing parts are -1, cannot be converted back.
        ''' </summary>
        Public Function ToSystemVersion() As System.Version
            Return New System.Version(Major, Minor, Build, Revision)
        End Function
    End Class

    <Serializable()>
    Public Class VideoMessage
        Implements IEBoardroomMessage
        Implements ITextMessage

        Private _VideoURL As String

        ''' <summary>
        ''' TextValue is the only member and keeps the video URL in a private field, with no
        ''' DataMember attribute on either.
        ''' </summary>
        Public Property TextValue() As String Implements ITextMessage.TextValue
            Get
                Return Me._VideoURL
            End Get
            Set(ByVal Value As String)
                Me._VideoURL = Value
            End Set
        End Property
    End Class

    <Serializable()> Public Class VoteEndRequestMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Cancelled As Boolean
    End Class

    <Serializable()> Public Class VoteSubmitMessage
        Implements IEBoardroomMessage

        <DataMember()> Public Vote As EBVote
    End Class

    <Serializable()> Public Class VoteInfoMessage
        Implements IEBoardroomMessage

        ''' <summary>
        ''' The vote subject may be a ordinary Item or a VoteList
        ''' </summary>
        ''' <remarks>
        ''' 11.0.14
        ''' </remarks>
        <DataMember()> Public Property VoteItems As Long()

        <DataMember()> Public Property Votes As UserVote()

        <DataMember()> Public Property IsVoting As Boolean

        <DataMember()> Public Property MoverID As Integer
        <DataMember()> Public Property SeconderID As Integer

        <DataMember()> Public Property Result As VoteResultView

        '11.0.11-1
        <DataMember()> Public Property OrderingRank As Long
    End Class
    <Serializable()> Public Class VoteHistoryMessage
        Implements IEBoardroomMessage

        ''' <summary>
        ''' Each history entry is a full VoteInfoMessage, so past votes keep their items, individual
        ''' votes, mover, seconder and result.
        ''' </summary>
        <DataMember()> Public Items As VoteInfoMessage()
    End Class

    ''' <summary>
    ''' Pairs one voter's ID with that voter's EBVote.
    ''' </summary>
    <Serializable()> Public Class UserVote
        <DataMember()> Public UserID As Long
        <DataMember()> Public Vote As EBVote
    End Class

    <Serializable()> Public Class VoteResultView
        <DataMember()> Public Property Cancelled As Boolean
        <DataMember()> Public Property VoteSuccess As VoteSuccess

        <DataMember()> Public Property VoteResultText As String
    End Class


    ''' <summary>
    ''' Marked DataContract, so data-contract serialization includes just its three DataMember
    ''' fields; MessageType and ClassName are plain text rather than an EBMessageType or a Type.
    ''' </summary>
    <DataContract()> Public Class MessageJSONWrapper
        <DataMember()> Public MessageType As String
        <DataMember()> Public ClassName As String
        <DataMember()> Public MessageBody As String

    End Class

    ''' <summary>
    ''' Type and body live in private fields behind read-only properties, so neither can change
    ''' after construction, and nothing checks that the body's class matches the type.
    ''' </summary>
    Public Class MessageWrapper
        Private mType As EBMessageType
        Public ReadOnly Property MessageType() As EBMessageType
            Get
                Return mType
            End Get
        End Property

        Private mBody As IEBoardroomMessage
        Public ReadOnly Property MessageBody() As IEBoardroomMessage
            Get
                Return mBody
            End Get
        End Property

        Public Sub New(ByVal messageType As EBMessageType, ByVal body As IEBoardroomMessage)
            Me.mType = messageType
            Me.mBody = body
        End Sub
    End Class

#End Region

#Region "Interfaces"


#End Region

End Namespace
