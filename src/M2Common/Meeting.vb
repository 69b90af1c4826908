''' <summary>
''' Wraps a meeting row held as the primary row of an EnhancedDataSet and resolves its related
''' records (department, meeting type, location, media, transcript, agenda, minutes) through the
''' DataPool passed at construction. The department, agenda and minutes are fetched once and cached
''' on the instance. Type, location, media and transcript are looked up again on every read. Load
''' turns a sequence of rows into an eagerly built array of wrappers that all share one pool, and
''' ToString builds a display name from the date, department name and meeting type name.
''' </summary>
Public Class Meeting
    Inherits EnhancedDataSet

    ''' <summary>
    ''' Cache for MeetingGroup, filled on first read and never refreshed, so a later change to the
    ''' row's DepartmentID is not reflected here.
    ''' </summary>
    Private moDepartment As Department = Nothing

    Public ReadOnly Property MeetingStatus As MeetingStatus
        Get
            ' Casts the stored numeric status ID to the enum; an ID with no matching member still
            ' casts and yields an unnamed enum value.
            Return CType(MeetingRow.MeetingStatusID, MeetingStatus)
        End Get
    End Property

    Public ReadOnly Property MeetingGroup As Department
        Get
            If moDepartment Is Nothing Then
                ' Looked up by the row's DepartmentID in the shared pool; the wrapper is built
                ' only once per Meeting.
                moDepartment = New Department(Data.GetRow(Of M2Common.LiteModel.DepartmentRow)(MeetingRow.DepartmentID), Data)
            End If

            Return moDepartment
        End Get
    End Property

    Public ReadOnly Property MeetingType As M2Common.LiteModel.MeetingTypeRow
        Get
            ' Not cached: each read repeats the pool lookup.
            Return Data.GetRow(Of M2Common.LiteModel.MeetingTypeRow)(MeetingRow.MeetingTypeID)
        End Get
    End Property

    Public ReadOnly Property MeetingLocation As MeetingLocation
        Get
            ' A new wrapper is built on every read, so two reads return distinct MeetingLocation
            ' objects over the same row.
            Return New MeetingLocation(Data.GetRow(Of M2Common.LiteModel.MeetingLocationRow)(MeetingRow.MeetingLocationID), Data)
        End Get
    End Property

    Public ReadOnly Property Media(Optional nullOpt As NullOption = NullOption.Normal) As Media
        Get
            ' GetValueOrDefault turns a null MeetingID into 0, so an unlinked media row can only
            ' match a meeting whose ID is 0; nullOpt is handed to Util.NullCheck, which decides
            ' what a missing row becomes.
            Dim oMediaRow As M2Common.LiteModel.MediaRow = Util.NullCheck(Data.GetRow(Of M2Common.LiteModel.MediaRow)(Function(ByVal m As M2Common.LiteModel.MediaRow) m.MeetingID.GetValueOrDefault = Me.MeetingID), nullOpt)
            Return New Media(Me.Data, oMediaRow)
        End Get
    End Property

    Public ReadOnly Property Transcript(Optional nullOpt As NullOption = NullOption.Normal) As Transcript
        Get
            ' Unlike Media, the transcript row's MeetingID is compared directly, without a default
            ' for null.
            Dim oTranscriptRow As M2Common.LiteModel.TranscriptRow = Util.NullCheck(Data.GetRow(Of M2Common.LiteModel.TranscriptRow)(Function(ByVal m As M2Common.LiteModel.TranscriptRow) m.MeetingID = Me.MeetingID), nullOpt)
            Return New Transcript(Me.Data, oTranscriptRow)
        End Get
    End Property

    Public Function GetFullName(ByVal sDateFormat As String) As String
        ' Result is the formatted date, " - ", the department name, a space, then the meeting type
        ' name; building it reads both MeetingGroup and MeetingType, so both related rows must be
        ' in the pool.
        Return Me.MeetingDate.ToString(sDateFormat) & " - " & Me.MeetingGroup.Name & " " & Me.MeetingType.MeetingTypeName
    End Function

    Public Overrides Function ToString() As String
        ' Uses a 12-hour clock with an AM/PM marker, so the display name carries the meeting time
        ' as well as the date.
        Return GetFullName("MM/dd/yyyy hh:mm tt")
    End Function

    ''' <summary>
    ''' A separate flag is needed because a meeting without an agenda leaves moAgenda as Nothing,
    ''' and without the flag every read would repeat the search.
    ''' </summary>
    Private mfCheckedForAgenda As Boolean
    Private moAgenda As AgendaHeader

    Public ReadOnly Property Agenda As AgendaHeader
        Get
            If mfCheckedForAgenda = False Then
                Dim AgendaRow = Me.Data.GetRow(Of M2Common.LiteModel.AgendaRow)(Function(ByVal a) a.MeetingID = Me.MeetingID)
                If Not AgendaRow Is Nothing Then
                    moAgenda = New AgendaHeader(AgendaRow, Me.Data)
                End If

                ' Set even when no row was found, so an agenda added to the pool after the first
                ' read is never picked up by this instance.
                mfCheckedForAgenda = True
            End If

            Return moAgenda
        End Get
    End Property

    Private mfCheckedForMinutes As Boolean
    Private moMinutes As MinutesHeader

    Public ReadOnly Property Minutes As MinutesHeader
        Get
            If mfCheckedForMinutes = False Then
                Dim MinutesRow = Data.GetRow(Of M2Common.LiteModel.MinutesRow)(Function(ByVal a) a.MeetingID = Me.MeetingID)
                If Not MinutesRow Is Nothing Then
                    moMinutes = New MinutesHeader(MinutesRow, Me.Data)
                End If

                ' Same rule as for the agenda: a missing minutes row is remembered as missing.
                mfCheckedForMinutes = True
            End If

            Return moMinutes
        End Get
    End Property

    Public Shared Function Load(ByVal oRows As IEnumerable(Of M2Common.LiteModel.MeetingRow), ByVal oData As M2Common.DataPool) As IEnumerable(Of Meeting)
        ' ToArray builds every wrapper now, so enumerating the result twice does not create new
        ' Meeting objects.
        Return (From r In oRows Select New Meeting(r, oData)).ToArray
    End Function

#Region " convenience "
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal oRow As M2Common.LiteModel.MeetingRow, ByVal oPool As M2Common.DataPool)
        MyBase.New(oRow, oPool)
    End Sub

    ''' <summary>
    ''' Typed view of the base class's PrimaryRow; every property below reads and writes through it.
    ''' </summary>
    Private ReadOnly Property MeetingRow As M2Common.LiteModel.MeetingRow
        Get
            Return Me.PrimaryRow
        End Get
    End Property

    Public ReadOnly Property MeetingID As Integer ' PK
        Get
            Return Me.MeetingRow.MeetingID
        End Get
    End Property

    Public Property MeetingDate As Date
        Get
            Return Me.MeetingRow.MeetingDate
        End Get
        Set(ByVal Value As Date)
            ' Writes straight to the underlying row, so the change lives in the shared pool's
            ' data.
            Me.MeetingRow.MeetingDate = Value
        End Set
    End Property

#End Region

End Class
