' Partial frmAgenda code for the update-request grid, clerk locks on the agenda's resolutions, the
' change-indicator tab and form disposal. The change-indicator cutoff date comes from the date
' picker, or a fallback derived from the agenda record. That date is read again for every grid row
' filtered, so changing the picker re-filters the grid. Clerk-lock actions merge the returned data
' into dsMain and then rebuild the whole tree. Dispose unhooks the record, outline, tree and grid
' bindings before calling the base class.
Imports MinuteTraq.Win32
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraqMisc
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTUtil
Imports M2Common.Util
Imports M2Common.CommonUtil
Imports MinuteTraqGPTransferUtility

Imports TalraLix35.IQM2Utils
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Imports MinuteTraq.Presentation

Partial Public Class frmAgenda
    Inherits GarnoDor.Controls.Form

    'Private Member Variables

    Private Enum SortType
        Category
        Title
        ResNum
        Sponsor
        Department
        ResNumTitle
        ResNumCategory
        CategoryTitle
        SponsorResNumTitle
        DepartmentResNumTitle
    End Enum


#Region " Agenda Update Request Grid Handlers "

    Private Sub AgendaUpdateRequestMarkCurrentAsReviewed()

        Dim drUpdateRequest As M2Common.DB_1_0.AgendaUpdateRequestRow = Nothing

        ' With no active row, or no matching request row, nothing is marked, but the grid and tab
        ' counts are still refreshed.
        If Not gridUpdateRequests.ActiveRow Is Nothing Then
            drUpdateRequest = dsMain.AgendaUpdateRequest.FindByAgendaUpdateRequestID(CInt(gridUpdateRequests.ActiveRow.Cells("AgendaUpdateRequestID").Value))
        End If

        If Not drUpdateRequest Is Nothing Then
            ' Reviewed holds the time of review, so a reviewed request carries a timestamp rather
            ' than a flag.
            drUpdateRequest.Reviewed = Date.Now
        End If

        MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(gridUpdateRequests)
        RefreshTabItemCounts()

    End Sub

#End Region

#Region " Clerk Locks "

    Public Sub ClerkLockUnlockAll(ByVal fLock As Boolean)

        Dim strResolutionIDs As String

        ' Builds a comma-separated list of the ResolutionIDs of this agenda's items, skipping
        ' items that have no resolution.
        strResolutionIDs = M2Common.Util.CSV(dsMain.AgendaItem, "ResolutionID", "AgendaID=" & moRecord.AgendaID & " AND ResolutionID IS NOT NULL")

        If fLock Then
            ' Merging the returned data updates the local ClerkLocked values, which the rebuilt
            ' tree then reflects.
            dsMain.Merge(Main.Data.ResolutionClerkLock(strResolutionIDs, moRecord.MeetingID))
        Else
            dsMain.Merge(Main.Data.ResolutionClerkUnlock(strResolutionIDs, False))
        End If

        RefreshEntireTree()

    End Sub

    Public Sub ClerkLockToggle(ByVal iResolutionID As Integer)

        ' A null ClerkLocked means the resolution is unlocked, so it is locked; otherwise it is
        ' unlocked. The resolution row must already be in dsMain, or this line fails.
        If dsMain.Resolution.FindByResolutionID(iResolutionID).IsClerkLockedNull Then
            dsMain.Merge(Main.Data.ResolutionClerkLock(iResolutionID.ToString, moRecord.MeetingID))
        Else
            dsMain.Merge(Main.Data.ResolutionClerkUnlock(iResolutionID.ToString, False))
        End If

        RefreshEntireTree()

    End Sub

#End Region

#Region " Change Indicator "

    Public ReadOnly Property ChangeIndicatorSelectedDate() As Date
        Get
            Dim dtSelected As Date

            ' The fallback is used only when the picker is empty: the record's WebUpload time
            ' first, then its Generated time, else two weeks before now.
            If dtAgendaChanges.Value Is Nothing Then
                If Not moRecord.IsWebUploadNull Then
                    dtSelected = moRecord.WebUpload
                ElseIf Not moRecord.IsGeneratedNull Then
                    dtSelected = moRecord.Generated
                Else
                    dtSelected = Date.Now.AddDays(-14)
                End If
            End If

            Return dtAgendaChanges.GetDateTime(dtSelected)
        End Get
    End Property

    Public Sub OpenChangeIndicator()
        tabOuter.SelectedTab = pgeChanges.Tab
        ' The grid is refreshed explicitly as well, so it updates even when assigning the date
        ' does not change the picker's value.
        dtAgendaChanges.ValueDateTime = ChangeIndicatorSelectedDate
        RefreshChangeIndicatorGrid()
    End Sub

    Public Sub CloseChangeIndicator()
        tabOuter.SelectedTab = pgeAddItems.Tab
    End Sub

    Private ReadOnly Property IsChangeIndicatorOpen() As Boolean
        Get
            ' Open means the changes tab is the selected one. Switching tabs through
            ' OpenChangeIndicator or CloseChangeIndicator changes this value.
            Return pgeChanges.Tab.Selected
        End Get
    End Property

    Private Sub RefreshChangeIndicatorGrid()
        MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(gridChanges)
        ' RefreshFilters makes gridChanges_FilterRow run again against the current cutoff date.
        gridChanges.DisplayLayout.RefreshFilters()

        ' Refreshing the tab counts here keeps them in step with the filtered rows.
        RefreshTabItemCounts()
    End Sub

    Private Sub gridChanges_FilterRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.FilterRowEventArgs) Handles gridChanges.FilterRow

        ' Each row is filtered against this agenda and the date from ChangeIndicatorSelectedDate.
        Main.App.ChangesGrid_Filter(dsMain, moRecord.AgendaID, 0, e, Me.ChangeIndicatorSelectedDate)

    End Sub

    Private Sub gridChanges_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridChanges.InitializeRow

        Main.App.ChangesGrid_InitializeRow(dsMain, e)

    End Sub

    Private Sub dtAgendaChanges_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtAgendaChanges.ValueChanged
        RefreshChangeIndicatorGrid()
    End Sub

    Private Sub ChangeIndicatorOpenItem()

        Dim iAgendaItemID As Integer
        Dim oAgendaItem As M2Common.DB_1_0.AgendaItemRow

        ' Expects an active row. A null AgendaItemID becomes 0, and those rows open nothing.
        iAgendaItemID = NzI(gridChanges.ActiveRow.Cells("AgendaItemID").Value, 0)

        If iAgendaItemID = 0 Then Exit Sub

        oAgendaItem = dsMain.AgendaItem.FindByAgendaItemID(iAgendaItemID)

        ' Child types other than these four open nothing.
        Select Case oAgendaItem.ChildType
            Case M2Common.M2Table.ResolutionNew
                Main.App.OpenResolution(oAgendaItem.ChildID, 0, True, Nothing)
            Case M2Common.M2Table.Communication
                Main.App.OpenCommunication(CommonUtilMod.ToInt(oAgendaItem.ChildID))
            Case M2Common.M2Table.PublicHearing
                Main.App.OpenPublicHearing(CommonUtilMod.ToInt(oAgendaItem.ChildID))

            Case M2Common.M2Table.Attachment
                Main.App.OpenAttachment(oAgendaItem.ChildID, Nothing, AttachmentType.Unknown, Nothing, Nothing, False, False, False)

        End Select

    End Sub

    Private Sub ChangeIndicatorExport()
        Dim strFile As String

        Try

            strFile = MTCUtil.StandardUtil.BrowseSaveFile("Excel Export", "Excel Files (*.xls)|*.xls|All Files (*.*)|*.*", Nothing)

            ' Nothing means the save dialog was cancelled, so no export happens.
            If strFile Is Nothing Then Exit Sub

            expExcel.Export(gridChanges, strFile)

            ' Opens the exported file with its associated program. A failure in the dialog, the
            ' export or this launch is shown as a message box.
            System.Diagnostics.Process.Start(strFile)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Exporting to Excel")
        End Try

    End Sub

#End Region

    Private ReadOnly Property NewAgendaItemsAdded() As Boolean
        Get

            If dsMain Is Nothing Then
                Return False
            Else
                ' Counts AgendaItem rows in the Added state, which are rows created but not yet
                ' accepted.
                Return dsMain.AgendaItem.Select("", "", DataViewRowState.Added).Length > 0
            End If

        End Get
    End Property

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing Then
            ' The record is removed from AgendaItemWrapperUtil here because moRecord is cleared
            ' further down.
            If Not moRecord Is Nothing Then
                AgendaItemWrapperUtil.RemoveForm(moRecord)
            End If

            ClearData()

            If Not mOutline Is Nothing Then
                mOutline.Dispose()
            End If

            mSpeakerSignupHandler = Nothing
            mSpeakerSignupTreeHandler = Nothing
            mSpeakerSignupGridHandler = Nothing

            mOutline = Nothing

            dsMain = Nothing
            moRecord = Nothing
            moMeeting = Nothing
            moLastTab = Nothing

            moCurrentItem = Nothing
            mCurrentItemNew = Nothing

            miSavingDocVersion = 0

            ' Grid data sources are detached before the base class disposes the controls.
            gridMinutes.DataSource = Nothing

            gridResolutions.DataSource = Nothing
            gridCommunications.DataSource = Nothing
            gridUpdateRequests.DataSource = Nothing
            gridPublicHearings.DataSource = Nothing

            If Not treeMain Is Nothing Then
                treeMain.Dispose()
            End If
            treeMain = Nothing

            If Not components Is Nothing Then
                components.Dispose()
            End If

        End If

        MyBase.Dispose(disposing)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ShowLargeItems()
    End Sub


End Class
