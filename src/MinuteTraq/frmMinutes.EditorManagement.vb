' Builds and maintains the minutes outline for one meeting and drives the minutes lifecycle around
' it. The outline is the MinutesItem rows in dsMain under the record moRecord. It is filled by
' mirroring the agenda tree, extended from templates, duplicated item by item and kept in step
' with the attachment cache. The lifecycle steps are finalizing, un-finalizing and publishing the
' minutes, and opening the generated document versions. Form state shared across these routines
' includes mfFirstAutoFill, which controls whether existing structural items are matched, and
' mfSuppressRefreshTree, which holds back tree redraws during bulk changes. It also includes
' miSavingDocVersion, which tells the Word save callback which page-number column to fill.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Linq
Imports c1 = GarnoDor.CoreBaseLib
Imports M2 = M2Common
Imports M2DB = M2Common.DB_1_0
Imports System.Web
Imports IQM2
Imports System.ComponentModel
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.Constants
Imports Word = Microsoft.Office.Interop.Word
Imports IncludeAgency = M2Common.AttachmentIncludeOption

Partial Public Class frmMinutes
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline, ITimestamperForm
    Implements IMeetingCancelInterop

#Region " Minutes Editor Management "

    ''' <summary>
    ''' Recursively mirrors one agenda item and its whole subtree into the minutes outline under
    ''' oParent. For record-backed types it reuses the minutes item already tied to the same record
    ''' (GetMinutesItem) and otherwise adds a new one. Structural types are matched with FindMatch
    ''' or created fresh. Children are then loaded depth-first with the new item as their parent, so
    ''' the agenda hierarchy is reproduced.
    ''' </summary>
    Private Sub LoadAgendaItem(oItem As M2DB.AgendaItemRow, oParent As M2DB.MinutesItemRow, fCopyComments As Boolean)
        Dim oNewItem As M2DB.MinutesItemRow = Nothing
        Dim sTitle As String = String.Empty
        ' A null agenda title becomes an empty string. It is the title for new sections, consent
        ' agendas, motions, statements and roll calls, and is applied to resolutions only when
        ' non-empty.
        If Not oItem.IsTitleNull Then
            sTitle = oItem.Title
        End If
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case Enums.MinutesItemType.Attachment
                Dim oAI As M2DB.AttachmentRow = dsMain.Attachment.FindByAttachmentID(oItem.AttachmentID)
                If oAI Is Nothing Then MsgBox("The Attachment record (ID: " & oItem.AttachmentID & ") could not be found in the available data.", MsgBoxStyle.Exclamation, "Attachment Not Found")
                oNewItem = GetMinutesItem(oAI)
                If oNewItem Is Nothing Then
                    oNewItem = AddAttachment(oAI, oParent, oItem.ItemNum)
                End If
                ' Only the Attachment case overwrites ItemNum on an item that was reused; for the
                ' other record-backed types an existing item keeps its own number.
                oNewItem.ItemNum = oItem.ItemNum
            Case Enums.MinutesItemType.Communication
                Dim oCom As M2DB.CommunicationRow = dsMain.Communication.FindByCommunicationID(oItem.CommunicationID)
                If oCom Is Nothing Then MsgBox("The Communication record (ID: " & oItem.CommunicationID & ") could not be found in the available data.", MsgBoxStyle.Exclamation, "Communication Not Found")
                oNewItem = GetMinutesItem(oCom)
                If oNewItem Is Nothing Then
                    oNewItem = AddCommunication(oCom, oParent, oItem.ItemNum)
                End If
            Case Enums.MinutesItemType.Minutes
                Dim oM As M2DB.MinutesRow = dsMain.Minutes.FindByMinutesID(oItem.AcceptMinutesID)
                If oM Is Nothing Then MsgBox("The Minutes record (ID: " & oItem.AcceptMinutesID & ") could not be found in the available data.", MsgBoxStyle.Exclamation, "Minutes Not Found")
                oNewItem = GetMinutesItem(oM)
                If oNewItem Is Nothing Then
                    oNewItem = AddMinutes(oM, oParent, oItem.ItemNum)
                End If
            Case Enums.MinutesItemType.PublicHearing
                Dim oPH As M2DB.PublicHearingRow = dsMain.PublicHearing.FindByPublicHearingID(oItem.PublicHearingID)
                If oPH Is Nothing Then MsgBox("The PublicHearing record (ID: " & oItem.PublicHearingID & ") could not be found in the available data.", MsgBoxStyle.Exclamation, "PublicHearing Not Found")
                oNewItem = GetMinutesItem(oPH)
                If oNewItem Is Nothing Then
                    oNewItem = AddPublicHearing(oPH, oParent, oItem.ItemNum)
                End If
            Case Enums.MinutesItemType.Resolution
                Dim oRes As M2DB.ResolutionRow = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
                If oRes Is Nothing Then MsgBox("The Resolution record (ID: " & oItem.ResolutionID & ") could not be found in the available data.", MsgBoxStyle.Exclamation, "Resolution Not Found")
                oNewItem = GetMinutesItem(oRes)
                If oNewItem Is Nothing Then
                    oNewItem = AddResolution(oRes, oParent, oItem.ItemNum)
                    ' The agenda title replaces the resolution's default title only on a newly
                    ' added item, and only when the agenda supplied one.
                    If Not M2.Util.Empty(sTitle) Then
                        oNewItem.Title = sTitle
                    End If
                End If
            Case Enums.MinutesItemType.Section
                ' During the first auto-fill no matching is attempted, so sections, consent
                ' agendas, motions and statements are always created new; RollCall and
                ' PublicComment below search for a match every time.
                If Not mfFirstAutoFill Then
                    oNewItem = FindMatch(oItem, oParent, True)
                End If
                If oNewItem Is Nothing Then
                    oNewItem = AddSection(sTitle, oParent, oItem)
                End If
            Case Enums.MinutesItemType.ConsentAgenda
                If Not mfFirstAutoFill Then
                    oNewItem = FindMatch(oItem, oParent, True)
                End If
                If oNewItem Is Nothing Then
                    oNewItem = AddConsentAgenda(sTitle, oParent, oItem)
                End If
            Case Enums.MinutesItemType.Motion
                If Not mfFirstAutoFill Then
                    oNewItem = FindMatch(oItem, oParent, True)
                End If
                If oNewItem Is Nothing Then
                    oNewItem = AddMotion(sTitle, oParent, oItem.ItemNum, False)
                End If
            Case Enums.MinutesItemType.Statement
                If Not mfFirstAutoFill Then
                    oNewItem = FindMatch(oItem, oParent, True)
                End If
                If oNewItem Is Nothing Then
                    oNewItem = AddStatement(sTitle, oParent, oItem.ItemNum, False)
                End If
            Case Enums.MinutesItemType.RollCall
                oNewItem = FindMatch(oItem, oParent)
                If oNewItem Is Nothing Then
                    oNewItem = AddRollCall(sTitle, oParent, oItem.ItemNum)
                End If
            Case Enums.MinutesItemType.PublicComment
                Dim oSS As M2DB.SpeakerSignupRow = dsMain.SpeakerSignup.FindBySpeakerSignupID(oItem.SpeakerSignupID)
                If oSS Is Nothing Then MsgBox("The Speaker Signup record (ID: " & oItem.SpeakerSignupID & ") could not be found in the available data.", MsgBoxStyle.Exclamation, "Speaker Signup Not Found")
                oNewItem = FindMatch(oItem, oParent)
                ' When the speaker signup row is missing and no match is found, nothing is added,
                ' and the exit below also skips this item's children.
                If oNewItem Is Nothing AndAlso oSS IsNot Nothing Then
                    oNewItem = AddPublicSpeaker(oSS, oParent, oItem.ItemNum)
                End If
            Case Else
                MsgBox("Minutes Maker can not load the Agenda Item (ID " & oItem.AgendaItemID & ").", MsgBoxStyle.Exclamation, "Unhandled Agenda Item")
        End Select

        ' Without a minutes item there is no parent to hang the children on, so the subtree under
        ' this agenda item is not loaded.
        If oNewItem Is Nothing Then Exit Sub

        ' Formatting is copied only onto rows still in the Added state, so items already saved
        ' keep their own numbering, outline format, tag and text.
        If oNewItem.RowState = DataRowState.Added Then
            oNewItem.GUIExpanded = oItem.GUIExpanded
            If Not oItem.IsDoNotNumberNull Then
                oNewItem.DoNotNumber = oItem.DoNotNumber
            End If
            If Not oItem.IsContinuousNumberingNull Then
                oNewItem.ContinuousNumbering = oItem.ContinuousNumbering
            End If
            If Not oItem.IsOutlineFormatIDNull Then
                oNewItem.OutlineFormatID = oItem.OutlineFormatID
            End If
            If Not oItem.IsTagIDNull Then
                oNewItem.TagID = oItem.TagID
            End If
            If fCopyComments AndAlso Not oItem.IsFileDataNull Then
                oNewItem.FileFormat = oItem.FileFormat
                oNewItem.FileUpdated = Now()
                ' Clone gives the minutes item its own byte array rather than the agenda row's
                ' buffer, and FileUpdated is stamped with the copy time.
                oNewItem.FileData = CType(oItem.FileData.Clone(), Byte())
            End If
        End If

        ' Children are fetched by parent ID and ordered by ItemNum, so they are added in agenda
        ' order; each recursive call repeats this for its own children.
        Dim aiRows() As DataRow = dsMain.AgendaItem.Select("ParentItemID = " & oItem.AgendaItemID, "ItemNum")
        For Each oDR As M2DB.AgendaItemRow In aiRows
            LoadAgendaItem(oDR, oNewItem, fCopyComments)
        Next
    End Sub

    ''' <summary>
    ''' Does nothing when the minutes are not finalized and refuses when the agency locks finalized
    ''' minutes. After confirmation it clears Finalized and sets the meeting status back to Minutes,
    ''' and only then saves, so both changes go out in one SaveRecord.
    ''' </summary>
    Public Sub UnFinalizeMinutes()
        If moRecord.IsFinalizedNull Then
            Exit Sub
        End If
        If M2.Main.Master.AgencySettings.MinutesLockFinalized Then
            MsgBox("You can NOT Un-Finalize the Minutes because the Global settings prevent changes to Finalized Minutes.", MsgBoxStyle.Exclamation, "Minutes are Locked")
            Exit Sub
        End If
        If MsgBox("This will mark the Minutes as Un-Finalized and Re-open the Meeting." & vbCrLf &
                  vbCrLf &
                  "If you continue your Minutes will be Saved and you will receive" & vbCrLf &
                  "another Warning about overwriting your Finalized Minutes." & vbCrLf &
                  vbCrLf &
                  "Are you sure you want to continue?",
                  MsgBoxStyle.Question Or MsgBoxStyle.OKCancel,
                  "Un-Finalize Minutes & Re-Open Meeting?") = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        moRecord.SetFinalizedNull
        moRecord.MeetingRowByMeetingMinutes.MeetingStatusID = M2.Util.Cast(Of Byte)(MeetingStatus.Minutes)
        SaveRecord(False)
    End Sub

    ''' <summary>
    ''' Finalizing requires a generated document and no errors. Warnings alone need an explicit OK,
    ''' and the wording of each prompt depends on whether the agency locks finalized minutes. On
    ''' confirmation the Finalized timestamp is set, the record saved and the main form refreshed.
    ''' </summary>
    Public Sub FinalizeMinutes()
        Dim sMembersAction, sMsg As String

        If moRecord.IsGeneratedNull Then
            MsgBox("You can NOT Finalize the Minutes until you have Generated the Minutes document.", MsgBoxStyle.Exclamation, "Minutes Document Must Be Generated")
            Exit Sub
        End If

        If HasErrors Then
            MsgBox("You can NOT Finalize the Minutes while there are Errors." & vbCrLf & "Please resolve the Errors and then try again.", MsgBoxStyle.Exclamation, "Errors Must Be Resolved")
            Exit Sub
        ElseIf HasErrorsOrWarnings Then
            sMembersAction = M2.Util.IifT(Of String)(M2.Main.Master.AgencySettings.MinutesLockFinalized, "but you will NOT be able to edit the Minutes later.", "and you will still have the ability to edit the Minutes later.")
            sMsg = "There are still unresolved warnings in the Minutes." & vbCrLf &
                   "You can Finalize the Minutes with the Warnings " & sMembersAction & vbCrLf &
                   vbCrLf &
                   "Do you want to Finalize the Minutes and Close the Meeting with Warnings?"
            ' DefaultButton2 makes Cancel the default in the warnings prompt, so pressing Enter
            ' does not finalize with warnings.
            If MsgBox(sMsg,
                      MsgBoxStyle.Question Or MsgBoxStyle.OKCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2,
                      "Finalize Minutes & Close Meeting with Warnings?") <> MsgBoxResult.Ok Then Exit Sub
        Else
            sMembersAction = M2.Util.IifT(Of String)(M2.Main.Master.AgencySettings.MinutesLockFinalized, "and you will NOT be able to edit the Minutes later.", "but you will still have the ability to edit the Minutes later.")
            sMsg = "This will mark the Minutes as Finalized " & sMembersAction & vbCrLf &
                   vbCrLf &
                   "Do you want to Finalize the Minutes and Close the Meeting?"
            If MsgBox(sMsg, MsgBoxStyle.Question Or MsgBoxStyle.OKCancel, "Finalize Minutes & Close Meeting?") <> MsgBoxResult.Ok Then Exit Sub
        End If

        moRecord.Finalized = Now()
        SaveRecord(False)
        RefreshMainForm()
    End Sub

    ''' <summary>
    ''' Saves the record first and aborts if the user cancels the save. It then shows the publish
    ''' dialog and copies its choices onto the record: a publish date and version count when
    ''' publishing is checked, or a cleared WebUpload date when it is not.
    ''' </summary>
    Private Sub PublishMinutes()
        Dim f As frmPublish
        Dim fWasChanged As Boolean

        Try
            If moRecord.IsGeneratedNull Then
                MsgExceptionUtil.MEx("You must generate the Minutes before it can be published.", MsgBoxStyle.Information, "Publish Minutes")
            End If
            If SaveRecord(True) = MsgBoxResult.Cancel Then Exit Sub

            f = New frmPublish(M2Common.RecordType.Minutes, moRecord.MinutesID)
            If f.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' Snapshot of whether the record had pending changes before the dialog's values are
            ' applied; it decides below whether those values are committed.
            fWasChanged = M2.Util.HasChanges(moRecord, Nothing)
            If f.chkPublish.Checked Then
                ' Each field is assigned only when it differs, so an unchanged dialog does not
                ' dirty the row.
                If moRecord.IsWebUploadNull OrElse moRecord.WebUpload <> f.txtPublish.ValueDateTime Then
                    moRecord.WebUpload = f.txtPublish.ValueDateTime
                End If
                ' WebUploadVersions is stored as a Byte; the comparison widens it to Long to match
                ' the combo's value, which is narrowed back to Byte on assignment.
                If CType(moRecord.WebUploadVersions, Long) <> f.cboWebUploadVersions.SelectedValueLong Then
                    moRecord.WebUploadVersions = CType(f.cboWebUploadVersions.SelectedValueLong, Byte)
                End If
            ElseIf Not moRecord.IsWebUploadNull Then
                moRecord.SetWebUploadNull()
            End If
            ' If the record was clean before, AcceptChanges makes the publish settings part of the
            ' row's original values, so they do not appear as unsaved edits afterwards.
            If fWasChanged = False Then
                moRecord.AcceptChanges()
            End If
        Catch oEx As MsgException
            oEx.ShowMessageBox()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Publishing Minutes")
        End Try
    End Sub

#End Region

#Region " Load / Add / Update / Delete Minutes Items "

    ''' <summary>
    ''' Record-backed items open their source record in its own window by ID. Motions, statements,
    ''' roll calls and public comments open in the embedded editor, and any other type is ignored.
    ''' </summary>
    Public Sub OpenSelectedItem()
        Dim oItem As M2DB.MinutesItemRow

        oItem = AgendaItemWrapperUtil.AsMinutesItem(Me.GetSelectedItem)
        If oItem Is Nothing Then Exit Sub

        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case Enums.MinutesItemType.Resolution
                Main.App.OpenResolution(oItem.ResolutionID)
            Case Enums.MinutesItemType.Communication
                Main.App.OpenCommunication(oItem.CommunicationID)
            Case Enums.MinutesItemType.PublicHearing
                Main.App.OpenPublicHearing(oItem.PublicHearingID)
            Case Enums.MinutesItemType.Attachment
                Main.App.OpenAttachment(oItem.AttachmentID)
            Case Enums.MinutesItemType.Motion, Enums.MinutesItemType.Statement, Enums.MinutesItemType.RollCall, Enums.MinutesItemType.PublicComment
                OpenEditor(oItem)
        End Select
    End Sub

    Public Function DuplicateSelectedItem() As M2DB.MinutesItemRow
        Return DuplicateItem(AgendaItemWrapperUtil.AsMinutesItem(GetSelectedItem))
    End Function

    ''' <summary>
    ''' Adds a sibling of the same type under the same parent with ItemNum + 1; for example,
    ''' duplicating item 3 inserts the copy at 4. Motions and statements copy only the title. Other
    ''' types throw, so callers should consult CanDuplicateItem first. The tree is saved before the
    ''' new row is returned.
    ''' </summary>
    Public Function DuplicateItem(oItem As M2DB.MinutesItemRow) As M2DB.MinutesItemRow
        If oItem Is Nothing Then Return Nothing
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case Enums.MinutesItemType.Communication
                oItem = AddCommunication(dsMain.Communication.FindByCommunicationID(oItem.CommunicationID), oItem.MinutesItemRowParent, oItem.ItemNum + 1)
            Case Enums.MinutesItemType.Minutes
                oItem = AddMinutes(dsMain.Minutes.FindByMinutesID(oItem.AcceptMinutesID), oItem.MinutesItemRowParent, oItem.ItemNum + 1)
            Case Enums.MinutesItemType.Motion
                oItem = AddMotion(oItem.Title, oItem.MinutesItemRowParent, oItem.ItemNum + 1, True)
            Case Enums.MinutesItemType.PublicHearing
                oItem = AddPublicHearing(dsMain.PublicHearing.FindByPublicHearingID(oItem.PublicHearingID), oItem.MinutesItemRowParent, oItem.ItemNum + 1)
            Case Enums.MinutesItemType.Resolution
                oItem = AddResolution(oItem.ResolutionRow, oItem.MinutesItemRowParent, oItem.ItemNum + 1)
            Case Enums.MinutesItemType.Statement
                oItem = AddStatement(oItem.Title, oItem.MinutesItemRowParent, oItem.ItemNum + 1, True)
            Case Else
                Throw New Exception("This item can not be duplicated.")
        End Select

        SaveTree()
        Return oItem
    End Function

    ''' <summary>
    ''' The type list must stay the same as the cases DuplicateItem handles; it also returns False
    ''' whenever the agency setting disallows duplicates.
    ''' </summary>
    Public Function CanDuplicateItem(oItem As M2DB.MinutesItemRow) As Boolean
        If oItem Is Nothing Then Return False
        If Not M2.Main.Master.AgencySettings.MinutesAllowDuplicateItems Then Return False
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case Enums.MinutesItemType.Motion, Enums.MinutesItemType.Communication, Enums.MinutesItemType.Minutes, Enums.MinutesItemType.PublicHearing, Enums.MinutesItemType.Resolution, Enums.MinutesItemType.Statement
                Return True
            Case Else
                Return False
        End Select
    End Function

#End Region

#Region " Template Menu Items "

    ''' <summary>
    ''' sKey carries the template ID after the first underscore; for example "AddStatement_42"
    ''' yields template 42. A key containing "AddStatement" creates a Statement and any other key a
    ''' Motion, added at the outline root with the template name as title.
    ''' </summary>
    Public Sub HandleAddStatementMotion(sKey As String)
        Dim iTemplateID As Integer
        Dim sTemplateGroup As String
        Dim oNew As M2DB.MinutesItemRow
        Dim oTemplate As M2DB.TemplateRow
        Dim sFile As String

        ' A key without an underscore or with a non-numeric suffix is ignored, so nothing is
        ' added.
        Dim iPos As Integer = sKey.IndexOf("_")
        If iPos < 0 Then Exit Sub
        sTemplateGroup = sKey.Substring(iPos + 1)
        If Not IsNumeric(sTemplateGroup) Then Exit Sub

        iTemplateID = Convert.ToInt32(sTemplateGroup)
        oTemplate = Main.Data.Cache.Template.FindByTemplateID(iTemplateID)

        If sKey.Contains("AddStatement") Then
            oNew = AddStatement(oTemplate.TemplateName, Nothing, -1, False)
        Else
            oNew = AddMotion(oTemplate.TemplateName, Nothing, -1, False)
        End If
        ' The new row is saved into the tree and any open editor content is saved before the
        ' template bytes are written into the new item and it is selected.
        SaveTree()
        If IsEditorOpen Then SaveEditorAll(True)

        'Load the Template into the Statement / Motion
        sFile = Main.Data.GetCachedTemplatePath(oTemplate.TemplateID)
        ' The cached template file is downloaded when absent and checked again; if still absent
        ' the user is warned and the new item stays without template content.
        If Not File.Exists(sFile) Then
            'Download the file if not present.
            Main.Data.TemplateGet(oTemplate.TemplateID, String.Empty)
            'Double-check that the file is present now.
            sFile = Main.Data.GetCachedTemplatePath(oTemplate.TemplateID)
            If Not File.Exists(sFile) Then
                MsgBox(Main.ProgramName + " was unable to retrieve the file for this template.", MsgBoxStyle.Exclamation, "Unable To Load Template")
                Exit Sub
            End If
        End If
        oNew.FileData = M2.Util.ReadBinaryFile(sFile)
        oNew.FileFormat = oTemplate.FileFormat

        'Open the Statement / Motion
        SelectItem(oNew)
    End Sub

    ''' <summary>
    ''' Looks the template up in the cache by ID and hands it to the row-based overload.
    ''' </summary>
    Private Sub LoadTemplateIntoItem(iTemplateID As Integer, oItem As M2DB.MinutesItemRow)
        Dim oTemplate As M2DB.TemplateRow = Main.Data.Cache.Template.FindByTemplateID(iTemplateID)
        LoadTemplateIntoItem(oTemplate, oItem)
    End Sub

    ''' <summary>
    ''' Copies a template's file bytes and format into an existing item, fetching the file into the
    ''' cache first if needed. A Nothing template leaves the item unchanged, and a file that still
    ''' cannot be found leaves it unchanged after a warning.
    ''' </summary>
    Private Sub LoadTemplateIntoItem(oTemplate As M2DB.TemplateRow, oItem As M2DB.MinutesItemRow)
        If oTemplate IsNot Nothing Then
            'Load the Template into the Statement / Motion
            Dim sFile As String = Main.Data.GetCachedTemplatePath(oTemplate.TemplateID)
            If Not File.Exists(sFile) Then
                'Download the file if not present.
                Main.Data.TemplateGet(oTemplate.TemplateID, String.Empty)
                'Double-check that the file is present now.
                sFile = Main.Data.GetCachedTemplatePath(oTemplate.TemplateID)
                If Not File.Exists(sFile) Then
                    MsgBox(Main.ProgramName + " was unable to retrieve the file for this template.", MsgBoxStyle.Exclamation, "Unable To Load Template")
                    Exit Sub
                End If
            End If
            oItem.FileData = M2.Util.ReadBinaryFile(sFile)
            oItem.FileFormat = oTemplate.FileFormat
        End If
    End Sub

#End Region

#Region " Generate Minutes Document "

    ''' <summary>
    ''' Picks the work file, title suffix and file format for one of the four generated versions
    ''' (Full, Public, Board, Staff) and opens it in the Word editor. A value outside these four
    ''' leaves path and format as Nothing.
    ''' </summary>
    Private Sub OpenMinutes(iVersion As M2.TemplateSetDocType)
        Dim sWorkPath, sFileTitle, sFileFormat As String

        sWorkPath = Nothing
        sFileTitle = Nothing
        sFileFormat = Nothing

        Select Case iVersion
            Case M2.TemplateSetDocType.Full
                sWorkPath = WorkPath
                sFileTitle = Me.Text + " (Full)"
                sFileFormat = moRecord.FileFormat
            Case M2.TemplateSetDocType.Public
                sWorkPath = WorkPathPublic
                sFileTitle = Me.Text + " (Public)"
                sFileFormat = moRecord.FileFormatPublic
            Case M2.TemplateSetDocType.Board
                sWorkPath = WorkPathBoard
                sFileTitle = Me.Text + " (Board)"
                sFileFormat = moRecord.FileFormatBoard
            Case M2.TemplateSetDocType.Staff
                sWorkPath = WorkPathStaff
                sFileTitle = Me.Text + " (Staff)"
                sFileFormat = moRecord.FileFormatStaff
        End Select

        Dim o As New frmEditWordDocument.SavingDoc(AddressOf SavingDocMonitor)
        ' The version is stored before opening so the save callback, which receives only the
        ' document, knows which page-number column to fill.
        miSavingDocVersion = iVersion
        Main.App.OpenEditDocument(sWorkPath, sFileFormat, sFileTitle, False, False, CheckDocDefaultsEnum.NoCheck, o)
    End Sub

    ''' <summary>
    ''' Runs when the Word editor saves. It looks up the MinutesItem column for the version being
    ''' edited and records the page numbers of the document's bookmarks into it, passing
    ''' "MinutesItem" to the helper.
    ''' </summary>
    Private Sub SavingDocMonitor(Doc As Word.Document)
        Dim sColumn As String
        sColumn = MTUtil.GetPageNumColName(miSavingDocVersion, False)
        WordUtil.Word_SaveBookmarkPageNumbers(Doc, Me.dsMain.MinutesItem.Columns(sColumn), "MinutesItem")
    End Sub

#End Region

#Region " Synchronize Attachments "

    ''' <summary>
    ''' Reconciles outline attachments with the cached attachment list, sorted by Sort then Title.
    ''' It adds missing attachments whose resolution is already in the outline and repositions
    ''' existing ones when the agency maintains attachment order. It offers to remove those whose
    ''' IncludeAgendaID is 10, then drops unsaved items whose attachment has vanished from dsMain.
    ''' </summary>
    Private Sub SynchronizeAttachments(Optional bSummary As Boolean = True)
        Dim oMI As M2DB.MinutesItemRow
        Dim iAdded As Integer = 0, iRemoved As Integer = 0
        Try
            ' Tree refreshes are suppressed during the bulk edits and the tree is redrawn once in
            ' Finally.
            mfSuppressRefreshTree = True
            RequeryResolutions(True)

            For Each oAttachData As M2DB.AttachmentRow In Main.Data.Cache.Attachment.Select(String.Empty, "Sort, Title")
                oMI = GetMinutesItem(oAttachData)

                If oMI Is Nothing Then
                    ' A missing attachment is added only when its resolution already has a minutes
                    ' item. It is inserted with no parent and number 0, then moved to its sorted
                    ' position under whatever parent AddAttachment gave it.
                    If oAttachData.IncludeAgendaID <> 10 Then
                        oMI = GetMinutesItem(oAttachData.ResolutionRow)
                        If oMI IsNot Nothing Then
                            Dim o As M2DB.MinutesItemRow = AddAttachment(oAttachData, Nothing, 0)
                            If o IsNot Nothing AndAlso o.MinutesItemRowParent IsNot Nothing Then
                                SetPositionAssigned(o, o.MinutesItemRowParent, AttachmentDetermineOutlineSort(oAttachData))
                            End If
                            iAdded += 1
                        End If
                    End If
                Else
                    If oAttachData.IncludeAgendaID <> 10 Then
                        ' Existing attachments are repositioned only when the agency setting asks
                        ' for the attachment order to be kept.
                        If Main.Data.AgencySettings.AgendaMaintainAttachmentOrder Then
                            SetPositionAssigned(oMI, oMI.MinutesItemRowParent, AttachmentDetermineOutlineSort(oAttachData))
                        End If
                    Else
                        If MsgBox("The Attachment '" & oAttachData.Title & "'" & vbCrLf & _
                                    "is included in the Minutes but the Include option is set to None." & vbCrLf & _
                                    "Would you like to remove the attachment from the Minutes outline?", _
                                        MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Remove Attachment") = MsgBoxResult.Yes Then
                            oMI.Delete()
                            iRemoved += 1
                        End If
                    End If
                End If
            Next

            ' Only rows in the Added state are examined, so saved items are not removed here.
            ' Existence is checked against dsMain.Attachment, not the cache used above.
            For Each oMI In dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID & " AND AttachmentID IS NOT NULL", String.Empty, DataViewRowState.Added)
                If dsMain.Attachment.FindByAttachmentID(oMI.AttachmentID) Is Nothing Then
                    MsgBox("An Agenda Item (" & MTUtil.GetOutlineNumFull(oMI, ".", True) & ") references an Attachment that has been deleted." & vbCrLf & "The Agenda Item has been removed from the outline.", MsgBoxStyle.Information, "Attachment Deleted")
                    oMI.Delete()
                    iRemoved += 1
                End If
            Next

            ' bSummary = False hides only the closing summary; per-attachment prompts and notices
            ' still appear.
            If bSummary Then
                If iAdded > 0 OrElse iRemoved > 0 Then
                    MsgBox("There were " & iAdded & " attachments Added and " & iRemoved & " attachments Removed from the Minutes.", MsgBoxStyle.Information, "Synchronize Attachments")
                Else
                    MsgBox("There were no attachments that needed to be added or deleted.", MsgBoxStyle.Information, "Synchronize Attachments")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Synchronizing Attachments")
        Finally
            ' Runs even after an error, so tree refresh is always re-enabled and the outline
            ' redrawn.
            mfSuppressRefreshTree = False
            RefreshEntireTree()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the attachment's 1-based position among its resolution's attachments whose include
    ''' option is not None, ordered by Sort. For example, with siblings A (included), B (None) and C
    ''' (included), C gets 2. It returns 0 when the attachment is not in that set.
    ''' </summary>
    Private Function AttachmentDetermineOutlineSort(oThisAttachment As M2DB.AttachmentRow) As Short
        Dim iSort As Short

        For Each oAttachment As M2DB.AttachmentRow In dsMain.Attachment.Select("ResolutionID = " & oThisAttachment.ResolutionID & " AND IncludeAgendaID <> " & CByte(IncludeAgency.None), "Sort")
            iSort += 1S
            If oAttachment.AttachmentID = oThisAttachment.AttachmentID Then Return iSort
        Next

        Return 0
    End Function

#End Region

End Class
