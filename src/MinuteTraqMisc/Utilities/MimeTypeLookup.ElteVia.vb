Imports System.ComponentModel

Namespace Utilities
    ''' <summary>
    ''' The MIME type of a file by its extension, as Enums.MimeTypes lists them (022 ElteVia's
    ''' e-signature upload names each file part's type).
    ''' </summary>
    Public NotInheritable Class MimeTypeLookup

        Private Sub New()
        End Sub

        ''' <summary>
        ''' "C:\a\Report.PDF" gives "application/pdf"; an extension MimeTypes does not list, or none,
        ''' gives "application/octet-stream".
        ''' </summary>
        Public Shared Function GetFromFileName(fileName As String) As String
            Const sDefault As String = "application/octet-stream"
            Dim sExtension As String = IO.Path.GetExtension(If(fileName, String.Empty)).TrimStart("."c)
            If sExtension = String.Empty Then Return sDefault

            Dim eType As Enums.MimeTypes
            If Not [Enum].TryParse(sExtension, True, eType) OrElse
                    Not [Enum].IsDefined(GetType(Enums.MimeTypes), eType) OrElse
                    Not String.Equals(eType.ToString(), sExtension, StringComparison.OrdinalIgnoreCase) Then
                Return sDefault
            End If

            Dim oField = GetType(Enums.MimeTypes).GetField(eType.ToString())
            Dim oDescription = CType(Attribute.GetCustomAttribute(oField, GetType(DescriptionAttribute)), DescriptionAttribute)
            Return If(oDescription Is Nothing, sDefault, oDescription.Description)
        End Function

    End Class
End Namespace
