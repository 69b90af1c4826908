' Main window handlers for the task pane and for Quick Find on resolutions. Task pane clicks are
' routed by group key, either to helpers that open recent documents and run preset resolution list
' queries or to the active MDI child's DoTask. Quick Find searches by the typed text and opens
' either a single match or the resolution list. Because Option Compare Text is set, the string
' comparisons with = and Select Case in this file ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports GarnoDor.General
Imports M2Common
Imports M2Common.DB_1_0
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTree
Imports System.Collections.Generic
Imports Infragistics.Win.Misc
Imports MinuteTraq.PDFPrinting
Imports System.Threading
Imports MinuteTraq.WindowsScreen
Imports MinuteTraq.DocumentCreator
Imports Tallerio.MediaManager.SDK
Imports Keyoti.RapidSpell

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraExplorerBarContainerControl5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents tabEncoderPanel As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents pgeReady As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblEncoderStatus As GarnoDor.Controls.Label
    Friend WithEvents btnEncoderStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tmrEncoderUI As System.Windows.Forms.Timer
    Friend WithEvents pgeTransitioning As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label2 As GarnoDor.Controls.Label
    Friend WithEvents lblMediaDescription As GarnoDor.Controls.Label
    Friend WithEvents pgeRecording As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnStopEncoder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMediaDescription2 As GarnoDor.Controls.Label
    Friend WithEvents pnlPause As GarnoDor.Controls.Panel
    Friend WithEvents btnResume As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pnlEncoderOuter As GarnoDor.Controls.Panel
    Friend WithEvents btnPause As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents pgeEncoderError As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblEncoderError As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnHideEncoderPanel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCloseEncoderPanel2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPauseG1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnShowEncoderErrors As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pge24x7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel1 As GarnoDor.Controls.Panel
    Friend WithEvents btnEncoderStart2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl24x7 As GarnoDor.Controls.Label
    Friend WithEvents btnViewerBarPopup As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMediaViewerTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlViewerBar As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pnlViewerBarRight As System.Windows.Forms.Panel
    Friend WithEvents UltraFlowLayoutManager1 As Infragistics.Win.Misc.UltraFlowLayoutManager

#Region "Old Printing Processing"
    ''' <summary>
    ''' Declared WithEvents so that handlers elsewhere in the class can attach to the print
    ''' manager's events through Handles clauses.
    ''' </summary>
    Dim WithEvents moPDFPrintManager As PDFPrintManager
#End Region

    ''' <summary>
    ''' Declared WithEvents so that the media viewer's events can be handled through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents moMediaViewer As MediaViewer

#Region "Task Pane"

    Private Sub pnlTaskPane_GroupClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Handles pnlTaskPane.GroupClick
        Try

            ' Only the MediaTraqControl group has click handling. Any exception from it is
            ' shown to the user as a message.
            Select Case e.Group.Key
                Case "MediaTraqControl"
                    RemoteControlUI.HandleGroupClick(e)
            End Select

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error on Task Pane")
        End Try
    End Sub

    Private Sub pnlTaskPane_GroupCollapsing(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.CancelableGroupEventArgs) Handles pnlTaskPane.GroupCollapsing
        Try
            ' Only the MediaTraqControl group's collapse goes to RemoteControlUI; it receives the
            ' cancelable args, so it can stop the collapse.
            Select Case e.Group.Key
                Case "MediaTraqControl"
                    RemoteControlUI.HandleGroupCollapsing(e)
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub pnlTaskPane_ItemClick(ByVal sender As Object, ByVal e As ItemEventArgs) Handles pnlTaskPane.ItemClick
        Try
            ' Tasks and EBoardroomView items share one path, and both forward their key to the
            ' active child form. Exceptions thrown by the helpers, such as a malformed recent
            ' document key or a missing MRU row, land in the Catch below and are shown as a
            ' message.
            Select Case e.Item.Group.Key
                Case "RecentDocuments"
                    OpenRecentDocument(e.Item.Key)

                Case "QuickLinks"
                    HandleQuickLink(e.Item.Key)

                Case "Tasks"
                    HandleTaskClick(e.Item.Key)

                Case "EBoardroomView"
                    HandleTaskClick(e.Item.Key)

            End Select

        Catch ex As Exception
            If e.Item Is Nothing OrElse e.Item.Group Is Nothing OrElse e.Item.Group.Key Is Nothing Then
                MsgBox("Error on Task Pane Click for " & e.Item.Text & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error on Task Pane")
            Else
                MsgBox("Error on Task Pane Click for " & e.Item.Group.Key & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error on Task Pane")
            End If

        End Try
    End Sub

    Private Sub HandleTaskClick(ByVal Key As String)
        ' The child form is matched by its Name, and its key is passed to that form's DoTask. Any
        ' other active child ignores the click.
        Select Case ActiveMdiChild.Name
            Case "frmMinutes"
                DirectCast(ActiveMdiChild, frmMinutes).DoTask(Key)
            Case "frmLetters"
                DirectCast(ActiveMdiChild, frmLetters).DoTask(Key)
        End Select
    End Sub

    Private Sub HandleQuickLink(ByVal key As String)

        ' Each quick link opens the resolution list and runs one preset query. Keys other than
        ' these three do nothing.
        Select Case key
            Case "MyActiveResolutions"
                Main.App.OpenResolutionList(0)
                Main.App.ResolutionList.RunQuery(String.Empty, String.Empty, "Active", "My Departments", String.Empty, String.Empty, Nothing, False)

            Case "WaitingMyApproval"
                Main.App.OpenResolutionList(0)
                ' Unlike the other two links, this one passes a "ReviewGroup" argument and True.
                Main.App.ResolutionList.RunQuery(String.Empty, String.Empty, "Needs My Approval", String.Empty, String.Empty, String.Empty, "ReviewGroup", True)

            Case "ImSponsoring"
                Main.App.OpenResolutionList(0)
                Main.App.ResolutionList.RunQuery(String.Empty, String.Empty, "Active", String.Empty, "Sponsors", "My Sponsors", Nothing, False)

        End Select
    End Sub

    Private Sub OpenRecentDocument(ByVal key As String)
        ' The recent document key is either "FindMore" or "<type>-<id>". For example, "R-1234"
        ' splits at the first dash into type "R" and ID 1234.
        If key = "FindMore" Then
            Main.App.OpenResolutionList(0)
        ElseIf key.IndexOf("-") > 0 Then
            Dim sType As String = key.Substring(0, key.IndexOf("-"))
            ' The implicit String to Long conversion throws if the text after the dash isn't
            ' numeric. That exception reaches the ItemClick handler's message box.
            Dim ID As Long = key.Substring(key.IndexOf("-") + 1)

            ' The MRU row is looked up in the cached data by current user, type and ID, so a key
            ' that refers to no cached row fails here rather than opening anything.
            Dim oMRU As UserMRURow = CType(Main.Data.WorkCache, DB_1_0).UserMRU.FindByUserIDMRUTypeID(M2Common.Main.Master.CurrentUser.UserID, sType, ID)

            If oMRU Is Nothing Then
                Throw New Exception("MRU record could not be found in the data cache.")
            End If

            Select Case oMRU.MRUType
                Case "R"
                    Main.App.OpenResolution(oMRU.ID, 0, True, Nothing)
                Case "A"
                    ' Agendas, minutes, documents and legal notices take the ID through CInt,
                    ' which overflows for IDs beyond Integer range. Resolutions, transcripts and
                    ' tasks take it as is.
                    Main.App.OpenAgenda(CInt(oMRU.ID), 0)
                Case "M"
                    Main.App.OpenMinutes(CInt(oMRU.ID), 0)
                Case "D"
                    Main.App.OpenDocument(CInt(oMRU.ID), 0)
                Case "L"
                    Main.App.OpenLegalNotice(CInt(oMRU.ID))
                Case "T"
                    Main.App.OpenAttachment(oMRU.ID, Nothing, AttachmentType.Transcript, Nothing, Nothing, False, False, False)
                Case "K"
                    Main.App.OpenTask(oMRU.ID, 0L)
                Case Else
                    Throw New Exception("Invalid Recent Document Type.")
            End Select

        Else
            Throw New Exception("The Recent Document Key was not formatted properly. It must have a dash.")

        End If
    End Sub

    Private Sub optResolutionFilterStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optResolutionFilterStatus.ValueChanged
        ' Each open Agenda and Minutes window is requeried with the new filter. Windows the App
        ' doesn't hold are skipped.
        If Main.App.Agenda IsNot Nothing Then
            Main.App.Agenda.RequeryResolutions(True)
        End If
        If Main.App.Minutes IsNot Nothing Then
            Main.App.Minutes.RequeryResolutions(True)
        End If
    End Sub

    Private Sub optResolutionFilterMeeting_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optResolutionFilterMeeting.ValueChanged
        If Main.App.Agenda IsNot Nothing Then
            Main.App.Agenda.RequeryResolutions(True)
        End If
        If Main.App.Minutes IsNot Nothing Then
            Main.App.Minutes.RequeryResolutions(True)
        End If
    End Sub

    Private Sub chkMinutesTranscribing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMinutesTranscribing.CheckedChanged
    End Sub

    Private Sub optLettersView_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLettersView.ValueChanged
        If Main.App.Letters IsNot Nothing Then
            ' The option's value becomes the Letters window's CurrentView, and only when the App
            ' holds a Letters window.
            Main.App.Letters.CurrentView = optLettersView.Value
        End If
    End Sub

#End Region

#Region "QuickFind"
    Public Sub QuickFindResolution(ByVal oTool As Infragistics.Win.UltraWinToolbars.ComboBoxTool)
        ' The toolbar's typed text is tried first. When it is blank after trimming, the selected
        ' dropdown entry's display text is used instead.
        Dim sFind As String = CType(oTool, Infragistics.Win.UltraWinToolbars.TextBoxTool).Text.Trim

        If sFind.Length = 0 AndAlso oTool.SelectedItem IsNot Nothing Then
            sFind = oTool.SelectedItem.DisplayText
        End If

        ' The search runs before the history is updated, and the string overload catches its own
        ' exceptions. The text is therefore added to the history even when nothing is found or the
        ' search fails.
        QuickFindResolution(sFind)
        If sFind.Length = 0 Then Exit Sub

        ' The history keeps each entry at most once, newest first. For example, with items
        ' ["2020-5", "abc"], searching "abc" removes it at index 1 and reinserts it at index 0,
        ' giving ["abc", "2020-5"].
        Dim Index As Integer = oTool.ValueList.FindStringExact(sFind)
        If Index >= 0 Then oTool.ValueList.ValueListItems.Remove(Index)
        oTool.ValueList.ValueListItems.Insert(0, Nothing, sFind)
    End Sub

    Public Sub QuickFindResolution(ByVal Find As String)
        Try
            ' A Nothing or all-blank search returns silently without querying.
            If Find Is Nothing Then Exit Sub

            Find = Find.Trim
            If Find.Length = 0 Then Exit Sub

            Dim oQF As M2Common.DB = Main.Data.QuickFind("Resolution", Find)

            ' The result count decides the action. Zero matches, or no result set at all, gives an
            ' information message. Exactly one match opens that resolution directly. Any more
            ' opens the list view with the search rerun as a query.
            If oQF Is Nothing OrElse CType(oQF, DB_1_0).Resolution.Count = 0 Then
                MsgBox("Quick Find was not able to locate any documents. Please use the Advanced search to widen your search.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "No Documents Found")
            ElseIf CType(oQF, DB_1_0).Resolution.Count = 1 Then
                Main.App.OpenResolution(CType(oQF, DB_1_0).Resolution(0).ResolutionID, 0, True, Nothing)
            Else
                Main.App.OpenResolutionList(0)
                ' When M2Common.Util.IsPrefixYearNum accepts the text, the list query is run
                ' against "DocNum". Otherwise the text is passed with no field name.
                If M2Common.Util.IsPrefixYearNum(Find) Then
                    Main.App.ResolutionList.RunQuery("DocNum", Find, String.Empty, String.Empty, String.Empty, String.Empty, Nothing, False)
                Else
                    Main.App.ResolutionList.RunQuery(String.Empty, Find, String.Empty, String.Empty, String.Empty, String.Empty, Nothing, False)
                End If
            End If

        Catch ex As Exception
            ' Errors from the search or from opening windows are shown to the user and not
            ' rethrown, so callers such as the toolbar overload continue afterward.
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Performing Quick Find")
        End Try

    End Sub
#End Region

End Class
