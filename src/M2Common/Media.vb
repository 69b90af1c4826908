' Wraps one media row from the data pool and ties it to either a meeting or a media event,
' resolving the related Meeting, MediaEvent, encoder and transcript from the same pool on demand.
' Meeting, MediaEvent and Transcript are built once and cached in private fields, while
' MediaEncoder is rebuilt on every read. The calculation methods convert between wall-clock times
' and media positions. They delegate to the meeting's transcript when a transcript row exists for
' the MeetingID, and otherwise measure seconds from the media row's Created time.
Imports M2Common.M2Interface
Imports M2Common.WebModel
Imports M2Common.LiteModel


Public Class Media
	Inherits EnhancedDataSet
#Region " Data Elements "

	''' <summary>
	''' Lazy caches filled on first property read; they are never refreshed, so later changes to
	''' MeetingID or MediaEventID are not reflected.
	''' </summary>
	Private moMeeting As Meeting
	Private moMediaEvent As MediaEvent
	Private moTranscript As Transcript

#End Region
#Region " Data Properties "
	Public Property MediaRow() As LiteModel.MediaRow
		Get
			Return PrimaryRow
		End Get
		Private Set(ByVal value As LiteModel.MediaRow)
			PrimaryRow = value
		End Set
	End Property
	''' <summary>
	''' Returns 0 instead of failing when no row is attached.
	''' </summary>
	Public ReadOnly Property ID() As Integer
		Get
			If MediaRow Is Nothing Then
				Return 0
			End If
			Return MediaRow.MediaID
		End Get
	End Property
	''' <summary>
	''' A missing meeting link reads as 0, which the transcript lookups then use as the MeetingID to
	''' match.
	''' </summary>
	Public ReadOnly Property MeetingID() As Integer
		Get
			Return If(MediaRow.MeetingID.HasValue, MediaRow.MeetingID.Value, 0)
		End Get
	End Property
	Public ReadOnly Property MediaEventID() As Integer
		Get
			Return If(MediaRow.MediaEventID.HasValue, MediaRow.MediaEventID.Value, 0)
		End Get
	End Property

	Public ReadOnly Property Meeting() As Meeting
		Get
			If moMeeting Is Nothing Then
				moMeeting = New Meeting(Data.GetRow(Of LiteModel.MeetingRow)(MeetingID), Data)
			End If
			Return moMeeting
		End Get
	End Property

	Public ReadOnly Property MediaEvent() As MediaEvent
		Get
			If moMediaEvent Is Nothing Then
				moMediaEvent = New MediaEvent(Data.GetRow(Of LiteModel.MediaEventRow)(MediaEventID), Data)
			End If
			Return moMediaEvent
		End Get
	End Property


	''' <summary>
	''' Not cached: each read does a fresh pool lookup and returns a new wrapper, with a missing
	''' encoder ID looked up as 0.
	''' </summary>
	Public ReadOnly Property MediaEncoder(Optional ByVal nullOpt As NullOption = NullOption.Normal) As MediaEncoder
		Get
			Return New MediaEncoder(Util.NullCheck(Of LiteModel.MediaEncoderRow)(Data.GetRow(Of LiteModel.MediaEncoderRow)(CInt(MediaRow.MediaEncoderID.GetValueOrDefault())), nullOpt), Data)
		End Get
	End Property

	''' <summary>
	''' The first call's nullOpt decides the cached result; later calls with a different option get
	''' the same cached instance.
	''' </summary>
	Public ReadOnly Property Transcript(Optional ByVal nullOpt As NullOption = NullOption.Normal) As Transcript
		Get
			If moTranscript Is Nothing Then
				Dim oRow = Util.NullCheck(Of LiteModel.TranscriptRow)(Me.Data.GetRow(Of LiteModel.TranscriptRow)(Function(m) m.MeetingID = Me.MeetingID), nullOpt)
				moTranscript = New Transcript(Data, oRow)
			End If
			Return moTranscript
		End Get
	End Property

	Public ReadOnly Property Status As MediaStatus
		Get
			Return CType(MediaRow.MediaStatusID, MediaStatus)
		End Get
	End Property


	''' <summary>
	''' Meeting takes precedence when both IDs are set, matching the order used by MediaOrEventTitle
	''' and the constructor.
	''' </summary>
	Public ReadOnly Property MediaOrEventDate() As DateTime
		Get
			If MediaRow.MeetingID.HasValue Then
				Return Meeting.MeetingDate
			ElseIf MediaRow.MediaEventID.HasValue Then
				Return Me.MediaEvent.EventDate
			Else
				Throw New Exception("The media record does not have a meeting or media event")
			End If
		End Get
	End Property

	Public ReadOnly Property MediaOrEventTitle As String
		Get
			If MediaRow Is Nothing Then
				Return String.Empty
			End If
			' A date that is today shows only the time (h:mm tt); any other day also shows the
			' date (MM/dd/yyyy hh:mm tt).
			Dim sDateFormat = If(Util.IsToday(MediaOrEventDate), "h:mm tt", "MM/dd/yyyy hh:mm tt")
			If MediaRow.MeetingID.HasValue Then
				If Me.Meeting Is Nothing Then
					Return String.Empty
				End If
				Return Me.Meeting.GetFullName(sDateFormat)
			ElseIf MediaRow.MediaEventID.HasValue Then
				If Me.MediaEvent Is Nothing Then
					Return String.Empty
				End If
				Return Me.MediaEvent.GetFullName(sDateFormat)
			Else
				Return String.Empty
			End If
		End Get
	End Property
#End Region

	Public Sub New(ByVal oData As DataPool, ByVal oMediaRow As LiteModel.MediaRow)
		MyBase.New(oMediaRow, oData)
	End Sub

	''' <summary>
	''' Finds the existing media row for the meeting, or else for the media event, with the meeting
	''' winning if both are passed. When the lookup yields Nothing, a new MediaRow is created with
	''' only the link and SourceFormat "ismv" set; it is not added to the pool here.
	''' </summary>
	Public Sub New(ByVal oData As DataPool, ByVal oMeeting As LiteModel.MeetingRow, ByVal oMediaEvent As LiteModel.MediaEventRow)
		MyBase.New(Nothing, oData)
		If oMeeting IsNot Nothing Then
			MediaRow = Data.GetRow(Of LiteModel.MediaRow)(Function(m) m.MeetingID.HasValue AndAlso m.MeetingID = oMeeting.MeetingID)
			If MediaRow Is Nothing Then
				MediaRow = New LiteModel.MediaRow
				MediaRow.MeetingID = oMeeting.MeetingID
				MediaRow.SourceFormat = "ismv"
			End If
		ElseIf oMediaEvent IsNot Nothing Then
			MediaRow = Data.GetRow(Of LiteModel.MediaRow)(Function(m) m.MediaEventID.HasValue AndAlso m.MediaEventID = oMediaEvent.MediaEventID)
			If MediaRow Is Nothing Then
				MediaRow = New LiteModel.MediaRow
				MediaRow.MediaEventID = oMediaEvent.MediaEventID
				MediaRow.SourceFormat = "ismv"
			End If
		Else
			Throw New Exception("A Media record must have either a meeting or media event")
		End If
	End Sub


#Region "Calculations"


	''' <summary>
	''' Without a transcript the position is a plain offset from Created, so a position of 90 gives
	''' Created plus 90 seconds; fIsTrimmedVideo only matters on the transcript path.
	''' </summary>
	Public Function CalcStartTimeFromMediaPosition(ByVal iPosition As Decimal, ByVal fIsTrimmedVideo As Boolean) As Date
		If Not HasTranscriptRow() Then
			Return MediaRow.Created.AddSeconds(iPosition)
		Else
			Return Transcript.CalcStartTimeFromMediaPosition(iPosition, fIsTrimmedVideo)
		End If
	End Function
	''' <summary>
	''' Inverse of CalcStartTimeFromMediaPosition: a time 90 seconds after Created yields 90, and
	''' times before Created yield negative positions.
	''' </summary>
	Public Function CalcMediaPositionFromStartTime(dTime As Date, ByVal fUseOriginalTime As Boolean) As Nullable(Of Decimal)
		If Not HasTranscriptRow() Then
			Return New Nullable(Of Decimal)(CType((dTime - MediaRow.Created).TotalSeconds, Decimal))
		Else
			Return Transcript.GetMediaPositionFromTime(dTime, fUseOriginalTime)
		End If
	End Function

	''' <summary>
	''' Same fallback as CalcMediaPositionFromStartTime, tagging the estimate Unrecognized because
	''' no transcript line backs it.
	''' </summary>
	Public Function CalcMediaPositionFromStartTimeEx(dTime As Date, ByVal fUseOriginalTime As Boolean) As MediaPositionEstimate
		If Not HasTranscriptRow() Then
			Return New MediaPositionEstimate(New Nullable(Of Decimal)(CType((dTime - MediaRow.Created).TotalSeconds, Decimal)), TranscriptLineType.Unrecognized)
		Else
			Return Transcript.GetMediaPositionFromTimeEx(dTime, fUseOriginalTime)
		End If
	End Function

	''' <summary>
	''' Queried afresh on each call with the same predicate the Transcript property uses, so it can
	''' see a transcript row added after the cache was filled.
	''' </summary>
	Private Function HasTranscriptRow() As Boolean
		Return Me.Data.GetRow(Of LiteModel.TranscriptRow)(Function(m) m.MeetingID = Me.MeetingID) IsNot Nothing
	End Function

#End Region

End Class
