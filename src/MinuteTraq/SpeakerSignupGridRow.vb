' Wraps one speaker signup as an editable grid row whose properties read and write the wrapped
' speaker and its ContactInfo in place, so grid edits change that object directly. Each row also
' holds a BindingList of sub-rows, one per item in the speaker's Items, and those sub-rows share
' the same item objects. One constructor creates a new speaker, registers it with the handler and
' refreshes the handler's dataset. The other wraps an existing speaker and registers nothing.
' ToOutlineView builds a separate copy, and IDataErrorInfo treats a blank Name as the only error.
Option Compare Text
Imports System.ComponentModel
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
Friend Class SpeakerSignupGridRow
    Implements IWithIDInt, IDataErrorInfo

    ''' <summary>
    ''' Backing speaker, set by both constructors; every property below reads and writes through it.
    ''' </summary>
    Private mSpeaker As SpeakerSignupOutlineView


    Public Property ID As Integer Implements IWithIDInt.ID
        Get
            Return mSpeaker.ID
        End Get
        Set(value As Integer)
            ' Writes through to the shared speaker object, so the ID the handler holds for it
            ' changes as well.
            mSpeaker.ID = value
        End Set
    End Property

    ''' <summary>The speaker's ID under the name the grid's rows are found by (GetSpeakerFromRow, Grid_RefreshRow).</summary>
    Public ReadOnly Property SpeakerID As Integer
        Get
            Return mSpeaker.ID
        End Get
    End Property

    Public Property Name As String
        Get
            Return mSpeaker.ContactInfo.Name
        End Get
        Set(value As String)
            mSpeaker.ContactInfo.Name = value
        End Set
    End Property

    Public Property Email As String
        Get
            Return mSpeaker.ContactInfo.Email
        End Get
        Set(value As String)
            mSpeaker.ContactInfo.Email = value
        End Set
    End Property

    Public Property Phone As String
        Get
            Return mSpeaker.ContactInfo.Phone
        End Get
        Set(value As String)
            mSpeaker.ContactInfo.Phone = value
        End Set
    End Property

    Public Property Address As String
        Get
            Return mSpeaker.ContactInfo.Address
        End Get
        Set(value As String)
            mSpeaker.ContactInfo.Address = value
        End Set
    End Property

    Public Property Comment As String
        Get
            Return mSpeaker.Comment
        End Get
        Set(value As String)
            mSpeaker.Comment = value
        End Set
    End Property

    Public Property Requested As Date
        Get
            ' Maps to the speaker's Date, which the new-speaker constructor stamps with the
            ' creation time.
            Return mSpeaker.Date
        End Get
        Set(value As Date)
            mSpeaker.Date = value
        End Set
    End Property

    ''' <summary>
    ''' Sub-rows wrap the speaker's own item objects rather than copies, so editing a sub-row
    ''' changes mSpeaker.Items.
    ''' </summary>
    Public Property Items As BindingList(Of SpeakerSignupGridSubRow)

    Public Sub New(ByVal speakerHandler As SpeakerSignupHandler, ByVal form As IFormWithOutline)

        mSpeaker = New SpeakerSignupOutlineView

        ' Date, ID and Meeting are set before AddSpeaker, so the handler receives a speaker that
        ' already carries them.
        mSpeaker.Date = Now
        mSpeaker.ID = speakerHandler.SpeakerCollection.NextNewID
        mSpeaker.Meeting = New Lookup(form.CurrentMeetingID)

        speakerHandler.AddSpeaker(mSpeaker)



        ' Built after AddSpeaker, from whatever Items the speaker holds at that point; no items
        ' gives an empty BindingList.
        Dim subrows = (From o In mSpeaker.Items
                       Select New SpeakerSignupGridSubRow(o, form)).ToList

        Items = New BindingList(Of SpeakerSignupGridSubRow)(subrows)
        ' Called last so the refreshed dataset includes the speaker just added.
        speakerHandler.RefreshTypedDataset()
    End Sub

    Public Sub New(ByVal speaker As SpeakerSignupOutlineView, ByVal form As IFormWithOutline)

        ' The row shares the caller's speaker object and does not register it or refresh the
        ' handler.
        mSpeaker = speaker

        Dim subrows = (From o In speaker.Items
                       Select New SpeakerSignupGridSubRow(o, form)).ToList

        Items = New BindingList(Of SpeakerSignupGridSubRow)(subrows)

    End Sub

    ''' <summary>
    ''' Produces a new speaker detached from mSpeaker, with its meeting taken from the argument
    ''' instead of the wrapped speaker and an empty Items list, so sub-rows are not part of the
    ''' result.
    ''' </summary>
    Public Function ToOutlineView(ByVal meetingID As Integer) As SpeakerSignupOutlineView
        Dim c As New SpeakerContactInfo With {.Name = Name, .Phone = Phone, .Address = Address}

        Return New SpeakerSignupOutlineView With {.ID = ID, .ContactInfo = c, .Date = Requested, .Meeting = New Lookup(meetingID), .Items = New List(Of SpeakerSignupItemOutlineView)}
    End Function

    Public ReadOnly Property [Error] As String Implements IDataErrorInfo.Error
        Get
            ' Row-level error; Nothing signals a valid row.
            If Util.IsNullOrEmptyOrWhitespace(Name) Then
                Return "Name is a required field"
            End If

            Return Nothing
        End Get
    End Property

    Public ReadOnly Property Item(columnName As String) As String Implements IDataErrorInfo.Item
        Get
            ' Option Compare Text makes this column match case-insensitive, so "name" also
            ' triggers the error; every other column returns Nothing.
            If columnName = "Name" AndAlso Util.IsNullOrEmptyOrWhitespace(Name) Then
                Return "Name is a required field"
            End If

            Return Nothing
        End Get
    End Property
End Class
