' Collects custom signature image files for the users of an e-signature folder. Each user is
' matched to a Recipient row by name, then to a UserAccount row by recipient ID. That account's
' signature content file is refreshed in the local cache if missing or stale, then copied to a
' work file. The file is then kept as is, re-encoded as PNG, or dropped, to meet the allowed
' formats and size limit; all lookups use the dataset passed to the constructor.
Imports System.IO
Imports M2Common
Imports ElteVia.Models.PresentationModels.ESignatureModels

Public Class RecipientSignatureHelper

    ''' <summary>
    ''' Compared against the lower-cased file format in AdjustSignatureFileIfNeeded.
    ''' </summary>
    Private Shared CAllowedImageFormats As String() = {"bmp", "png", "jpeg", "jpg", "gif"}

    Private mDataset As M2Common.DB

    Public Sub New(ByVal dataset As M2Common.DB)
        mDataset = dataset
    End Sub

    ''' <summary>
    ''' Gets the custom signature file for each user of the estitch esignature folder and sets the signature name property of the corresponding e-sig user for future reference.
    ''' </summary>
    Public Function GetCustomSignatureFiles(ByVal folder As ESignatureServiceFolder) As String()

        ' A null folder or an empty user list gives an empty array. Users with no usable file are
        ' skipped, so the result can be shorter than folder.Users and each user's SignatureName is
        ' what links it to its file.
        If folder Is Nothing OrElse M2Common.Util.IsEmpty(folder.Users) Then
            Return New String() {}
        End If

        Dim customSignatureWorkFiles As New List(Of String)
        For Each user In folder.Users
            Dim customSignatureWorkFile = GetCustomSignatureFile(user)
            customSignatureWorkFile = AdjustSignatureFileIfNeeded(customSignatureWorkFile)
            If M2Common.Util.NotNullOrEmpty(customSignatureWorkFile) Then
                customSignatureWorkFiles.Add(customSignatureWorkFile)
                user.SignatureName = Path.GetFileName(customSignatureWorkFile)
            End If
        Next

        Return customSignatureWorkFiles.ToArray()

    End Function

    Private Function GetCustomSignatureFile(ByVal user As ESignatureUser) As String

        Dim userAccount = GetUserAccountFromESignatureUser(user)

        If userAccount Is Nothing OrElse userAccount.IsSignatureCFIDNull() Then
            Return Nothing
        End If

        Dim cachedImagePath = Main.Data.GetCachedContentFilePath(userAccount.SignatureCFID)

        Dim contentFile = mDataset.ContentFile.FindByContentFileID(userAccount.SignatureCFID)

        ' Without a FileUpdated value the staleness check below cannot run, so no file is
        ' returned.
        If contentFile Is Nothing OrElse contentFile.IsFileUpdatedNull() Then
            Return Nothing
        End If
        ' Fetches the content again when the cached copy is missing or was written before
        ' FileUpdated.
        If Not File.Exists(cachedImagePath) OrElse File.GetLastWriteTime(cachedImagePath) < contentFile.FileUpdated Then
            Main.Data.ContentFileGet(contentFile.ContentFileID, New DateTime(864000000000L))
        End If

        Return Main.Data.CreateWorkFileFromCached(cachedImagePath, contentFile.FileFormat, "")

    End Function

    Private Function GetUserAccountFromESignatureUser(ByVal user As ESignatureUser) As M2Common.DB_1_0.UserAccountRow

        If user Is Nothing Then
            Return Nothing
        End If

        ' Only current rows are searched, so deleted Recipient and UserAccount rows are never
        ' matched.
        Dim recipient = mDataset.Recipient.FindTableRow(Of M2Common.DB_1_0.RecipientRow)("RecipientName=" & M2Common.Util.Quote(user.Name), "", DataViewRowState.CurrentRows)
        If recipient Is Nothing Then
            Return Nothing
        End If

        Dim userAccount = mDataset.UserAccount.FindTableRow(Of M2Common.DB_1_0.UserAccountRow)("RecipientID=" & recipient.RecipientID, "", DataViewRowState.CurrentRows)
        If userAccount Is Nothing Then
            Return Nothing
        End If

        Return userAccount

    End Function

    ''' <summary>
    ''' A file with an allowed extension and under CMaxAllowedFileSize bytes is kept as is.
    ''' Otherwise it is loaded as a bitmap and saved as "&lt;name&gt;_adjusted.png" among the temp
    ''' work files, replacing any older copy. Example: a 50 KB "sig.tiff" becomes
    ''' "sig_adjusted.png", and a 300000-byte PNG is re-encoded and kept only if the result is under
    ''' the limit; otherwise the new file is deleted.
    ''' </summary>
    Private Function AdjustSignatureFileIfNeeded(ByVal filePath As String) As String

        If filePath Is Nothing Then
            Return Nothing
        End If

        Dim fileFormat = M2Common.Util.GetFileFormat(filePath).ToLower()
        If M2Common.Util.EqualsAny(fileFormat, CAllowedImageFormats) AndAlso New FileInfo(filePath).Length < CMaxAllowedFileSize Then
            Return filePath
        End If

        Try
            Using img As New System.Drawing.Bitmap(filePath)
                Dim newFilePath = Main.Data.GetTempWorkFilePath(Path.GetFileNameWithoutExtension(filePath) & "_adjusted.png")
                If File.Exists(newFilePath) Then
                    File.Delete(newFilePath)
                End If
                img.Save(newFilePath, System.Drawing.Imaging.ImageFormat.Png)
                filePath = newFilePath
            End Using

            If New FileInfo(filePath).Length < CMaxAllowedFileSize Then
                Return filePath
            End If

            File.Delete(filePath)
            Return Nothing

        Catch ex As Exception
            'if the conversion fails then ignore the signature
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Size limit in bytes. The checks use strict less-than, so a file of exactly 200000 bytes is
    ''' rejected.
    ''' </summary>
    Private Const CMaxAllowedFileSize = 200000

End Class
