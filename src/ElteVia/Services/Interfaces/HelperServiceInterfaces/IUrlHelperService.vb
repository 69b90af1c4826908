' Builds URLs for user avatars and signatures, application avatars, departments, applications,
' attachments, downloads and the citizen portal. Also reads request details such as the host
' address and user agent, and the content type for a file extension.
Imports LM.Auth.Models
Imports MinuteTraqMisc.Enums

Namespace Services.Interfaces.HelperServiceInterfaces
Public Interface IUrlHelperService

    Function GetUserAvatarUrl(ByVal UserID As Integer) As String

    Function GetUserSignatureUrl(ByVal UserID As Integer, ByVal SignatureID As Integer) As String

    Function GetApplicationAvatarUrl(ByVal ApplicationID As Integer) As String

#Region "Applications"

    Function GetDepartmentURL(ByVal DepartmentID As Integer) As String
    ''' <summary>
    ''' BackEndURL selects which form of URL is built for the same application or position.
    ''' </summary>
    Function GetApplicationURL(ByVal ApplicationID As Integer, ByVal BackEndURL As Boolean) As String
    Function GetNewApplicationAppliedPositionURl(ByVal DepartmentID As Integer, ByVal PositionID As Integer, ByVal BackEndURL As Boolean) As String

#End Region

#Region "Applications Attachments"

    ''' <summary>
    ''' The application is identified here by a String Id, unlike the Integer IDs used elsewhere.
    ''' </summary>
    Function GetApplicationAttachmentUrl(ByVal Id As String, ByVal AttachmentID As Integer) As String

#End Region

    Function GetUserHostAddress() As String

    Function GetContentTypeByExtention(ByVal Extention As String) As String

    Function GetDownloadURL(ByVal FileType As DataFileType, ByVal ID As Long) As String

    Function GetCitizenPortalDisplayURL(ByVal table As M2Table, ByVal ID As Long, Framed As Boolean) As String

    Function GetUserAgent() As UserAgent

End Interface
End Namespace
