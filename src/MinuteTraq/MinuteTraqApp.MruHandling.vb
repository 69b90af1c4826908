' Builds short title-and-detail summaries of minutes items, agenda items, templates, attachments,
' tasks and documents, records them in the current user's most-recently-used list, and drives a
' Word instance to open, print and close documents. Each typed AddMRU overload fills Title and
' Extra through the matching Summarize method, appends a verification timestamp, and passes a
' one-letter type code and the row's ID to Main.App.AddMRU. The four-argument AddMRU here updates
' or inserts a UserMRURow in Data.WorkCache.UserMRU, trims the list and refreshes the main form.
' The Word members share the cached moWordApp and the saved as-you-type setting: hidden opens turn
' the checks off, and WordOnDocumentClosed writes them back.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraqMisc
Imports ElteVia
Imports ElteVia.PresentationModels.OtherDocumentsModels
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class MinuteTraqApp
  Implements IDisposable

  Public Department As frmDepartment
  Public History As frmHistory
  ''' <summary>
  ''' Value that WordOnDocumentClosed writes back to both the spelling and the grammar as-you-type
  ''' options after a document closes or prints.
  ''' </summary>
  Private mfWordAppDefaultCheckSpellingAsYouType As Boolean

  ' MRU handling
  '
  Public Sub SummarizeConsentAgenda(oConsentAgenda As MinutesItemRow, ByRef Title As String, ByRef Extra As String)

    ' Each Summarize method writes Title and Extra only when the row is not Nothing, so a Nothing
    ' row leaves the caller's values untouched.
    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oConsentAgenda IsNot Nothing Then
      ' A detached row comes from NewRow and has not been added to its table yet, so it has no
      ' saved children or vote to describe.
      If oConsentAgenda.RowState = DataRowState.Detached Then
        Title = "New Consent Agenda"
        Extra = String.Empty
        Return
      End If

      If oConsentAgenda.IsTitleNull Then
        sTitle = "Consent Agenda"
      Else
        sTitle = oConsentAgenda.Title
      End If

      ' Each part of Extra starts with vbCrLf, and CleanExtraInfo removes the leading break. For
      ' example, 3 child rows plus a vote give "3 Items in Consent Agenda." and "Vote: ..." on two
      ' lines.
      sExtra &= vbCrLf & oConsentAgenda.GetMinutesItemRows.Length & " Items in Consent Agenda."

      If Not oConsentAgenda.IsVoteResultIDNull Then
        ' The vote sentence is added only when a VoteResultID is set, using the agency's
        ' unanimous-vote setting for the wording.
        sExtra &= vbCrLf & "Vote: " & Data.Cache.Util.GetVoteResultSentence(oConsentAgenda, Master.AgencySettings.MinutesUnanimousVote, True, True, True)
      End If

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If

  End Sub
  ''' <summary>
  ''' Agenda-side counterpart of the minutes overload above: it counts child agenda items and has no
  ''' vote line.
  ''' </summary>
  Public Sub SummarizeConsentAgenda(oConsentAgenda As AgendaItemRow, ByRef Title As String, ByRef Extra As String)
    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oConsentAgenda IsNot Nothing Then
      If oConsentAgenda.RowState = DataRowState.Detached Then
        Title = "New Consent Agenda"
        Extra = String.Empty
        Return
      End If

      If oConsentAgenda.IsTitleNull Then
        sTitle = "Consent Agenda"
      Else
        sTitle = oConsentAgenda.Title
      End If

      sExtra &= vbCrLf & oConsentAgenda.GetAgendaItemRows.Length & " Items in Consent Agenda."


      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If

  End Sub
  ''' <summary>
  ''' Statements carry no detail lines, so Extra always comes back empty here; only the title
  ''' varies.
  ''' </summary>
  Public Sub SummarizeStatement(oStatement As MinutesItemRow, ByRef Title As String, ByRef Extra As String)

    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oStatement IsNot Nothing Then
      If oStatement.RowState = DataRowState.Detached Then
        Title = "New Statement"
        Extra = String.Empty
        Return
      End If

      If oStatement.IsTitleNull Then
        sTitle = "Statement"
      Else
        sTitle = oStatement.Title
      End If

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If

  End Sub
  ''' <summary>
  ''' Agenda-side counterpart of the minutes statement summary, with the same empty Extra.
  ''' </summary>
  Public Sub SummarizeStatement(oStatement As AgendaItemRow, ByRef Title As String, ByRef Extra As String)

    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oStatement IsNot Nothing Then
      If oStatement.RowState = DataRowState.Detached Then
        Title = "New Statement"
        Extra = String.Empty
        Return
      End If

      If oStatement.IsTitleNull Then
        sTitle = "Statement"
      Else
        sTitle = oStatement.Title
      End If

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If

  End Sub

  ''' <summary>
  ''' Unlike the other summaries, this one does not test RowState, and it builds Extra with a
  ''' StringBuilder, so each part ends with a newline rather than starting with one.
  ''' </summary>
  Public Sub SummarizeTemplate(oTemplate As TemplateRow, ByRef Title As String, ByRef Extra As String)

    Dim sTitle As String = String.Empty
    Dim sExtra As New StringBuilder
    If oTemplate IsNot Nothing Then
      sTitle = oTemplate.TemplateName

      sExtra.AppendLine("ID: " & oTemplate.TemplateID)
      ' A null DepartmentID or LegiFileTypeID means the template applies to every department or
      ' file type, which is shown as "All".
      sExtra.AppendLine("Department: " & If(oTemplate.IsDepartmentIDNull, "All", oTemplate.DepartmentRow.DepartmentName))
      sExtra.AppendLine("Legislative File Type: " & If(oTemplate.IsLegiFileTypeIDNull, "All", oTemplate.LegiFileTypeRow.LegiFileTypeName))

      If oTemplate.GetUsableTemplateTypeRows(False).Count > 0 Then
        ' Each usable template type is listed by its name without prefix, joined with commas, and
        ' only when there is at least one.
        sExtra.AppendLine("Usages: " & Util.StringJoin(oTemplate.GetUsableTemplateTypeRows(False).Select(Function(x) x.TemplateTypeNameNoPrefix), ", "))
      End If

      If oTemplate.GetUsableReportNames().Count > 0 Then
        ' The report-name list is labelled "Language Groups" for language-guide templates and
        ' "Additional Usages" otherwise.
        sExtra.AppendLine(String.Format("{0}: {1}", If(oTemplate.IsLanguageGuidetemplate(True), "Language Groups", "Additional Usages"), Util.StringJoin(oTemplate.GetUsableReportNames(), ", ")))
      End If

      ' This blank line is collapsed by CleanExtraInfo when the newline is vbCrLf, as it is on
      ' Windows, so it adds no visible gap.
      sExtra.AppendLine()
      sExtra.AppendLine("Created: " & oTemplate.Created.ToString("ddd M/d/yyyy h:mm tt"))

      If oTemplate.GetHistoryRows Is Nothing OrElse oTemplate.GetHistoryRows().Count > 0 Then
        ' The history rows are sorted by Created descending, so element 0 is the most recent
        ' change; its user is shown as the updater.
        Dim oHst As HistoryRow = oTemplate.DS().History.Select("TemplateID=" & oTemplate.TemplateID, "Created DESC")(0)
        sExtra.AppendLine("Updated: " & oHst.Created.ToString("ddd M/d/yyyy h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(oHst.CreatedUserID, "Unknown"))
      Else
        ' This branch shows the template's own Updated stamp with no user name.
        sExtra.AppendLine("Updated: " & oTemplate.Updated.ToString("ddd M/d/yyyy h:mm tt"))
      End If

      Title = sTitle
      Extra = CleanExtraInfo(sExtra.ToString)
    End If

  End Sub

  ''' <summary>
  ''' For a detached row the title is "Roll Call", the same text used for a null title, rather than
  ''' a "New ..." label.
  ''' </summary>
  Public Sub SummarizeRollCall(oRollCall As MinutesItemRow, ByRef Title As String, ByRef Extra As String)

    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oRollCall IsNot Nothing Then
      If oRollCall.RowState = DataRowState.Detached Then
        Title = "Roll Call"
        Extra = String.Empty
        Return
      End If

      If oRollCall.IsTitleNull Then
        sTitle = "Roll Call"
      Else
        sTitle = oRollCall.Title
      End If

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If

  End Sub
  ''' <summary>
  ''' Agenda-side counterpart of the minutes roll-call summary; Extra is always empty.
  ''' </summary>
  Public Sub SummarizeRollCall(oRollCall As AgendaItemRow, ByRef Title As String, ByRef Extra As String)

    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oRollCall IsNot Nothing Then
      If oRollCall.RowState = DataRowState.Detached Then
        Title = "Roll Call"
        Extra = String.Empty
        Return
      End If

      If oRollCall.IsTitleNull Then
        sTitle = "Roll Call"
      Else
        sTitle = oRollCall.Title
      End If

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If

  End Sub

  ''' <summary>
  ''' Attachments, tasks and database documents test for Added instead of Detached, so a row that is
  ''' in the table but not yet saved is shown as new.
  ''' </summary>
  Public Sub SummarizeAttachment(oAttachment As AttachmentRow, ByRef Title As String, ByRef Extra As String)
    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oAttachment IsNot Nothing Then
      If oAttachment.RowState = DataRowState.Added Then
        Title = "New Attachment"
        Extra = String.Empty
        Return
      End If

      sTitle = oAttachment.Title

      sExtra &= vbCrLf & "Attachment ID: " & oAttachment.AttachmentID
      ' The numeric AttachmentTypeID is cast to the AttachmentTypeX enum for the name lookup, with
      ' "Attachment" as the fallback.
      sExtra &= vbCrLf & "Type: " & Data.Cache.Util.GetAttachmentTypeName(CType(oAttachment.AttachmentTypeID, AttachmentTypeX), "Attachment")

      ' The Document line passes the resolution's short title and the raw ResolutionID to Util.Ez.
      sExtra &= vbCrLf & "Document: " & Util.Ez(Data.Cache.Util.GetResolutionNumShortTitle(oAttachment.ResolutionID, True), oAttachment.ResolutionID)
      If Not oAttachment.IsLockedNull Then
        ' The lock line appears only while a lock time is recorded, and it names the locking user,
        ' or "Unknown".
        sExtra &= vbCrLf & "Locked: " & oAttachment.Locked.ToString("ddd M/d/yyyy h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(oAttachment.LockedUserID, "Unknown")
      End If

      sExtra &= vbCrLf & "Created: " & oAttachment.Created.ToString("ddd M/d/yyyy h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(oAttachment.CreatedUserID, "Unknown")
      sExtra &= vbCrLf & "Updated: " & oAttachment.Updated.ToString("ddd M/d/yyyy h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(oAttachment.UpdatedUserID, "Unknown")
      ' File type and size are looked up by AttachmentID through the cache helpers rather than
      ' read from the row.
      sExtra &= vbCrLf & "File Type: " & Data.Cache.Util.GetFileType(oAttachment.AttachmentID)
      sExtra &= vbCrLf & "File Size: " & Data.Cache.Util.GetFileSizeString(oAttachment.AttachmentID)

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If
  End Sub

  ''' <summary>
  ''' Task titles come from Subject. Each optional date and the linked resolution get a line only
  ''' when that column is not null.
  ''' </summary>
  Public Sub SummarizeTask(oTask As TaskRow, ByRef Title As String, ByRef Extra As String)
    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oTask IsNot Nothing Then
      If oTask.RowState = DataRowState.Added Then
        Title = "New Task"
        Extra = String.Empty
        Return
      End If

      sTitle = oTask.Subject
      sExtra &= vbCrLf & "Status: " & Data.Cache.Util.GetTaskStatusName(oTask.TaskStatusID, "Unknown")
      sExtra &= vbCrLf & "Priority: " & Data.Cache.Util.GetTaskPriorityName(oTask.TaskPriorityID, "Unknown")
      If Not oTask.IsDueDateNull Then
        sExtra &= vbCrLf & "Due Date: " & oTask.DueDate.ToString("ddd M/d/yyyy h:mm tt")
      End If
      If Not oTask.IsStartDateNull Then
        sExtra &= vbCrLf & "Start Date: " & oTask.StartDate.ToString("ddd M/d/yyyy h:mm tt")
      End If
      If Not oTask.IsCompletionDateNull Then
        sExtra &= vbCrLf & "Completion Date: " & oTask.CompletionDate.ToString("ddd M/d/yyyy h:mm tt")
      End If

      If Not oTask.IsResolutionIDNull Then
        sExtra &= vbCrLf & "Resolution: " & Data.Cache.Util.GetResolutionNumShortTitle(oTask.ResolutionID, False)
      End If

      sExtra &= vbCrLf & "Created: " & oTask.Created.ToString("ddd M/d/yyyy h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(oTask.CreatedUserID, "Unknown")
      sExtra &= vbCrLf & "Updated: " & oTask.Updated.ToString("ddd M/d/yyyy h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(oTask.UpdatedUserID, "Unknown")

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If
  End Sub

  ''' <summary>
  ''' Summarizes a presentation-model document. User names come from the view's CreatedUser and
  ''' UpdatedUser objects instead of the user lookup used for rows.
  ''' </summary>
  Public Sub SummarizeDocument(oDocument As OtherDocumentView, ByRef Title As String, ByRef Extra As String)
    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oDocument IsNot Nothing Then
      ' An empty view is treated the same way as an unsaved row and shown as "New Document".
      If oDocument.IsNullOrEmpty Then
        Title = "New Document"
        Extra = String.Empty
        Return
      End If

      sTitle = oDocument.Title
      sExtra &= vbCrLf & "Doc ID: " & oDocument.ID
      sExtra &= vbCrLf & "Type: " & oDocument.DocType.Name
      sExtra &= vbCrLf & "Created: " & oDocument.Created.ToString("ddd M/d/yyyy h:mm tt") & " by " & oDocument.CreatedUser.Name
      sExtra &= vbCrLf & "Updated: " & oDocument.Updated.ToString("ddd M/d/yyyy h:mm tt") & " by " & oDocument.UpdatedUser.Name

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If

  End Sub

  ''' <summary>
  ''' Row-based counterpart of the view summary above, with the type name read through
  ''' DocumentTypeRow.
  ''' </summary>
  Public Sub SummarizeDocument(oDocument As DocumentRow, ByRef Title As String, ByRef Extra As String)
    Dim sTitle As String = String.Empty
    Dim sExtra As String = String.Empty

    If oDocument IsNot Nothing Then
      If oDocument.RowState = DataRowState.Added Then
        Title = "New Document"
        Extra = String.Empty
        Return
      End If

      sTitle = oDocument.Title
      sExtra &= vbCrLf & "Doc ID: " & oDocument.DocumentID
      sExtra &= vbCrLf & "Type: " & oDocument.DocumentTypeRow.DocumentTypeName
      sExtra &= vbCrLf & "Created: " & oDocument.Created.ToString("ddd M/d/yyyy h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(oDocument.CreatedUserID, "Unknown")
      sExtra &= vbCrLf & "Updated: " & oDocument.Updated.ToString("ddd M/d/yyyy h:mm tt") & " by " & Data.Cache.Util.GetUserFullName(oDocument.UpdatedUserID, "Unknown")

      Title = sTitle
      Extra = CleanExtraInfo(sExtra)
    End If
  End Sub

  ''' <summary>
  ''' Tidies the detail text: it drops one leading CRLF, then replaces each CRLF pair with a single
  ''' CRLF in one left-to-right pass. For example, "\r\nA\r\n\r\nB" becomes "A\r\nB". Three CRLFs in
  ''' a row become two, because Replace does not rescan its own output. An empty string passes
  ''' through unchanged.
  ''' </summary>
  Private Function CleanExtraInfo(ByVal sExtra As String) As String
    If sExtra.StartsWith(vbCrLf) Then sExtra = sExtra.Substring(2)
    sExtra = sExtra.Replace(vbCrLf & vbCrLf, vbCrLf)
    Return sExtra
  End Function

  ''' <summary>
  ''' The typed AddMRU overloads share one pattern: summarize the row, append the current time, and
  ''' register it under a one-letter code (R, A, M, D, T, L, K). Both document overloads use "D", so
  ''' a database document and a document view with the same ID share one entry.
  ''' </summary>
  Public Sub AddMRU(oResolution As ResolutionRow)
    Dim Title As String = Nothing
    Dim Extra As String = Nothing
    If oResolution IsNot Nothing Then
      SummarizeResolution(oResolution, Title, Extra)
      ' Title and Extra start as Nothing, and concatenating Nothing with &= gives an empty string,
      ' so this line still works if the summary left Extra unset.
      Extra &= vbCrLf & "This information was last verified " & Now.ToString("ddd M/d/yyyy h:mm tt")
      Main.App.AddMRU("R", oResolution.ResolutionID, Title, Extra)
    End If
  End Sub
  Public Sub AddMRU(oAgenda As AgendaRow)
    Dim Title As String = Nothing
    Dim Extra As String = Nothing
    If oAgenda IsNot Nothing Then
      SummarizeAgenda(oAgenda, Title, Extra)
      Extra &= vbCrLf & "This information was last verified " & Now.ToString("ddd M/d/yyyy h:mm tt")
      Main.App.AddMRU("A", oAgenda.AgendaID, Title, Extra)
    End If
  End Sub
  Public Sub AddMRU(oMinutes As MinutesRow)
    Dim Title As String = Nothing
    Dim Extra As String = Nothing
    If oMinutes IsNot Nothing Then
      SummarizeMinutes(oMinutes, Title, Extra)
      Extra &= vbCrLf & "This information was last verified " & Now.ToString("ddd M/d/yyyy h:mm tt")
      Main.App.AddMRU("M", oMinutes.MinutesID, Title, Extra)
    End If
  End Sub
  Public Sub AddMRU(oDocument As DocumentRow)
    Dim Title As String = Nothing
    Dim Extra As String = Nothing
    If oDocument IsNot Nothing Then
      SummarizeDocument(oDocument, Title, Extra)
      Extra &= vbCrLf & "This information was last verified " & Now.ToString("ddd M/d/yyyy h:mm tt")
      Main.App.AddMRU("D", oDocument.DocumentID, Title, Extra)
    End If
  End Sub

  Public Sub AddMRU(oDocument As OtherDocumentView)
    Dim Title As String = Nothing
    Dim Extra As String = Nothing
    If oDocument IsNot Nothing Then
      SummarizeDocument(oDocument, Title, Extra)
      Extra &= vbCrLf & "This information was last verified " & Now.ToString("ddd M/d/yyyy h:mm tt")
      Main.App.AddMRU("D", oDocument.ID, Title, Extra)
    End If
  End Sub

  Public Sub AddMRU(oAttachment As AttachmentRow)
    Dim Title As String = Nothing
    Dim Extra As String = Nothing

    If oAttachment IsNot Nothing Then
      SummarizeAttachment(oAttachment, Title, Extra)
      Extra &= vbCrLf & "This information was last verified " & Now.ToString("ddd M/d/yyyy h:mm tt")
      Main.App.AddMRU("T", oAttachment.AttachmentID, Title, Extra)
    End If
  End Sub

  Public Sub AddMRU(oLegalNotice As LegalNoticeRow)
    Dim Title As String = Nothing
    Dim Extra As String = Nothing
    If oLegalNotice IsNot Nothing Then
      SummarizeLegalNotice(oLegalNotice, Title, Extra)
      Extra &= vbCrLf & "This information was last verified " & Now.ToString("ddd M/d/yyyy h:mm tt")
      Main.App.AddMRU("L", oLegalNotice.LegalNoticeID, Title, Extra)
    End If
  End Sub

  Public Sub AddMRU(oTask As TaskRow)
    Dim Title As String = Nothing
    Dim Extra As String = Nothing
    If oTask IsNot Nothing Then
      SummarizeTask(oTask, Title, Extra)
      Extra &= vbCrLf & "This information was last verified " & Now.ToString("ddd M/d/yyyy h:mm tt")
      Main.App.AddMRU("K", oTask.TaskID, Title, Extra)
    End If
  End Sub

  ' You may call this method directly if you wish to add an MRU not listed above
  '
  Public Sub AddMRU(ByVal Type As String, ByVal ID As Long, ByVal Title As String, Optional ByVal Extra As String = Nothing)
    ' An existing entry is matched by type code and ID among current rows, so adding the same item
    ' again refreshes that entry's date and text instead of adding a duplicate.
    Dim oMRU As UserMRURow = FindRow(Data.WorkCache.UserMRU, "MRUType='" & Type & "' And ID=" & ID, Nothing, DataViewRowState.CurrentRows)
    If oMRU Is Nothing Then
      oMRU = CType(Data.WorkCache.UserMRU.NewRow(), UserMRURow)
      ' The user ID is set only on new rows, so an existing entry keeps its owner.
      oMRU.UserID = Master.CurrentUser.UserID
    End If
    oMRU.MRUDate = Now
    oMRU.MRUType = Type
    oMRU.ID = ID
    oMRU.Title = Title
    ' A Nothing Extra is stored as a database null rather than an empty string.
    If Extra Is Nothing Then
      oMRU.SetExtraNull()
    Else
      oMRU.Extra = Extra
    End If

    ' Only a row just created by NewRow is still detached, so this check adds new rows once and
    ' leaves matched rows where they are.
    If oMRU.RowState = DataRowState.Detached Then
      Data.WorkCache.UserMRU.AddUserMRURow(oMRU)
    End If

    Dim listMRU() As UserMRURow = Data.WorkCache.UserMRU.Select(String.Empty, "MRUDate DESC")
    ' Rows are sorted newest first, and every row from position MRUMaxCount onward is deleted. For
    ' example, with a maximum of 10 and 12 rows, indices 10 and 11 are deleted; with 10 or fewer
    ' rows, the loop does not run.
    For i As Integer = Main.App.MRUMaxCount To listMRU.Length - 1
      listMRU(i).Delete()
    Next
    MainForm.RefreshMRU()
  End Sub

  ''' <summary>
  ''' Removes every entry with this type code and ID, then refreshes the main form's list.
  ''' </summary>
  Public Sub RemoveMRU(ByVal Type As String, ByVal ID As Long)
    For Each oMRU As UserMRURow In Data.WorkCache.UserMRU.Select("MRUType='" & Type & "' AND ID=" & ID)
      oMRU.Delete()
      ' Deleting a row that was added but never saved detaches it at once. A saved row is only
      ' marked Deleted, so AcceptChanges is called to take it out of the table.
      If oMRU.RowState <> DataRowState.Detached Then
        oMRU.AcceptChanges()
      End If
    Next
    MainForm.RefreshMRU()
  End Sub

  ' These are methods for automating Word
  '
#Region " Word Automation Support "

  ' This class variable will hold our instance of Word and our Major.Minor version
  '
  Private moWordVersion As Version
  ''' <summary>
  ''' The Word application object used directly by QuitWord, the visibility step in
  ''' WordOpenDocument, and WordDocBeforeClose; the other members go through the WordApp property.
  ''' </summary>
  Private moWordApp As Microsoft.Office.Interop.Word.ApplicationClass

  ' This property will be used to tell if Word is installed on the system
  '
  Public ReadOnly Property WordVersion() As Version
    Get
      If moWordVersion Is Nothing Then
        Try
          ' The version is read once and cached. If Word cannot be reached, 0.0.0 is cached
          ' instead, so the failure is not retried on later reads.
          moWordVersion = New Version(WordApp.Version)
        Catch ex As Exception
          moWordVersion = New Version(0, 0, 0)
        End Try
      End If
      Return moWordVersion
    End Get
  End Property
  ''' <summary>
  ''' Held as Object so that Nothing can mean "not checked yet", separately from a cached False.
  ''' </summary>
  Private moIsWordAvailable As Object
  Public ReadOnly Property IsWordAvailable() As Boolean
    Get
      If moIsWordAvailable Is Nothing Then
        moIsWordAvailable = MTCUtil.StandardUtil.IsMSAppInstalled(MTCUtil.StandardUtil.MSApplication.Word) OrElse MTCUtil.StandardUtil.IsMsWordPrePreinstalled()
      End If
      Return moIsWordAvailable
    End Get
  End Property
  ' Sometimes we need a way to quit word
  '
  Public Sub QuitWord()

    ' Errors are ignored so that a Word instance that has already exited does not stop the
    ' shutdown.
    On Error Resume Next

    If moWordApp Is Nothing Then Return

    ' Marking Normal as saved lets Quit go ahead without Word asking whether to save its global
    ' template.
    moWordApp.NormalTemplate.Saved = True
    moWordApp.Quit()

  End Sub

  ' Sometimes we'll want to maximize word
  '
  Public Sub WordMaximize()
    WordApp.WindowState = Microsoft.Office.Interop.Word.WdWindowState.wdWindowStateMaximize
    'Turn on Spellchecking and Grammarchecking
    WordApp.Options.CheckSpellingAsYouType = True
    WordApp.Options.CheckGrammarAsYouType = True
    ' This uses ActiveWindow, so a document must already be open when this method is called.
    WordApp.ActiveWindow.View.Type = Microsoft.Office.Interop.Word.WdViewType.wdPrintView
  End Sub

  ' Sometimes we'll want to minimize word
  '
  Public Sub WordMinimize()
    WordApp.WindowState = Microsoft.Office.Interop.Word.WdWindowState.wdWindowStateMinimize
    If MainForm IsNot Nothing Then
      ' After Word is minimized, the main form's handle is passed to API.RestoreWindow so this
      ' application's window comes back.
      API.RestoreWindow(MainForm.Handle.ToInt32)
    End If
  End Sub

  ' This method is used to open and bring a document to the top in Word
  '
  Public Function WordOpenDocument(ByVal sPath As String, ByVal sTitle As String, ByVal fHidden As Boolean, ByVal fReadOnly As Boolean) As Word.Document

    ' Make sure the file exists, raise an exception if not
    '
    If sPath Is Nothing Then Return Nothing
    ' A Nothing path returns Nothing quietly, while a missing file raises an error.
    If Not File.Exists(sPath) Then
      Throw New Exception("Path not found in WordOpenDocument.")
    End If

    ' Look for the document already open in the word instance
    '
    Dim oDoc As Word.Document = WordFindDocument(sPath)

    ' If the document does not exist in the Word instance
    ' then we need to open it
    '
    If oDoc Is Nothing Then

      ' We can't open the document
      ' if the file is already open by another process
      '
      If Util.IsFileOpen(sPath) Then
        ' This check runs only when Word does not already have the document, so a file open in
        ' this Word instance is reused and not reported as locked.
        Throw New Exception("The file " & sPath & " is already open by another process other than Word. You must close that program before opening the file.")
      End If

      ' The file is kept out of Word's recent-files list. ReadOnly and the caption below apply
      ' only to documents opened here, not to ones found already open.
      oDoc = WordApp.Documents.Open(FileName:=sPath, _
                                    ReadOnly:=fReadOnly, _
                                    AddToRecentFiles:=False, _
                                    Visible:=True)
      If sTitle IsNot Nothing Then
        oDoc.ActiveWindow.Caption = sTitle
      End If

    End If

    ' Try to make Word visible if it's not already
    '
    If Not moWordApp.Visible Then
      ' A hidden Word is minimized before it is shown, so it becomes visible without first
      ' appearing at full size.
      moWordApp.WindowState = Microsoft.Office.Interop.Word.WdWindowState.wdWindowStateMinimize
      moWordApp.Visible = True
    End If

    ' Hidden opens minimize Word and turn off both as-you-type checks. Visible opens go through
    ' WordMaximize, which turns them on, and then activate the document.
    If fHidden Then
      WordMinimize()
      ' set spell checking off
      oDoc.Application.Options.CheckSpellingAsYouType = False
      oDoc.Application.Options.CheckGrammarAsYouType = False

    Else
      WordMaximize()
      oDoc.Activate()
    End If

    Return oDoc

  End Function


  ' Close the document without saving changes
  '
  Public Sub WordCloseDocument(ByVal oDoc As Word.Document)

    ' Changes are discarded and the file keeps its original format. The follow-up call then
    ' restores the as-you-type settings.
    oDoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges, Word.WdOriginalFormat.wdOriginalDocumentFormat)
    WordOnDocumentClosed()

  End Sub

  ' Some clean up needs to be done when the document is closed
  '
  Public Sub WordOnDocumentClosed()
    On Error Resume Next

    ' restore default behavior of Word
    WordApp.Options.CheckGrammarAsYouType = mfWordAppDefaultCheckSpellingAsYouType
    WordApp.Options.CheckSpellingAsYouType = mfWordAppDefaultCheckSpellingAsYouType

  End Sub

  ' Internal method to find a document
  '
  Public Function WordFindDocument(ByVal sPath As String) As Microsoft.Office.Interop.Word.Document

    For Each oDoc As Word.Document In WordApp.Documents
      ' The folder and file name are joined and compared with the given path. Under Option Compare
      ' Text the match ignores case, but both must use the same full-path form.
      If IO.Path.Combine(oDoc.Path, oDoc.Name) = sPath Then
        Return oDoc
      End If
    Next

    Return Nothing

  End Function


  Public Sub WordPrintDocument(ByVal sPath As String)
    ' This is recorded before opening, because WordOpenDocument returns an already-open document
    ' as well, and only a document opened here should be closed afterwards.
    Dim fWasOpen As Boolean = WordFindDocument(sPath) IsNot Nothing
    Dim oDoc As Word.Document = WordOpenDocument(sPath, Nothing, True, True)
    ' Fields are refreshed so the printout shows current field values. A document opened here is
    ' then closed without saving, so these updates are not kept; one already open is left open.
    oDoc.Fields.Update()
    oDoc.PrintOut()
    ' Both branches restore the as-you-type settings, because opening hidden turned them off even
    ' for a document that was already open.
    If fWasOpen Then
      WordOnDocumentClosed()
    Else
      WordCloseDocument(oDoc)
    End If
  End Sub
  ''' <summary>
  ''' Its parameters match Word's DocumentBeforeClose event; it marks Normal as saved so closing a
  ''' document does not prompt about the global template.
  ''' </summary>
  Private Sub WordDocBeforeClose(ByVal Doc As Word.Document, ByRef Cancel As Boolean)
    If moWordApp IsNot Nothing Then
      moWordApp.NormalTemplate.Saved = True
    End If
  End Sub

#End Region


End Class
