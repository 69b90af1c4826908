' Converts speaker-signup rows to view objects and back, and merges views. The constructor reads a
' row and looks up its meeting, department, meeting type and user account in the same dataset to
' build display text. FillInto writes the view back into a row. The IMergeable members let a merge
' utility pair incoming and existing views and combine their Items lists.
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports System.Collections.Generic
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports Newtonsoft.Json
Imports M2Common

Namespace PresentationModels.SpeakerSignupModels
    Public Class SpeakerSignupOutlineView : Implements IWithIDInt, IMergeable(Of SpeakerSignupOutlineView)
        Public Property ID() As Integer Implements IWithIDInt.ID
        Public Property Meeting As Lookup
        Public Property ContactInfo As New SpeakerContactInfo
        Public Property [Date]() As Date
        Public Property Comment() As String
        ''' <summary>
        ''' The row constructor does not fill this, so views built from rows start with an empty
        ''' list.
        ''' </summary>
        Public Property Items As New List(Of SpeakerSignupItemOutlineView)

        Public Property Deleted As Boolean
        Public Sub New()
        End Sub
        Public Sub New(speaker As SpeakerSignupRow)
            ' The row's owning dataset must be a DB that also casts to DB_1_0, or the casts throw.
            Dim database = CType(speaker.Table.DataSet, DB)
            Dim meetingRow = CType(database, DB_1_0).Meeting.FindByMeetingID(speaker.MeetingID)
            Dim dept = meetingRow?.DepartmentRow
            Dim mt = meetingRow?.MeetingTypeRow
            ' Missing department, type or meeting rows leave blank segments. With no meeting row
            ' the text is " -  - ".
            Dim meetingText = $"{If(dept Is Nothing, "", dept.DepartmentName)} - {If(mt Is Nothing, "", mt.MeetingTypeName)} - {If(meetingRow Is Nothing, "", meetingRow.MeetingDate.ToString("MMM d, yyyy h:mm tt"))}"
            Dim userName = ""
            ' The account is checked first, so a UserID with no matching account still gives a
            ' User lookup, with an empty name.
            If Not speaker.IsUserIDNull AndAlso CType(database, DB_1_0).UserAccount.Any(Function(x) x.UserID = speaker.UserID) Then
                userName = CType(database, DB_1_0).UserAccount.FindByUserID(speaker.UserID).UserName
            End If
            Dim contacts As New SpeakerContactInfo With {.Address = speaker.Address,
                .Email = If(speaker.IsNull("Email"), "", speaker("Email").ToString),
                .Phone = speaker.Phone,
                .Name = speaker.Name,
                .User = If(speaker.IsUserIDNull, Nothing, New Lookup(speaker.UserID, userName))
            }

            Me.ID = speaker.SpeakerSignupID
            Me.Date = speaker.Created
            Me.Comment = If(speaker.IsCommentNull, "", speaker.Comment)
            Me.Meeting = New Lookup(speaker.MeetingID, meetingText)
            Me.ContactInfo = contacts
        End Sub

        Public Sub FillInto(speaker As SpeakerSignupRow)
            ' A DataColumn marked ReadOnly rejects writes, so the flag is lifted for the ID
            ' assignment. It is then set back to True whatever it was before.
            speaker.Table.Columns("SpeakerSignupID").ReadOnly = False
            speaker.SpeakerSignupID = Me.ID
            speaker.Table.Columns("SpeakerSignupID").ReadOnly = True

            speaker.MeetingID = Me.Meeting.IDOrDefaultInt(0)
            Me.ContactInfo.FillInto(speaker)

            speaker.Comment = Me.Comment
            ' Keeps an existing valid creation time and replaces a null or invalid one with the
            ' current time.
            If speaker.IsNull("Created") OrElse Not IsValidDate(speaker.Created) Then
                speaker.Created = DateTime.Now
            End If
        End Sub

        ''' <summary>
        ''' Matches on equal IDs. A view with a positive ID also matches an incoming negative-ID
        ''' view whose contact info is equal. The rule is one-way: this=12 and other=-1 can match,
        ''' but this=-1 and other=12 cannot.
        ''' </summary>
        Private Function IsSameItem(other As IMergeable(Of SpeakerSignupOutlineView)) As Boolean Implements IMergeable(Of SpeakerSignupOutlineView).IsSameItem
            If Me.ID = other.Value.ID Then Return True
            If Me.ID > 0 AndAlso other.Value.ID < 0 Then
                Return Me.ContactInfo.Equals(other.Value.ContactInfo)
            End If
            Return False
        End Function

        ''' <summary>
        ''' Points every incoming item at this signup's ID, then merges this view's items with the
        ''' incoming ones. It returns the incoming view carrying the merged list.
        ''' </summary>
        Private Function MergeNewValue(other As IMergeable(Of SpeakerSignupOutlineView)) As IMergeable(Of SpeakerSignupOutlineView) Implements IMergeable(Of SpeakerSignupOutlineView).MergeNewValue
            For Each item In other.Value.Items
                item.SpeakerID = Me.ID
            Next
            other.Value.Items = MergeUtil.MergeArray(Of SpeakerSignupItemOutlineView)(Me.Items.ToArray, other.Value.Items.ToArray, True).ToList
            Return other
        End Function

        ''' <summary>
        ''' Returns this instance, so the merge works on the view itself. JsonIgnore keeps it out of
        ''' JSON output.
        ''' </summary>
        <JsonIgnore>
        Private ReadOnly Property MergeableValue As SpeakerSignupOutlineView Implements IMergeable(Of SpeakerSignupOutlineView).Value
            Get
                Return Me
            End Get
        End Property

        Public Property WasDeleted As Boolean Implements IMergeable(Of SpeakerSignupOutlineView).WasDeleted
            Get
                Return Me.Deleted
            End Get
            Set(value As Boolean)
                Me.Deleted = value
            End Set
        End Property

    End Class

    Public Module SpeakerSignupOutlineViewExtensions

        ''' <summary>
        ''' Returns all items contained in the speakers list
        ''' </summary>
        <System.Runtime.CompilerServices.Extension()>
        Public Function GetOutlineItems(speakers As IEnumerable(Of SpeakerSignupOutlineView)) As IEnumerable(Of SpeakerSignupItemOutlineView)

            ' The result is lazy and flattens each signup's Items in order.
            Return Ne(speakers).SelectMany(Function(s) s.Items)

        End Function

    End Module
End Namespace
