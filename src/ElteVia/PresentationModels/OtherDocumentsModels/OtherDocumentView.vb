' Carries one other-document for display: its title, its type, its single file, its typed custom
' field values and its created and updated audit data.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.OtherDocumentsModels

    Public Class OtherDocumentView
        Implements IWithIDLong, IWithFileTokens

        Public Property ID As Long Implements IWithIDLong.ID

        Public Property Title As String
        Public Property DocType As Lookup
        Public Property File As New FileToken
        Public Property CustomFields As New OtherDocumentsCustomFields

        Public Property Created As Date
        Public Property Updated As Date

        Public Property CreatedUser As Lookup
        Public Property UpdatedUser As Lookup

        ''' <summary>
        ''' Returns a one-element array holding the current File reference.
        ''' </summary>
        Public Function GetFiles() As IEnumerable(Of FileToken) Implements IWithFileTokens.GetFiles
            Return {File}
        End Function
    End Class
End Namespace
