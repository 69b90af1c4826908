' Builds workflow notification emails for legislative files and provides helpers for recipient
' lists and an in-memory notification table. GenerateWorkFlowNotificationEmail first chooses the
' action wording. It then selects the ResolutionApproval rows to notify, using a filter picked by
' the action and the From/To IDs. Each reviewer, delegate, department approver and notice user
' passes through AppendEmailAddress into the To or CC list, and the subject, text body and HTML
' body are composed last. AppendEmailAddress relies on the private ContainsAddress to keep both
' lists free of repeats. Every method reads shared state from Main.Master: the current user,
' agency settings and the web URL.
Option Compare Text

Imports M2Common
Imports System.Text

Namespace Global.M2Common

Public Module EmailUtil

    ''' <summary>
    ''' Adds oUser's address to the ByRef list, joined with "; ", but only for a present, active
    ''' user who has an email, accepts notices and is not the current user, and whose address is in
    ''' neither sEmail nor SkipList. A Nothing sEmail becomes empty first, so callers can pass unset
    ''' strings. Example: sEmail "A; B" plus a new address C becomes "A; B; C".
    ''' </summary>
    Public Sub AppendEmailAddress(ByVal oUser As DB_1_0.UserAccountRow, ByRef sEmail As String, Optional ByVal SkipList As String = "")
        If sEmail Is Nothing Then sEmail = String.Empty

        If oUser Is Nothing Then Return
        If oUser.Inactive Then Return
        If oUser.IsEmailNull() Then Return
        If oUser.NoEmailNotices Then Return
        ' The acting user is never notified about their own action.
        If oUser.UserID = Main.Master.CurrentUser.UserID Then Return
        If ContainsAddress(sEmail, oUser.Email) Then Return
        ' Callers pass the To list here when filling CC, so nobody appears in both lists.
        If ContainsAddress(SkipList, oUser.Email) Then Return

        ' The separator goes in only between entries, so a list with a single address has no
        ' leading "; ".
        If sEmail.Length > 0 Then sEmail &= "; "
        sEmail &= oUser.Email
    End Sub

    ''' <summary>
    ''' Splits on ";" and trims each piece, so entries joined with "; " still match. The comparison
    ''' is ordinal and therefore case-sensitive, even though the module uses Option Compare Text. A
    ''' Nothing list contains nothing. An empty list splits into one empty entry, which matches no
    ''' non-empty address.
    ''' </summary>
    Private Function ContainsAddress(ByVal sList As String, ByVal sAddress As String) As Boolean
        If sList Is Nothing Then Return False
        For Each sEntry As String In sList.Split(";"c)
            If String.Equals(sEntry.Trim(), sAddress.Trim(), StringComparison.Ordinal) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Creates an empty table named EmailNotification with Long RecordID and
    ''' EmailNotificationMethod columns and String To, CC, Subject, HTMLBody and TextBody columns.
    ''' </summary>
    Public Function CreateTempEmailTable() As DataTable
        Const ConstTableName As String = "EmailNotification"

        Dim sColumns As String() = {"RecordID", "EmailNotificationMethod", _
                                    "To", "CC", "Subject", "HTMLBody", "TextBody"}

        Dim tblTemp As New DataTable(ConstTableName)

        For Each sColumn As String In sColumns
            ' Columns.Add with only a name creates a String column, so the type is set afterwards
            ' for every column. The Nothing check keeps a name from being added twice.
            If tblTemp.Columns(sColumn) Is Nothing Then tblTemp.Columns.Add(sColumn)
            ' Under Option Compare Text this equality test ignores case.
            If sColumn = "RecordID" OrElse sColumn = "EmailNotificationMethod" Then
                tblTemp.Columns(sColumn).DataType = GetType(Long)
            Else
                tblTemp.Columns(sColumn).DataType = GetType(String)
            End If
        Next

        Return tblTemp
    End Function

    ''' <summary>
    ''' Gets a table from CreateTempEmailTable. It then sets iNotify on the row whose RecordID
    ''' matches iRecordID, or adds a new row holding both values, and returns that table.
    ''' </summary>
    Public Function AddTempEmailRecord(ByVal iRecordID As Long, ByVal iNotify As EmailNotificationMethod) _
    As DataTable
        Dim tblTemp As DataTable = CreateTempEmailTable()
        ' The filter is built by concatenation; a Long prints as plain digits, giving for example
        ' "RecordID=42".
        If tblTemp.Select("RecordID=" & iRecordID).Count > 0 Then
            tblTemp.Select("RecordID=" & iRecordID)(0).Item("EmailNotificationMethod") = iNotify
        Else
            Dim dRow As DataRow = tblTemp.NewRow()
            dRow.Item("RecordID") = iRecordID
            dRow.Item("EmailNotificationMethod") = iNotify
            tblTemp.Rows.Add(dRow)
        End If

        Return tblTemp
    End Function

    ''' <summary>
    ''' Starts from the agency's WorkflowEmailMethod and lets the send option override it. NoOff
    ''' replaces only a zero setting with ExternalClient. NoEdit turns ExternalClient into AutoSend.
    ''' MustEdit always forces ExternalClient. Any other option returns the agency setting
    ''' unchanged. Example: with an agency setting of ExternalClient, NoEdit yields AutoSend and
    ''' MustEdit yields ExternalClient.
    ''' </summary>
    Public Function GetEmailNotificationMethod(ByVal sendoption As EmailSendOption) As EmailNotificationMethod
        Dim iNotify As EmailNotificationMethod = Main.Master.AgencySettings.WorkflowEmailMethod
        Select Case sendoption
            Case EmailSendOption.NoOff
                If iNotify = 0 Then
                    iNotify = EmailNotificationMethod.ExternalClient
                End If
            Case EmailSendOption.NoEdit
                If iNotify = EmailNotificationMethod.ExternalClient Then
                    iNotify = EmailNotificationMethod.AutoSend
                End If
            Case EmailSendOption.MustEdit
                iNotify = EmailNotificationMethod.ExternalClient
        End Select
        Return iNotify
    End Function

    ''' <summary>
    ''' Composes the notification for moving oResolution between the approval rows FromID and ToID.
    ''' A value of -1 for both IDs means a general review notice to everyone, and ToID -1 on a
    ''' rejection means all stages. The method returns Nothing when nobody qualifies for
    ''' notification. Otherwise it returns an EmailNotification with To, CC, subject and both bodies
    ''' filled in.
    ''' </summary>
    Public Function GenerateWorkFlowNotificationEmail(ByVal ds As DB, _
                                         ByVal oResolution As DB_1_0.ResolutionRow, _
                                         ByVal FromID As Long, _
                                         ByVal ToID As Long, _
                                         ByVal Action As ResolutionApprovalStatus, _
                                         ByVal ClearApprovals As Boolean, Optional ByVal sFormattedTime As String = "") As EmailNotification


        Dim oEmail As New EmailNotification()
        Dim To_ As String = String.Empty
        Dim CC As String = String.Empty
        Dim Subject As String = String.Empty
        Dim TextBody As New StringBuilder()
        Dim HTMLBody As New StringBuilder()

        Dim sResolutionAction As String
        ' When both IDs are -1, the wording is "Reviewed" whatever Action says; later steps also
        ' omit the action suffix from the subject in this case.
        If ToID = -1 And FromID = -1 Then
            sResolutionAction = "Reviewed"
        Else
            Select Case Action
                Case ResolutionApprovalStatus.Completed
                    sResolutionAction = "Reviewed"
                Case ResolutionApprovalStatus.Pending
                    sResolutionAction = "Reset"
                Case ResolutionApprovalStatus.Rejected
                    sResolutionAction = "Rejected"
                Case ResolutionApprovalStatus.Skipped
                    sResolutionAction = "Skipped"
                Case Else
                    sResolutionAction = "Updated"
            End Select
        End If
        Dim iAction As Integer = 0
        ' oAction is the approval row being acted on. When no such row exists, its stage stays 0,
        ' the same stage as the initiator.
        Dim oAction As DB_1_0.ResolutionApprovalRow = ds.ResolutionApproval.FindByResolutionApprovalID(FromID)
        Dim iActionStageNum As Integer = 0 'initiator is always stage 0
        If Not oAction Is Nothing Then
            iActionStageNum = oAction.StageNum
        End If
        ' An action taken from stage 0 with a real FromID is worded "Submitted", overriding the
        ' status mapping.
        If iActionStageNum = 0 And FromID <> -1 Then
            ' let's call it a submit instead of "pending"
            sResolutionAction = "Submitted"
        End If

        ' iAction holds the target stage. It stays 0 when ToID is 0 or negative, and the filters
        ' below compare StageNum against it.
        If ToID > 0 Then
            iAction = ds.ResolutionApproval.FindByResolutionApprovalID(ToID).StageNum
        End If

        ' Example: type name "Ordinance", ResolutionID 42, Action Rejected and ShortTitle "Budget"
        ' give "Ordinance 42 was Rejected : Budget". With WorkflowEmailPrefix "[WF]", the subject
        ' becomes "[WF] Ordinance 42 was Rejected : Budget".
        Dim sLegiFileType As String = ds.Util.GetLegiFileTypeName(oResolution.LegiFileTypeID, "Legislative File")
        Subject = sLegiFileType & " " & oResolution.ResolutionID

        If Not (ToID = -1 And FromID = -1) Then
            Subject &= " was " & sResolutionAction & " : " & oResolution.ShortTitle
        End If

        If Main.Master.AgencySettings.WorkflowEmailPrefix.Length > 0 Then
            Subject = Main.Master.AgencySettings.WorkflowEmailPrefix & " " & Subject
        End If

        Dim sFilterApprovals As String = String.Empty
        Dim sApprovalSortOrder As String = "ASC"


        ' The branch order matters. Rejections are tested first, so a rejection with both IDs at
        ' -1 takes the clear-all filter rather than the general-review one.
        If (Action = ResolutionApprovalStatus.Rejected) And (Not (ClearApprovals)) And (ToID > 0) Then
            ' if the resolution is rejected and it's not a clear all
            ' then all we need is to select the agency which rejected the resolution
            sFilterApprovals = "ResolutionApprovalID = " & ToID

        ElseIf (Action = ResolutionApprovalStatus.Rejected) And (ClearApprovals Or (ToID = -1)) Then
            ' if the resolution has been rejected,
            ' clear it all or ToID = -1 which means "All"
            sFilterApprovals = "ResolutionID = " & oResolution.ResolutionID & " AND " _
                      & "WorkItemTypeID <> " & WorkItemType.Meeting _
                      & IIf(ToID = -1, String.Empty, " AND ResolutionApprovalStatusID < " _
                            & ResolutionApprovalStatus.Completed) & " AND ResolutionApprovalID <> " _
                            & FromID & " AND StageNum <= " & iActionStageNum & " AND StageNum >= " & iAction

        ElseIf (FromID = -1) And (ToID = -1) Then
            ' General review notice: every non-meeting approval of the resolution, whatever its
            ' status.
            sFilterApprovals = "ResolutionID = " & oResolution.ResolutionID & " AND " _
                    & "WorkItemTypeID <> " & WorkItemType.Meeting

        ElseIf (Action = ResolutionApprovalStatus.Skipped) Then
            ' A skip notifies the open approvals up to the target stage, plus the skipped row
            ' itself through the OR clause.
            sFilterApprovals = "(ResolutionID = " & oResolution.ResolutionID & " AND " _
                            & "WorkItemTypeID <> " & WorkItemType.Meeting & " AND " _
                            & "ResolutionApprovalStatusID < " & ResolutionApprovalStatus.Completed & " AND " _
                            & "StageNum <= " & iAction & ") OR " _
                            & "(ResolutionApprovalID = " & FromID & ")"
        ElseIf Action = ResolutionApprovalStatus.Pending Then
            ' A reset reaches open approvals up to one stage past the acting stage, leaving out
            ' the actor's own row.
            sFilterApprovals = "ResolutionID = " & oResolution.ResolutionID & " AND " _
                            & "WorkItemTypeID <> " & WorkItemType.Meeting & " AND " _
                            & "ResolutionApprovalStatusID < " & ResolutionApprovalStatus.Completed & " AND " _
                            & "ResolutionApprovalID <> " & FromID & " AND " _
                            & "StageNum <= " & (iActionStageNum + 1)
        ElseIf (Action <> ResolutionApprovalStatus.Rejected) Then
            ' Other forward actions reach open approvals, other than the actor's, up to the target
            ' stage.
            sFilterApprovals = "ResolutionID = " & oResolution.ResolutionID & " AND " _
                            & "WorkItemTypeID <> " & WorkItemType.Meeting & " AND " _
                            & "ResolutionApprovalStatusID < " & ResolutionApprovalStatus.Completed & " AND " _
                            & "ResolutionApprovalID <> " & FromID & " AND " _
                            & "StageNum <= " & iAction
        Else
            ' This branch is reached only for a rejection that is not clear-all and has a ToID of
            ' 0 or below other than -1.
            sFilterApprovals = " 0 = 1" ' so we don't select any rows at all
        End If

        ' Rows are sorted by ascending stage, so reviewer names appear in stage order.
        Dim oApprovals As DB_1_0.ResolutionApprovalRow() = _
          ds.ResolutionApproval.Select(sFilterApprovals, "StageNum " & sApprovalSortOrder)

        ' True when the acting approval has a WorkItemNotice with NotifyType 20. Such a notice
        ' keeps the email from being abandoned at the next check, even when no approvals matched.
        Dim bIsAlreadyNotifiedByEmailBodyNotice As Boolean = (Not oAction Is Nothing) AndAlso ds.WorkItemNotice.Select("ResolutionApprovalID= " & oAction.ResolutionApprovalID & " and NotifyType = " & CByte(20)).Length > 0

        ' Callers must handle Nothing. It is returned only when no approvals matched, ToID is
        ' nonzero, FromID is above 1, and the flag above is false.
        If (oApprovals.Length < 1) AndAlso (ToID <> 0) AndAlso (FromID > 1) AndAlso (Not bIsAlreadyNotifiedByEmailBodyNotice) Then
            Return Nothing
        End If

        ' The initiator and preparer go into To when no specific target exists or the action is a
        ' stage-0 submission.
        If (ToID < 1) OrElse (iActionStageNum = 0 And FromID <> -1) Then
            Dim oInitiator As DB_1_0.UserAccountRow = ds.UserAccount.FindByUserID(oResolution.InitiatorUserID)
            Dim oPreparer As DB_1_0.UserAccountRow = ds.UserAccount.FindByUserID(oResolution.PreparerUserID)
            AppendEmailAddress(oInitiator, To_)
            AppendEmailAddress(oPreparer, To_)
        End If

        Dim sReviewers As String = String.Empty
        For Each oApproval As DB_1_0.ResolutionApprovalRow In oApprovals
            ' A reset aimed at one approval only records that approval's name. Its people are not
            ' added to any list.
            If (Action = ResolutionApprovalStatus.Pending) AndAlso (oApproval.ResolutionApprovalID = ToID) Then
                ' pending action to specific agency
                sReviewers &= ", " & ds.Util.GetResolutionApprovalName(oApproval)
            Else
                ' this block runs for 
                ' [1] pending action to all reviewers
                ' [2] complete action
                ' [3] reject including clear all
                If Not oApproval.IsUserIDNull() Then
                    ' The approval's user and that user's delegates are notified together.
                    ' Util.SQLIn turns the CSV of IDs into the filter.
                    Dim oReviewers As DB_1_0.UserAccountRow() = _
                        ds.UserAccount.Select(Util.SQLIn("UserID", ds.Util.GetUserAndDelegatesCSV(oApproval.UserID)))
                    For Each oReviewer As DB_1_0.UserAccountRow In oReviewers
                        ' People at the target stage, or at every stage when ToID is -1, go to To.
                        ' People at other stages go to CC, with To passed as the skip list so
                        ' nobody is listed twice.
                        If (ToID = -1) Or (oApproval.StageNum = iAction) Then
                            AppendEmailAddress(oReviewer, To_)
                        Else
                            AppendEmailAddress(oReviewer, CC, To_)
                        End If
                    Next
                ElseIf oApproval.WorkItemTypeID <> 20 Then
                    Dim oReviewers As DB_1_0.UserDepartmentRow() = _
                        ds.UserDepartment.Select("DepartmentID=" & oApproval.DepartmentID & " And Approver=True")
                    For Each oReviewer As DB_1_0.UserDepartmentRow In oReviewers
                        If (ToID = -1) Or (oApproval.StageNum = iAction) Then
                            AppendEmailAddress(oReviewer.UserAccountRow, To_)
                        Else
                            AppendEmailAddress(oReviewer.UserAccountRow, CC, To_)
                        End If
                    Next
                End If
                ' Users attached through NotifyType 10 notices on this approval are copied on the
                ' message.
                For Each oWorkItemNotice As DB_1_0.WorkItemNoticeRow In ds.WorkItemNotice.Select("ResolutionApprovalID= " & oApproval.ResolutionApprovalID & " and NotifyType = " & CByte(10))
                    Dim oToughMuderederdReviewer As DB_1_0.UserAccountRow = CType(Util.FindRow(ds.UserAccount, "UserID=" & oWorkItemNotice.UserID), DB_1_0.UserAccountRow)
                    If (oToughMuderederdReviewer IsNot Nothing) AndAlso (Not oToughMuderederdReviewer.Inactive) Then
                        AppendEmailAddress(oToughMuderederdReviewer, CC)
                    End If
                Next
                ' For non-reset actions, each approval's name joins the list of next reviewers
                ' shown in the body.
                If Action <> ResolutionApprovalStatus.Pending Then
                    sReviewers &= ", " & ds.Util.GetResolutionApprovalName(oApproval)
                End If
            End If
        Next oApproval

        If oAction IsNot Nothing Then
            ' Scans every NotifyType 20 notice in the table. A notice is used when it has no
            ' approval row, or when its approval matches oAction in both resolution and stage. The
            ' negated Or amounts to requiring both values to be equal.
            For Each oWorkItemNotice As DB_1_0.WorkItemNoticeRow In ds.WorkItemNotice.Select("NotifyType = " & CByte(20))
                If (oWorkItemNotice.ResolutionApprovalRow Is Nothing) OrElse (Not ((oWorkItemNotice.ResolutionApprovalRow.ResolutionID <> oAction.ResolutionID) Or (oWorkItemNotice.ResolutionApprovalRow.StageNum <> oAction.StageNum))) Then
                    Dim oUserToNotify As DB_1_0.UserAccountRow = CType(Util.FindRow(ds.UserAccount, "UserID=" & oWorkItemNotice.UserID), DB_1_0.UserAccountRow)
                    If (oUserToNotify IsNot Nothing) AndAlso (Not oUserToNotify.Inactive) Then
                        AppendEmailAddress(oUserToNotify, CC)
                    End If
                End If
            Next

        End If

        ' The initiator and preparer are always offered to CC. The To skip list drops them if they
        ' were already added as primary recipients.
        AppendEmailAddress(ds.UserAccount.FindByUserID(oResolution.InitiatorUserID), CC, To_)
        AppendEmailAddress(ds.UserAccount.FindByUserID(oResolution.PreparerUserID), CC, To_)

        If sReviewers.Length > 0 Then
            ' Removes the leading ", " that each append puts in front of a name, so ", Clerk,
            ' Finance" becomes "Clerk, Finance".
            sReviewers = sReviewers.Substring(2)
        End If

        ' Build the email body
        Dim sComment As String = String.Empty
        Dim sActor As String = String.Empty
        ' The actor named in the body depends on the action. A reset names the target user or
        ' department, a skip names the current user, and other actions name the acting approval's
        ' user or department, or the current user for a stage-0 submission.
        If (Action = ResolutionApprovalStatus.Pending) And (ToID > 0) Then
            Dim oAppToname As DB_1_0.ResolutionApprovalRow = ds.ResolutionApproval.FindByResolutionApprovalID(ToID)
            If Not oAppToname.IsUserIDNull() Then
                sActor = ds.Util.GetUserFullName(oAppToname.UserID)
            Else
                sActor = ds.Department.FindByDepartmentID(oAppToname.DepartmentID).DepartmentName
            End If
        ElseIf Action = ResolutionApprovalStatus.Skipped Then
            sActor = ds.Util.GetUserFullName(Main.Master.CurrentUserAccount)
            If (Not oAction Is Nothing) AndAlso (Not oAction.IsCommentNull()) Then
                sComment = oAction.Comment
            End If
        Else
            If Not oAction Is Nothing Then
                If Not oAction.IsCommentNull() Then sComment = oAction.Comment
                If Not oAction.IsUserIDNull() Then
                    sActor = ds.Util.GetUserFullName(oAction.UserID)
                Else
                    sActor = ds.Department.FindByDepartmentID(oAction.DepartmentID).DepartmentName
                End If
            ElseIf (iActionStageNum = 0 And FromID <> -1) Then
                sActor = ds.Util.GetUserFullName(Main.Master.CurrentUserAccount)
            End If
        End If

        ' email body
        If (FromID <> -1) AndAlso (Action = ResolutionApprovalStatus.Skipped) Then
            ' sample: Stage #5 of this Resolution has been skipped by <user> and now needs to be reviewed by: <reviewer>.
            TextBody.Append("Stage #").Append(oAction.StageNum).Append(" of this ").Append(sLegiFileType).Append(" has been skipped")
            If sActor.Length > 0 Then
                TextBody.Append(" by ").Append(sActor)
            End If
            TextBody.Append(IIf(sReviewers.Length > 0, " and now needs to be reviewed by: " & sReviewers, String.Empty)).Append(".")
            If sComment.Length > 0 Then
                TextBody.Append(vbCrLf).Append("Comment: ").Append(vbCrLf).Append(sComment)
            End If

        ElseIf (FromID <> -1) Or (ToID <> -1) Then
            ' sample 1: The budget carryover resolution has been reviewed by <user> and now needs to be reviewed by: <reviewer>.
            ' sample 2: The budget carryover resolution has been rejected by <user>. Please wait for further notification.
            TextBody.Append("This ").Append(sLegiFileType).Append(" has been ").Append(sResolutionAction)
            If sActor.Length > 0 Then
                TextBody.Append(" by ").Append(sActor)
            End If
            If Action = ResolutionApprovalStatus.Pending Then
                TextBody.Append(". Please wait for further notification")
            Else
                TextBody.Append(IIf(sReviewers.Length > 0, " and now needs to be reviewed by: " & sReviewers, String.Empty)).Append(".")
            End If
            If sComment.Length > 0 Then
                TextBody.Append(vbCrLf).Append("Comment: ").Append(vbCrLf).Append(sComment)
            End If
        End If

        ' TrimEnd removes trailing slashes from WebURL, so exactly one "/" separates it from the
        ' Agency path.
        TextBody.Append(vbCr).Append(vbCr).Append(Util.URLPrependHTTP(Main.Master.WebURL.TrimEnd("/"c))).Append("/Agency/LegiFile.aspx?ID=").Append(oResolution.ResolutionID)
        'End Workflow Email
        HTMLBody.Append("<html><head><style> ")
        HTMLBody.Append("p,ul,h3,table {width:100%; font-family:Calibri;} ")
        HTMLBody.Append("ul {margin-top:0; margin-bottom:0;} ")
        HTMLBody.Append("h3 {margin-bottom:8px; margin-top:15px;} ")
        HTMLBody.Append("a { text-decoration:none;} ")
        HTMLBody.Append("table td:first-child {width:125px;} ")
        HTMLBody.Append("table td {text-align:left;} ")
        HTMLBody.Append("table {table-layout:fixed;} ")
        HTMLBody.Append("#pApprovers {text-align: center; margin-bottom:10px;} ")
        HTMLBody.Append("#pTitle {text-align: center; margin-bottom:5px;} ")
        HTMLBody.Append("#pTitle a {color: DarkOliveGreen;} ")
        HTMLBody.Append("</style></head>")
        HTMLBody.Append("<body><p id=""pApprovers"">")
        If (FromID <> -1) AndAlso (Action = ResolutionApprovalStatus.Skipped) Then
            HTMLBody.Append("Stage #").Append(oAction.StageNum).Append(" of this ").Append(Util.WebEncodeHtml(sLegiFileType)).Append(" has been skipped")
            If sActor.Length > 0 Then
                HTMLBody.Append(" by <i>").Append(Util.WebEncodeHtml(sActor)).Append("</i>")
            End If
            HTMLBody.Append(IIf(sReviewers.Length > 0, " and now needs to be reviewed by: <strong>" & Util.WebEncodeHtml(sReviewers), String.Empty) & "</strong>.")
            If sComment.Length > 0 Then
                HTMLBody.Append(vbCrLf).Append("Comment: ").Append(vbCrLf).Append(Util.WebEncodeHtml(sComment))
            End If
        ElseIf (FromID <> -1) Or (ToID <> -1) Then
            HTMLBody.Append("This ").Append(Util.WebEncodeHtml(sLegiFileType)).Append(" has been ").Append(sResolutionAction)
            If sActor.Length > 0 Then
                HTMLBody.Append(" by <i>").Append(Util.WebEncodeHtml(sActor)).Append("</i>")
            End If
            If Action = ResolutionApprovalStatus.Pending Then
                HTMLBody.Append(". Please wait for further notification")
            Else
                HTMLBody.Append(IIf(sReviewers.Length > 0, " and now needs to be reviewed by: <strong>" & Util.WebEncodeHtml(sReviewers), String.Empty)).Append("</strong>.")
            End If
            If sComment.Length > 0 Then
                HTMLBody.Append(vbCrLf).Append("Comment: ").Append(vbCrLf).Append(Util.WebEncodeHtml(sComment))
            End If
        End If

        HTMLBody.Append(" <a href=""").Append(Util.URLPrependHTTP(Main.Master.WebURL.TrimEnd("/"c))).Append("/Agency/LegiFile.aspx?ID=").Append(oResolution.ResolutionID).Append(""" style=""padding-left:4px;"">Click here to Review online</a>")
        HTMLBody.Append("</p>")

        'Resolution Name
        HTMLBody.Append("<p id=""pTitle""><a href=""").Append(Util.URLPrependHTTP(Main.Master.WebURL.TrimEnd("/"c))).Append("/Agency/LegiFile.aspx?ID=").Append(oResolution.ResolutionID & """>").Append(Util.WebEncodeHtml(LimitString(oResolution.Title, 500))).Append("</a></p>")
        'Attachments
        If ds.Attachment.Select("ResolutionID=" & oResolution.ResolutionID).Count > 0 Then
            HTMLBody.Append("<h3>ATTACHMENTS</h3>")
            HTMLBody.Append("<ul>")
            For Each oAttachment As DB_1_0.AttachmentRow In ds.Attachment.Select("resolutionid=" & oResolution.ResolutionID)
                HTMLBody.Append("<li><a href=""").Append(Util.URLPrependHTTP(Main.Master.GetWebURL(oAttachment, True))).Append(""">").Append(Util.WebEncodeHtml(Util.Ne(oAttachment.Title, "(Unnamed Attachment)"))).Append("</a></li>")
            Next
            HTMLBody.Append("</ul>")
        End If
        'Information
        HTMLBody.Append("<h3>INFORMATION</h3><table>")
        Dim oDepartment As DB_1_0.DepartmentRow = ds.Department.FindByDepartmentID(oResolution.DepartmentID)
        If oDepartment IsNot Nothing Then
            HTMLBody.Append("<tr><td>Department:</td><td>").Append(Util.WebEncodeHtml(oDepartment.DepartmentName)).Append("</td></tr>")
        End If
        Dim oCategory As DB_1_0.ResolutionCategoryRow = ds.ResolutionCategory.FindByResolutionCategoryID(oResolution.ResolutionCategoryID)
        If oCategory IsNot Nothing Then
            HTMLBody.Append("<tr><td>Category:</td><td>").Append(Util.WebEncodeHtml(oCategory.ResolutionCategoryName)).Append("</td></tr>")
        End If

        Dim oFunctionalCategory As DB_1_0.FunctionalCategoryRow = Nothing
        Dim oResolutionFunction As DB_1_0.ResolutionFunctionRow = CType(Util.FindRow(ds.ResolutionFunction, "ResolutionID=" & oResolution.ResolutionID), DB_1_0.ResolutionFunctionRow)
        If oResolutionFunction IsNot Nothing Then
            oFunctionalCategory = ds.FunctionalCategory.FindByFunctionalCategoryID(oResolutionFunction.FunctionID)
        End If
        If oFunctionalCategory IsNot Nothing Then
            HTMLBody.Append("<tr><td>").Append(Main.Master.Terminology.Function).Append(":</td><td>").Append(Util.WebEncodeHtml(oFunctionalCategory.FunctionalCategoryName)).Append("</td></tr>")
        End If

        Dim oMeeting As DB_1_0.MeetingRow = ds.Meeting.FindByMeetingID(oResolution.MeetingID)
        ' A non-empty sFormattedTime from the caller takes precedence over the meeting's own date.
        ' The meeting's date is shown as month/day/year with 12-hour time, and the cell stays
        ' empty when there is no meeting.
        HTMLBody.Append("<tr><td>Meeting:</td><td>").Append(If(Not Util.Empty(sFormattedTime), sFormattedTime, If(oMeeting IsNot Nothing, oMeeting.MeetingDate.ToString("MM/dd/yyyy hh:mm tt"), String.Empty)))

        If oMeeting IsNot Nothing Then
            Dim oMeetingDepartment As DB_1_0.DepartmentRow = ds.Department.FindByDepartmentID(oMeeting.DepartmentID)
            Dim oMeetingType As DB_1_0.MeetingTypeRow = ds.MeetingType.FindByMeetingTypeID(oMeeting.MeetingTypeID)
            If (Not oMeetingDepartment Is Nothing) Then
                HTMLBody.Append(" - ").Append(Util.WebEncodeHtml(oMeetingDepartment.DepartmentName))
            End If
            If (Not oMeetingType Is Nothing) Then
                HTMLBody.Append(" - ").Append(Util.WebEncodeHtml(oMeetingType.MeetingTypeName))
            End If
        End If

        HTMLBody.Append("</td></tr>")
        HTMLBody.Append("</table></body></html>")

        ' When only CC recipients remain, they move to To so the message still has a primary
        ' recipient.
        If Util.Empty(To_) And Not Util.Empty(CC) Then
            To_ = CC
            CC = ""
        End If

        oEmail.Recipients = To_
        oEmail.RecipientsCC = CC
        oEmail.Subject = Subject
        oEmail.HTMLBody = HTMLBody.ToString()
        oEmail.TextBody = TextBody.ToString()

        Return oEmail
    End Function

    ''' <summary>
    ''' Returns short or empty strings unchanged. Otherwise it keeps the first iTextLimit characters
    ''' and appends "...", so a 600-character title at limit 500 becomes 503 characters.
    ''' </summary>
    Public Function LimitString(ByVal sToLimit As String, ByVal iTextLimit As Long) As String
        If Util.Empty(sToLimit) Then Return sToLimit
        If sToLimit.Length <= iTextLimit Then
            Return sToLimit
        End If
        Return sToLimit.Substring(0, CInt(iTextLimit)) & "..."
    End Function
End Module
End Namespace
