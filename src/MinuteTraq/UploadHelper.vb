Option Explicit On
Option Strict On

Imports MinuteTraqMisc

Public Class UploadHelper
    ''' <summary>
    ''' Returns the caller's token unchanged when nothing is uploaded. Otherwise it returns a new
    ''' token named from user ID, file type byte and record ID, such as "12-3-456".
    ''' </summary>
    Public Shared Function UploadAsBigFileIfNeeded(ByVal token As FileToken, ByVal recordID As Long, ByVal localPath As String) As FileToken
        'If the token is up-to-date, as indicated by the non-null server path value,
        'simply return the 'write' token the client already has for this record and file...
        If ClientLocalFileHelper.Instance.IsLocalFileUpToDate(token, recordID) Then Return token
        'Otherwise, transfer the file to the server...
        MinuteTraqApp.TransferFileWithProgress(BigFileTransferDirection.Upload, CType(token.DataFileType, M2Common.DataFileType), recordID, localPath, BigFileTransferProgressStyle.ProgressBar, Main.App.MainForm, 2000)
        'And then return a locally-made marker token
        'This will cause MinuteTraqVSS ClientM2Util.AssignServerPath to make this file appear up-to-date,
        'which prevents TranslateToEditWindowData from trying to request it from the current item's file token info!
        Return New FileToken(Enums.FileTokenType.LastBigFileUpload, token.DataFileType, CStr(M2Common.Main.Master.CurrentUser.UserID) & "-" & CStr(CByte(token.DataFileType)) & "-" & CStr(recordID), Date.Now, M2Common.Util.GetFileFormat(localPath), Nothing)
    End Function
End Class
