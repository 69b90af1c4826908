' Describes an application attachment. Name and URL satisfy IWithNameAndLink, so shared code can
' list it as a named link. Validation rejects it when ID is missing.
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationAttachmentInternalModel
        Implements MinuteTraqMisc.IWithNameAndLink
        <Required>
        Public Property ID As String
        Public Property Name As String Implements MinuteTraqMisc.IWithNameAndLink.Name
        Public Property Extension As String
        Public Property Size As Long
        Public Property URL As String Implements MinuteTraqMisc.IWithNameAndLink.URL
    End Class
End Namespace
