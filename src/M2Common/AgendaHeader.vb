''' <summary>
''' Wraps one agenda row from a DataPool as a read-only agenda object and supplies the
''' IAgendaOrMinutesX data that AgendaMinutesDocuments uses for its visibility checks. AgendaHeader
''' reads its fields from the primary row and builds its Meeting and Documents objects on first
''' access; MeetingGroup is reached through that Meeting. AgendaDetailed loads an agenda row by ID
''' and exposes the same row through an AgendaHeader it builds on first access.
''' AgendaMinutesDocuments holds one IAgendaOrMinutesX and uses its published date, upload versions,
''' file formats and meeting group to decide whether a document version is published and whether a
''' given user may see it.
''' </summary>
Public Class AgendaHeader
    Inherits EnhancedDataSet
    Implements IAgendaOrMinutesX

    Public Shared Function Load(oRows As IEnumerable(Of LiteModel.AgendaRow), oData As DataPool) As IEnumerable(Of AgendaHeader)
        ' ToArray builds one AgendaHeader per row now, so enumerating the result again reuses
        ' those objects instead of creating new wrappers.
        Return (From r As LiteModel.AgendaRow In oRows Select New AgendaHeader(r, oData)).ToArray
    End Function

    Private moDocuments As AgendaMinutesDocuments
    Public ReadOnly Property Documents As AgendaMinutesDocuments
        Get
            ' Created once and kept, so every call returns the same AgendaMinutesDocuments bound
            ' to this agenda.
            If moDocuments Is Nothing Then
                moDocuments = New AgendaMinutesDocuments(Me)
            End If
            Return moDocuments
        End Get
    End Property

    Private moMeetingGroup As Department
    Public ReadOnly Property MeetingGroup As Department Implements IAgendaOrMinutesX.MeetingGroup
        Get
            ' Goes through Meeting, so the first read also loads the meeting row for this agenda's
            ' MeetingID.
            Return Me.Meeting.MeetingGroup
        End Get
    End Property


    Private moMeeting As Meeting
    Public ReadOnly Property Meeting As Meeting
        Get
            ' Looks up the meeting row by the agenda's MeetingID on first access and reuses that
            ' Meeting afterwards.
            If moMeeting Is Nothing Then
                moMeeting = New Meeting(Data.GetRow(Of LiteModel.MeetingRow)(AgendaRow.MeetingID), Data)
            End If
            Return moMeeting
        End Get
    End Property


    Public ReadOnly Property Name As String Implements IAgendaOrMinutesX.Name
        Get
            ' This constant forms the document part of IsVersionVisible's messages, e.g. Board
            ' gives "Board Agenda".
            Return "Agenda"
        End Get
    End Property

    Public ReadOnly Property PublishedDate As Date? Implements IAgendaOrMinutesX.PublishedDate
        Get
            ' The web upload date serves as the published date; when it has no value,
            ' IsVersionPublished reports no version as published.
            Return WebUpload
        End Get
    End Property

    Public ReadOnly Property WebUploadVersions As WebUploadVersions Implements IAgendaOrMinutesX.WebUploadVersions
        Get
            Return AgendaRow.WebUploadVersions
        End Get
    End Property

    Public Function GetFileFormat(iType As AgendaMinutesType) As String Implements IAgendaOrMinutesX.GetFileFormat
        ' Each document type reads its own file-format column, and Full maps to the plain
        ' FileFormat column.
        Select Case iType
            Case AgendaMinutesType.Public
                Return AgendaRow.FileFormatPublic
            Case AgendaMinutesType.Full
                Return AgendaRow.FileFormat
            Case AgendaMinutesType.Board
                Return AgendaRow.FileFormatBoard
            Case AgendaMinutesType.Staff
                Return AgendaRow.FileFormatStaff
        End Select
        Return 0
    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(oRow As LiteModel.AgendaRow, oPool As DataPool)
        MyBase.New(oRow, oPool)
    End Sub

    Private ReadOnly Property AgendaRow As LiteModel.AgendaRow
        Get
            Return PrimaryRow
        End Get
    End Property

    Public ReadOnly Property AgendaID As Integer
        Get
            Return AgendaRow.AgendaID
        End Get
    End Property

    Public ReadOnly Property Generated As Date?
        Get
            Return AgendaRow.Generated
        End Get
    End Property

    Public ReadOnly Property WebUpload As Date?
        Get
            Return AgendaRow.WebUpload
        End Get
    End Property

    Public ReadOnly Property Finalized As Date?
        Get
            Return AgendaRow.Finalized
        End Get
    End Property
End Class


Public Class AgendaDetailed
    Inherits EnhancedDataSet

    Private moHeader As AgendaHeader

    Public Sub New(AgendaID As Integer, oData As DataPool)
        ' Fetches the agenda row by ID from the pool and makes it this object's primary row.
        MyBase.New(oData.GetRow(Of LiteModel.AgendaRow)(AgendaID), oData)
    End Sub

    Private ReadOnly Property AgendaIDRow As LiteModel.AgendaRow
        Get
            Return PrimaryRow
        End Get
    End Property

    Public ReadOnly Property Header As AgendaHeader
        Get
            ' Wraps the same primary row; it is built on first access and reused afterwards.
            If moHeader Is Nothing Then
                moHeader = New AgendaHeader(AgendaIDRow, Data)
            End If
            Return moHeader
        End Get
    End Property

End Class

Public Class AgendaMinutesDocuments

    Private moDocument As IAgendaOrMinutesX

    Public Sub New(oAgendaorMinutes As IAgendaOrMinutesX)
        moDocument = oAgendaorMinutes
    End Sub

#Region "Visibility calculations"
    Public Function IsVersionPublished(iDocType As AgendaMinutesType) As Boolean
        ' With no published date, no version counts as published, whatever the upload versions
        ' say.
        If Not moDocument.PublishedDate.HasValue Then
            Return False
        End If

        ' Public needs Both or Public to have been uploaded, and Board needs Both or Full; any
        ' other type counts as published once a date is set. Example: a date with
        ' WebUploadVersions.Public gives True for Public, False for Board and True for Full.
        Select Case iDocType
            Case AgendaMinutesType.Public
                Return moDocument.WebUploadVersions = WebUploadVersions.Both Or moDocument.WebUploadVersions = WebUploadVersions.Public
            Case AgendaMinutesType.Board
                Return moDocument.WebUploadVersions = WebUploadVersions.Both Or moDocument.WebUploadVersions = WebUploadVersions.Full
            Case Else
        End Select
        ' Otherwise, it was published
        Return True

    End Function
    ''' <summary>
    ''' Runs the checks in order. The first check that fails passes its message and fThrowException
    ''' to Util.HandleSecurityAction, and that call's result is returned. The method returns True
    ''' only when every check passes.
    ''' </summary>
    Public Function IsVersionVisible(oCurrentUser As MinuteTraqUser, iDocType As AgendaMinutesType, fHideFullPackets As Boolean, fThrowException As Boolean) As Boolean
        Dim sDoc As String = iDocType.ToString & " " & moDocument.Name
        If iDocType = AgendaMinutesType.Full AndAlso fHideFullPackets Then
            Return Util.HandleSecurityAction("The Web Portal is configured to hide Full Packets.", fThrowException)
        End If

        ' A version with an empty file format is reported as not generated or deleted.
        If Util.Empty(moDocument.GetFileFormat(iDocType)) Then
            Return Util.HandleSecurityAction("The " & sDoc & " has not been generated or has been deleted.", fThrowException)
        End If

        ' The publish check applies only to users whose UserType is not NormalUser.
        If oCurrentUser.UserType <> UserType.NormalUser AndAlso Not IsVersionPublished(iDocType) Then
            Return Util.HandleSecurityAction("The " & sDoc & " has not been published for public viewing yet.", fThrowException)
        End If

        ' Board versions need a clerk or a member of the document's meeting group; Staff versions
        ' are refused to active normal users.
        If iDocType = AgendaMinutesType.Board AndAlso Not oCurrentUser.IsClerk AndAlso Not oCurrentUser.IsMember(moDocument.MeetingGroup) Then
            Return Util.HandleSecurityAction("You do not have sufficient permissions to view the " & sDoc & ".", fThrowException)
        ElseIf iDocType = AgendaMinutesType.Staff AndAlso oCurrentUser.IsActiveNormalUser Then
            Return Util.HandleSecurityAction("You do not have sufficient permissions to view the " & sDoc & ".", fThrowException)
        End If

        Return True
    End Function

#End Region

End Class
