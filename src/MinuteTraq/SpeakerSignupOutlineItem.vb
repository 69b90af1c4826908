' Presents one speaker-signup entry as a leaf in an agenda or minutes outline. The entry's name
' comes from the speaker's contact record, and its other state lives on the outline model held in
' mOutlineInfo: sort order, timing, removal flags and clerk comment files. mAgendaOrMinutes
' chooses whether the agenda or the minutes fields of that model are used. Anything a leaf cannot
' do, such as adding children or setting a signup policy, throws NotSupportedException, and the
' numbering and format setters do nothing. The constructor attaches the item to its parent, and
' UpdateOutlineItemReference later rebinds it by ID to a refreshed copy of the model.
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels
Public Class SpeakerSignupOutlineItem
    Implements IOutlineItem
    Private mParent As IOutlineItem = Nothing

    ''' <summary>
    ''' Holds the sort, timing, deletion and comment state. It can be swapped for a newer instance
    ''' by UpdateOutlineItemReference, so callers should not keep their own reference to it.
    ''' </summary>
    Private mOutlineInfo As SpeakerSignupModels.SpeakerSignupItemOutlineView
    ''' <summary>
    ''' Supplies the display name, so a rename is written into the speaker's contact record.
    ''' </summary>
    Private mSpeaker As SpeakerSignupModels.SpeakerSignupOutlineView
    ''' <summary>
    ''' Picks which of the paired agenda and minutes fields in mOutlineInfo each member reads and
    ''' writes. RelativeSortOrder, Remove and WasRemoved test only AgendaHeader (which the wizard's
    ''' table type, Agenda, is taken as), so any other value, AgendaOutline included, uses the
    ''' minutes fields there.
    ''' </summary>
    Private mAgendaOrMinutes As Enums.M2Table

    Public ReadOnly Property Speaker As SpeakerSignupModels.SpeakerSignupOutlineView
        Get
            Return mSpeaker
        End Get
    End Property

    Public ReadOnly Property OutlineInfo As SpeakerSignupModels.SpeakerSignupItemOutlineView
        Get
            Return mOutlineInfo
        End Get
    End Property

    Public Sub New(ByVal item As SpeakerSignupModels.SpeakerSignupItemOutlineView, ByVal speaker As SpeakerSignupModels.SpeakerSignupOutlineView, ByVal parent As IOutlineItem, ByVal agendaOrMinutes As Enums.M2Table)
        mOutlineInfo = item
        mSpeaker = speaker
        ' The wizard passes Agenda, and it is stored as AgendaHeader because the agenda branches
        ' below test only for AgendaHeader.
        mAgendaOrMinutes = If(agendaOrMinutes = Enums.M2Table.Agenda, Enums.M2Table.AgendaHeader, agendaOrMinutes)
        Me.Parent = parent
        Me.Parent.AddChild(Me)
    End Sub

    Public ReadOnly Property ID As Long Implements IOutlineItem.ID
        Get
            ' The ID comes from Details.ID, while Child and UpdateOutlineItemReference key on
            ' mOutlineInfo.ID.
            Return mOutlineInfo.Details.ID
        End Get
    End Property

    Public ReadOnly Property TableType As Enums.M2Table Implements IOutlineItem.TableType
        Get
            ' The value is the same on both the agenda and minutes sides.
            Return Enums.M2Table.SpeakerSignupItemHeader
        End Get
    End Property

    Public Property Name As String Implements INamedItem.Name
        Get
            Return mSpeaker.ContactInfo.Name
        End Get
        Set(value As String)
            mSpeaker.ContactInfo.Name = value
        End Set
    End Property

    Public Property IsSpeakerSignupDefault As Boolean Implements IOutlineItem.IsSpeakerSignupDefault
        Get
            ' A speaker entry is never the signup default, and assigning this property throws.
            Return False
        End Get
        Set(value As Boolean)
            Throw New NotSupportedException
        End Set
    End Property

    Public ReadOnly Property ItemType As Enums.MinutesItemType Implements IOutlineItem.ItemType
        Get
            Return Enums.MinutesItemType.SpeakerSignup
        End Get
    End Property

    Public Property OverrideTitle As String Implements IOutlineItem.OverrideTitle
        Get
            ' OverrideTitle is an alias for Name, so setting a title renames the speaker's
            ' contact.
            Return Name
        End Get
        Set(value As String)
            Name = value
        End Set
    End Property

    Public Property SpeakerSignupPolicy As Enums.SpeakerSignupPolicy? Implements IOutlineItem.SpeakerSignupPolicy
        Get
            Return Nothing
        End Get
        Set(value As Enums.SpeakerSignupPolicy?)
            Throw New NotSupportedException
        End Set
    End Property

    Public Property Child As INamedItem Implements IOutlineItem.Child
        Get
            ' A new entity is built on every read, with an empty name and the outline model's ID.
            Return New GenericNamedEntity(mOutlineInfo.ID, Enums.M2Table.SpeakerSignupItemHeader, "")
        End Get
        Set(value As INamedItem)
            Throw New NotSupportedException
        End Set
    End Property

    Public ReadOnly Property SupportedTableTypes As Enums.M2Table() Implements IOutlineItem.SupportedTableTypes
        Get
            ' An empty list, so no table type can be placed under this item.
            Return {}
        End Get
    End Property

    ''' <summary>
    ''' This is an auto-property kept on the wrapper, not on mOutlineInfo, so it is not carried over
    ''' when the model is rebound.
    ''' </summary>
    Public Property GlobalSortOrder As Short Implements IOutlineItem.GlobalSortOrder

    Public Property Parent As IOutlineItem Implements IOutlineItem.Parent
        Get
            Return mParent
        End Get
        Set(value As IOutlineItem)
            ' The value must not be Nothing, because AddChild is called on it. The previous parent
            ' is not told that the item has left.
            mParent = value
            mParent.AddChild(Me)
        End Set
    End Property

    Public Property RelativeSortOrder As Short Implements IOutlineItem.RelativeSortOrder
        Get
            If mAgendaOrMinutes = Enums.M2Table.AgendaHeader Then
                ' A missing sort value reads as 0, so an item whose AgendaSort is Nothing sorts as
                ' 0 on the agenda side.
                Return If(mOutlineInfo.AgendaSort, 0)
            Else
                Return If(mOutlineInfo.MinutesSort, 0)
            End If
        End Get
        Set(value As Short)
            If mAgendaOrMinutes = Enums.M2Table.AgendaHeader Then
                mOutlineInfo.AgendaSort = value
            Else
                mOutlineInfo.MinutesSort = value
            End If
        End Set
    End Property
    Public Overrides Function ToString() As String
        ' For example, a speaker named "Speaker A" with sort order 3 shows as "Speaker A (3)".
        Return Name & " (" & RelativeSortOrder & ")"
    End Function

    Public Property Duration As Integer? Implements IOutlineItem.Duration
        Get
            ' Duration, StartTime and MediaPosition are shared between the agenda and minutes
            ' sides; only sorting, removal and comments are split by side.
            Return mOutlineInfo.Duration
        End Get
        Set(value As Integer?)
            mOutlineInfo.Duration = value
        End Set
    End Property

    Public Property StartTime As Date? Implements IOutlineItem.StartTime
        Get
            Return mOutlineInfo.StartTime
        End Get
        Set(value As Date?)
            mOutlineInfo.StartTime = value
        End Set
    End Property

    Public Property MediaPosition As Decimal? Implements IOutlineItem.MediaPosition
        Get
            Return mOutlineInfo.MediaPosition
        End Get
        Set(value As Decimal?)
            mOutlineInfo.MediaPosition = value
        End Set
    End Property

    ''' <summary>
    ''' This is created with all three values set to Nothing. It never changes, because the Set
    ''' methods at the end of the class do nothing.
    ''' </summary>
    Dim mFormatInfo As New OutlineFormatInfo(Nothing, Nothing, Nothing)

    Public ReadOnly Property FormatInfo As OutlineFormatInfo Implements IOutlineItem.FormatInfo
        Get
            Return mFormatInfo
        End Get
    End Property

    Public ReadOnly Property Children As System.Collections.Generic.IEnumerable(Of IOutlineItem) Implements IOutlineItem.Children
        Get
            ' A new empty array is returned on each read, because this item is always a leaf.
            Return New IOutlineItem() {}
        End Get
    End Property

    Public Sub AddChild(ByVal virtualChild As IOutlineItem) Implements IOutlineItem.AddChild
        Throw New NotSupportedException
    End Sub

    Public Sub RemoveChild(ByVal virtualChild As IOutlineItem) Implements IOutlineItem.RemoveChild
        Throw New NotSupportedException
    End Sub

    Public Sub Remove() Implements IOutlineItem.Remove
        ' Removal turns off autofill only for the current side. WasDeleted is then set on the
        ' shared model whichever side made the call.
        If mAgendaOrMinutes = Enums.M2Table.AgendaHeader Then
            mOutlineInfo.AutofillAgenda = False
        Else
            mOutlineInfo.AutofillMinutes = False
        End If

        mOutlineInfo.WasDeleted = True
    End Sub

    Public ReadOnly Property WasRemoved As Boolean Implements IOutlineItem.WasRemoved
        Get
            If mAgendaOrMinutes = Enums.M2Table.AgendaHeader Then
                ' This is true only when the flag has been explicitly set to False. Nothing counts
                ' as not removed, and WasDeleted is not checked.
                Return mOutlineInfo.AutofillAgenda.HasValue AndAlso Not mOutlineInfo.AutofillAgenda.Value
            Else
                Return mOutlineInfo.AutofillMinutes.HasValue AndAlso Not mOutlineInfo.AutofillMinutes.Value
            End If
        End Get
    End Property

    Private Property ClerkCommentsFile As FileToken
        Get
            ' Clerk comments are kept per side (the Minutes Maker's table type, Minutes, is the minutes side). For any other table type, the
            ' getter returns Nothing and the setter stores nothing.
            Select Case mAgendaOrMinutes
                Case Enums.M2Table.AgendaHeader, Enums.M2Table.AgendaOutline
                    Return mOutlineInfo.ClerkAgendaCommentsFile
                Case Enums.M2Table.MinutesHeader, Enums.M2Table.MinutesOutline, Enums.M2Table.Minutes
                    Return mOutlineInfo.ClerkMinutesCommentsFile
                Case Else
                    Return Nothing
            End Select
        End Get
        Set(value As FileToken)
            Select Case mAgendaOrMinutes
                Case Enums.M2Table.AgendaHeader, Enums.M2Table.AgendaOutline
                    mOutlineInfo.ClerkAgendaCommentsFile = value
                Case Enums.M2Table.MinutesHeader, Enums.M2Table.MinutesOutline, Enums.M2Table.Minutes
                    mOutlineInfo.ClerkMinutesCommentsFile = value
            End Select
        End Set
    End Property

    Public Property ClerkComments As DataFile Implements IOutlineItem.ClerkComments
        Get
            ' Each read wraps the stored token in a new DataFile, and a missing token gives
            ' Nothing.
            If ClerkCommentsFile Is Nothing Then
                Return Nothing
            Else
                Return New DataFile(ClerkCommentsFile)
            End If
        End Get
        Set(value As DataFile)
            If value Is Nothing Then
                ClerkCommentsFile = Nothing
            Else
                ' Assigning Nothing clears the token on the current side. Any other value is
                ' converted to a FileToken before it is stored.
                ClerkCommentsFile = New FileToken(value)
            End If
        End Set
    End Property

    Public ReadOnly Property ClerkCommentsDataFileType As Enums.DataFileType Implements IOutlineItem.ClerkCommentsDataFileType
        Get
            ' This follows the same side mapping as ClerkCommentsFile, and any other table type
            ' gives Unknown.
            Select Case mAgendaOrMinutes
                Case Enums.M2Table.AgendaHeader, Enums.M2Table.AgendaOutline
                    Return Enums.DataFileType.AgendaItemClerkCommentsFile
                Case Enums.M2Table.MinutesHeader, Enums.M2Table.MinutesOutline, Enums.M2Table.Minutes
                    Return Enums.DataFileType.MinutesItemClerkCommentsFile
                Case Else
                    Return Enums.DataFileType.Unknown
            End Select
        End Get
    End Property

    Public Sub UpdateOutlineItemReference(ByVal items As Dictionary(Of Long, SpeakerSignupModels.SpeakerSignupItemOutlineView))
        ' The item is looked up by mOutlineInfo.ID. If that ID is missing from the dictionary, the
        ' current model is kept unchanged.
        If mOutlineInfo IsNot Nothing Then
            Dim item = items.TryGet(mOutlineInfo.ID, Nothing)
            If item IsNot Nothing Then
                mOutlineInfo = item
            End If
        End If
    End Sub

    ''' <summary>
    ''' This setter and the two below are deliberately no-ops, so numbering and format always stay
    ''' at FormatInfo's initial values.
    ''' </summary>
    Public Sub SetContinousNumbering(ByVal value As Boolean) Implements IOutlineItem.SetContinousNumbering
        ' Do Nothing
    End Sub

    Public Sub SetDoNotNumber(ByVal value As Boolean) Implements IOutlineItem.SetDoNotNumber
        ' Do Nothing
    End Sub

    Public Sub SetOutlineFormat(ByVal value As Enums.OutlineFormat) Implements IOutlineItem.SetOutlineFormat
        ' Do Nothing
    End Sub
End Class
