' Builds DataFile models that describe downloadable files. The agency overloads build a download
' URL from the agency's web address and a content file number, then fill the update time and
' format from the matching content file row. ToDataFileView instead takes the URL, format and
' update time from an IWithFile item for the requested file type.
Imports System.Runtime.CompilerServices
Imports M2Common.Model.Abstraction
Imports DB_1_0

Namespace Model.Logic

Public Module DataFileExtensions
    Private ReadOnly Log As log4net.ILog = log4net.LogManager.GetLogger(Reflection.MethodBase.GetCurrentMethod.DeclaringType)

    <Extension()> _
    Public Function CreateContentFileModel(ByVal oAgency As AgencyRow, ByVal iContentFileID As ContentFileType) As DataFile
        Return CreateContentFileModel(oAgency, CInt(iContentFileID))
    End Function

    <Extension()> _
    Public Function CreateContentFileModel(ByVal oAgency As AgencyRow, ByVal iContentFileID As Integer) As DataFile
        Dim oRet As New DataFile
        oRet.FileType = DataFileType.ContentFile
        oRet.DownloadURL = oAgency.WebURL & "/Shared/GetImage.aspx?ContentNumber=" & iContentFileID & "&AgencyID=" & oAgency.AgencyID

        Log.InfoFormat("DownloadURL - Datafile.vb page, CreateContentFileModel() method : url = {0}", oRet.DownloadURL)


        'A proper webURL will not have the request protocol (http/https) specified. If so, prepend https like web-forms do
        If Not oRet.DownloadURL.Contains("://") Then
            ' A URL that already contains a scheme separator is left as built; only scheme-less
            ' addresses get https prepended.
            oRet.DownloadURL = "https://" & oRet.DownloadURL
        End If

        Log.InfoFormat("DownloadURL - Datafile.vb page, CreateContentFileModel() method : url = {0}", oRet.DownloadURL)


        Dim oCF As ContentFileRow = oAgency.DS.ContentFile.FindByContentFileID(iContentFileID)
        ' With no content file row for this ID, FileUpdated and FileFormat keep their defaults; a
        ' null FileFormat field becomes an empty string.
        If oCF IsNot Nothing Then
            oRet.FileUpdated = oCF.FileUpdated
            oRet.FileFormat = Util.GetNullableField(Of String)(oCF, "FileFormat", "")
        End If
        Return oRet
    End Function

    <Extension()> _
    Public Function ToDataFileView(ByVal oItem As IWithFile, ByVal iDataFileType As DataFileType) As DataFile
        ' A missing item yields Nothing rather than an empty DataFile.
        If oItem Is Nothing Then
            Return Nothing
        End If
        Dim dfile = New DataFile With {
            .DownloadURL = Main.Master.GetWebURL(oItem, iDataFileType),
            .FileFormat = oItem.GetFileFormat(iDataFileType),
            .FileType = iDataFileType,
            .FileUpdated = oItem.GetFileUpdated(iDataFileType),
            .ID = oItem.ID
        }
        Return dfile
    End Function

End Module

End Namespace
