' Carries one qualification's title, description, remark and order number; the QualificationExists
' attribute validates QualificationID.
Imports ElteVia.ValidationAttributes

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationQualificationRemarkModel
        <QualificationExists()>
        Public Property QualificationID As Integer
        Public Property Title As String
        Public Property Description As String
        Public Property Remark As String
        Public Property OrderNumber As Integer
    End Class
End Namespace
