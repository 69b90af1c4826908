Imports M2Common

' Members of MinuteTraqApp that the main window, the minutes and the document forms call and no
' other piece declares: saving the current report view, the batch failure message, and the
' e-mail that asks an outside reviewer to look at a document.
Partial Public Class MinuteTraqApp

    ''' <summary>
    ''' Saves the active list window as a saved view (SaveAs asks for a new name). Windows that
    ''' are not lists have nothing to save and are told so.
    ''' </summary>
    Public Sub SaveReport(ByVal SaveAs As Boolean)
        Dim list = TryCast(MainForm.ActiveMdiChild, frmResolutionList)
        If list Is Nothing Then
            MsgBox("Only a list of documents can be saved as a view.", MsgBoxStyle.Information, "Save View")
            Return
        End If
        list.SaveView(SaveAs)
    End Sub

    ''' <summary>
    ''' The text shown when generating a document set fails: one line per task that was in the
    ''' batch (its file), after a heading with the minutes ID.
    ''' </summary>
    Public Function CustomizeBatchTaskExceptMessage(ByVal BatchTasks As List(Of PDFPrinting.BatchTask), ByVal MinutesID As Integer,
                                                    ByVal ds As M2Common.DB, ByVal IsAgenda As Boolean) As String
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine(String.Format("Generating the {0} (ID {1}) failed on these files:", If(IsAgenda, "agenda", "minutes"), MinutesID))
        If BatchTasks IsNot Nothing Then
            For Each task In BatchTasks
                sb.AppendLine("  " & System.IO.Path.GetFileName(If(task.OriginalPath, "")))
            Next
        End If
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Sends the document's review e-mail to the reviewer (UserID, or the document's sponsor when
    ''' -1); DepartmentID is not used. The subject names the review status. Prompt lets the user
    ''' edit the e-mail first.
    ''' </summary>
    Public Sub SendExternalResolutionReviewEmail(ByVal Resolution As M2Common.DB_1_0.ResolutionRow, ByVal UserID As Integer, ByVal DepartmentID As Integer,
                                                 ByVal Status As ResolutionApprovalStatus, ByVal Prompt As Boolean)
        If Resolution Is Nothing Then Return
        Dim iUser As Integer = UserID
        If iUser < 0 AndAlso Not Resolution.IsNull("SponsorUserID") Then iUser = CInt(Resolution("SponsorUserID"))
        Dim sTo As String = If(iUser > 0, Main.Data.Cache.Util.GetUserEmail(iUser, ""), "")
        Dim sSubject As String = "Document review: " & Status.ToString & " - " & Resolution.ShortTitle
        Dim sBody As String = "The document below is ready for your review."
        CreateEmail(Resolution, sTo, Nothing, sSubject, sBody, If(Prompt, EmailSendOption.MustEdit, EmailSendOption.Auto))
    End Sub

End Class
