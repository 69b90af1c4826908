' Models the data for creating a speaker signup: the meeting, contact details, a comment and the
' requested items, plus a success-and-message reply. SpeakerContactInfo writes its details into a
' SpeakerSignupRow. Its equality is what the outline view's merge uses to recognise the same
' speaker under a new ID.
Imports M2Common.Util
Imports M2Common.DB_1_0
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.SpeakerSignupModels
    Public Class SpeakerContactInfo
        Public Property Name As String
        Public Property Email As String
        Public Property Phone As String
        Public Property Address As String
        Public Property User As Lookup
        ''' <summary>
        ''' Copies contact details into a signup row. Text fields (the e-mail under the column name
        ''' SpeakerSignupOutlineView reads) go through Ne with an empty-string default. An empty user lookup sets UserID to
        ''' database null.
        ''' </summary>
        Public Sub FillInto(speaker As SpeakerSignupRow)
            speaker.Name = Ne(Me.Name, "")
            speaker.Phone = Ne(Me.Phone, "")
            speaker.Address = Ne(Me.Address, "")
            speaker("Email") = Ne(Me.Email, "")
            If Me.User.IsNullOrEmpty() Then
                speaker.SetUserIDNull()
            Else
                speaker.UserID = Me.User.IDInt
            End If
        End Sub
        ''' <summary>
        ''' Name is compared as it stands. Address, phone and e-mail are each compared after Ne with
        ''' an empty-string default. User is not compared, so two entries that differ only by linked
        ''' account count as equal.
        ''' </summary>
        Public Overrides Function Equals(obj As Object) As Boolean
            Dim other = TryCast(obj, SpeakerContactInfo)
            If other Is Nothing Then Return False
            Return Me.Name = other.Name AndAlso
                Ne(Me.Address, "") = Ne(other.Address, "") AndAlso
                Ne(Me.Phone, "") = Ne(other.Phone, "") AndAlso
                Ne(Me.Email, "") = Ne(other.Email, "")
        End Function
    End Class
    Public Class SpeakerSignupCreateModel
        Public Property Meeting As Lookup
        ''' <summary>
        ''' Starts as a new instance, so FillInto and Equals can be reached without first assigning
        ''' contact info.
        ''' </summary>
        Public Property ContactInfo As New SpeakerContactInfo
        Public Property Comment As String
        Public Property Items As SpeakerSignupItemDetail()
    End Class
    Public Class SpeakerSignupResponse
        Public Success As Boolean
        Public Property Message As String
    End Class

End Namespace
