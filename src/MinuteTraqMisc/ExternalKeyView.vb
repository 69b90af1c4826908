''' <summary>
''' Describes one record's key in an outside system: a numeric KeyID, the external ID string and an
''' optional title. The extension helpers also accept a missing view.
''' </summary>
Public Class ExternalKeyView
    Public KeyID As Integer
    Public Source As Enums.ImportSystem
    Public RecordType As String
    Public ExternalID As String
    Public Title As String
    Public Sub New()

    End Sub
    Public Sub New(sourceSystem As Enums.ImportSystem, dataType As String, key As String, Optional itemTitle As String = Nothing)
        Me.Source = sourceSystem
        Me.RecordType = dataType
        Me.ExternalID = key
        Me.Title = itemTitle
    End Sub
End Class
Public Module ExternalKeyUtil
    <Runtime.CompilerServices.Extension>
    Public Function GetValue(key As ExternalKeyView) As Integer?
        ' A KeyID of 0 counts as unset, so both a zero ID and a missing view give an empty
        ' Integer?.
        If key Is Nothing OrElse key.KeyID = 0 Then Return Nothing
        Return key.KeyID
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function ExternalIDOrDefault(key As ExternalKeyView) As String
        ' A missing view gives String.Empty, but a present view with no ExternalID still returns
        ' its Nothing.
        If key Is Nothing Then Return String.Empty
        Return key.ExternalID
    End Function
End Module
