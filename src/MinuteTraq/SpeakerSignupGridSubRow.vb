' Wraps one speaker signup item as an editable grid sub-row whose properties read and write the
' item and its Details in place. The form's TableType, captured at construction, decides whether
' ItemOrSection works on the agenda or the minutes outline item. Its setter looks up the ID among
' the form's tree outline items and stores a Lookup. One constructor creates a new item, gives it
' a handler-assigned ID and appends it to the speaker's Items. The other wraps an existing item.
' ToOutlineView builds a detached copy.
Imports M2Common
Imports M2Common.CollectionsExtension
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.IOutlineViewExtensions
Imports MinuteTraqMisc.IOutlineItemExtensions
Imports MinuteTraqMisc.IWithOutlineExtensions
Imports MinuteTraqMisc.IWithIDExtensions
Imports MinuteTraqMisc.INamedItemExtensions
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.LookupModels.LookupExtensions
Imports ElteVia
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports M2Table = M2Common.M2Table
Friend Class SpeakerSignupGridSubRow
    Implements IWithIDLong

    Private mItem As SpeakerSignupItemOutlineView
    ''' <summary>
    ''' Fixed at construction from form.TableType; Agenda selects the agenda item, and any other
    ''' value selects the minutes item.
    ''' </summary>
    Private mAgendaOrMinutes As M2Table
    Private mForm As IFormWithOutline


    Public Property ID As Long Implements IWithIDLong.ID
        Get
            Return mItem.ID
        End Get
        Set(value As Long)
            mItem.ID = value
        End Set
    End Property

    ''' <summary>The item's ID under the name the grid's item rows are found by (GetSpeakerItemFromRow).</summary>
    Public ReadOnly Property ItemID As Long
        Get
            Return mItem.ID
        End Get
    End Property

    Public Property SpeakerItemID As Long
        Get
            Return mItem.SpeakerID
        End Get
        Set(value As Long)
            ' The owning speaker is fixed at construction, so this column must stay read-only in
            ' the grid or edits will throw.
            Throw New NotSupportedException
        End Set
    End Property


    Public Property ItemOrSection As Long
        Get
            ' With an Agenda table this returns the agenda item's ID via IDOrDefault; otherwise it
            ' returns the minutes item's ID.
            If mAgendaOrMinutes = M2Table.Agenda Then
                Return mItem.Details.AgendaItem.IDOrDefault
            Else
                Return mItem.Details.MinutesItem.IDOrDefault
            End If
        End Get
        Set(value As Long)
            If mAgendaOrMinutes = M2Table.Agenda Then
                ' Resolves the chosen ID through the form's outline tree and replaces the
                ' reference; the other table's field is left as it was.
                mItem.Details.AgendaItem = mForm.GetTreeOutlineItems.FindByID(value).ToLookup
            Else
                mItem.Details.MinutesItem = mForm.GetTreeOutlineItems.FindByID(value).ToLookup
            End If
        End Set
    End Property

    Public Property Position As Boolean?
        Get
            ' Three-state value; Nothing means no stance is recorded.
            Return mItem.Details.SpeakerApproves
        End Get
        Set(value As Boolean?)
            mItem.Details.SpeakerApproves = value
        End Set
    End Property

    Public Property Comments As String
        Get
            Return mItem.Details.Comments
        End Get
        Set(value As String)
            mItem.Details.Comments = value
        End Set
    End Property


    Public Sub New(ByVal speaker As SpeakerSignupOutlineView, ByVal speakerHandler As SpeakerSignupHandler, ByVal form As IFormWithOutline)
        mItem = New SpeakerSignupItemOutlineView
        mForm = form

        ' The ID and owner are set before the item is added, so it enters speaker.Items already
        ' identified.
        speakerHandler.AssignNextNewOutlineItemID(mItem)
        mItem.SpeakerID = speaker.ID

        speaker.Items.Add(mItem)
        mAgendaOrMinutes = form.TableType


    End Sub

    Public Sub New(ByVal item As SpeakerSignupItemOutlineView, ByVal form As IFormWithOutline)
        mForm = form
        mItem = item
        mAgendaOrMinutes = form.TableType

    End Sub

    ''' <summary>
    ''' The argument only picks which detail field receives the value, while ItemOrSection reads
    ''' according to the table type captured at construction.
    ''' </summary>
    Public Function ToOutlineView(ByVal speaker As SpeakerSignupOutlineView, ByVal agendaOrMinutes As M2Table) As SpeakerSignupItemOutlineView
        Dim d As New SpeakerSignupItemDetail
        If agendaOrMinutes = M2Table.Agenda Then
            d.AgendaItem = New Lookup(ItemOrSection)
        Else
            d.MinutesItem = New Lookup(ItemOrSection)
        End If
        d.SpeakerApproves = Position
        d.Comments = Comments
        ' The owner comes from the passed speaker rather than from the wrapped item's SpeakerID.
        Return New SpeakerSignupItemOutlineView With {.SpeakerID = speaker.ID, .Details = d, .ID = ID}
    End Function
End Class
