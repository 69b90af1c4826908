Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Defines the vote results (Lists > Define Vote Results) that the minutes offer for each kind of
''' item and legislative file type. frmLegiFileType opens it on its own type (UpdateSelectedValues).
''' </summary>
Public Class frmVoteResults

    Private mfQuietClose As Boolean
    Private mfLoading As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Form Level"

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        mfLoading = True
        Try
            LoadLists()
        Finally
            mfLoading = False
        End Try
        ShowList()

        ' Only clerks or managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager
        lblReadOnly.Visible = Me.ReadOnly
        For Each sKey As String In New String() {"FileSave", "VoteResultAdd", "VoteResultDelete"}
            tbForm.Tools(sKey).SharedProps.Enabled = CanSave
        Next
        If Me.ReadOnly Then
            For Each oColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn In gridMain.DisplayLayout.Bands(0).Columns
                oColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Next
        End If
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            ' Cancel on the save prompt, or a failed save, keeps the form open.
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If
        MyBase.OnClosing(e)
    End Sub

    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
            Case "VoteResultAdd"
                VoteResultAdd()
            Case "VoteResultDelete"
                VoteResultDelete()
            Case "VoteResultRefresh"
                VoteResultRefresh()
        End Select
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the grid's drop-down lists and the filters from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("VoteResultRouting"), Main.Data.Cache.VoteResultRouting, "VoteResultRoutingName")
        InfragisticsUtil.TableToValueList(cboMinutesItemTypeID, Main.Data.Cache.MinutesItemType, "MinutesItemTypeName")
        InfragisticsUtil.TableToValueList(cboLegiFileTypeID, Main.Data.Cache.LegiFileType, "LegiFileTypeName")
        ' Legislative items are shown first.
        cboMinutesItemTypeID.SelectedValue = CInt(M2Common.MinutesItemType.Resolution)
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set.
    ''' </summary>
    Private Sub ShowList()
        dsMain.VoteResult.Clear()
        dsMain.Merge(Main.Data.Cache.VoteResult)
        dsMain.VoteResult.AcceptChanges()
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' Shows only the rows of the chosen item type and file type.
    ''' </summary>
    Private Sub ApplyFilter()
        dsMain.VoteResult.DefaultView.RowFilter = RowFilter()
    End Sub

    Private Function RowFilter() As String
        Dim sMinutesItemTypeID As String = "MinutesItemTypeID = " & cboMinutesItemTypeID.SelectedValueLong
        Dim sLegiFileTypeID As String = If(cboLegiFileTypeID.SelectedValue Is Nothing, "LegiFileTypeID IS NULL", "LegiFileTypeID = " & cboLegiFileTypeID.SelectedValueLong)
        Return sMinutesItemTypeID & " AND " & sLegiFileTypeID
    End Function

    Private Sub cboMinutesItemTypeID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMinutesItemTypeID.ValueChanged
        If Not mfLoading Then ApplyFilter()
    End Sub

    Private Sub cboLegiFileTypeID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLegiFileTypeID.ValueChanged
        If Not mfLoading Then ApplyFilter()
    End Sub

    Private Sub VoteResultRefresh()
        ' Unsaved changes are offered for saving before the rows are read again.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.VoteResultGet()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Vote Results")
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ShowList()
    End Sub

#End Region

#Region "Rows"

    Private Sub VoteResultAdd()
        If cboMinutesItemTypeID.SelectedValue Is Nothing Then
            MsgBox("Choose the item type first.", MsgBoxStyle.Information, "Vote Results")
            Return
        End If
        Dim oRow As VoteResultRow = dsMain.VoteResult.NewVoteResultRow
        ' The key is not generated by the table, so a new row takes a temporary negative ID that
        ' the server replaces.
        oRow.VoteResultID = CShort(Math.Min(-1, M2Common.Util.Nz(dsMain.VoteResult.Compute("MIN(VoteResultID)", Nothing), 0) - 1))
        oRow.MinutesItemTypeID = CByte(cboMinutesItemTypeID.SelectedValueLong)
        If cboLegiFileTypeID.SelectedValue IsNot Nothing Then oRow.LegiFileTypeID = CShort(cboLegiFileTypeID.SelectedValueLong)
        oRow.VoteResultName = String.Empty
        ' The Minutes Maker and the generated minutes read these of every result: no routing (the
        ' next meeting stays hidden) and no motion name until the user gives them.
        oRow.MotionName = String.Empty
        oRow.VoteResultRoutingID = M2Common.VoteResultRouting.NoRerouting
        oRow.Sort = CByte(Math.Min(255, M2Common.Util.Nz(dsMain.VoteResult.Compute("MAX(Sort)", RowFilter()), 0) + 1))
        oRow.Successful = False
        oRow.Cancelled = False
        oRow.RequireVoteInfo = False
        oRow.AssignNumber = False
        oRow.ControllingGroupOnly = False
        oRow.DefaultResult = False
        oRow.Inactive = False
        dsMain.VoteResult.AddVoteResultRow(oRow)
        Dim oGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "VoteResultID", CStr(oRow.VoteResultID))
        If oGridRow IsNot Nothing Then gridMain.ActiveRow = oGridRow
    End Sub

    Private Sub VoteResultDelete()
        Dim oGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridMain.ActiveRow
        If oGridRow Is Nothing OrElse Not oGridRow.IsDataRow Then Return
        Dim oRow As VoteResultRow = dsMain.VoteResult.FindByVoteResultID(CShort(oGridRow.Cells("VoteResultID").Value))
        If oRow Is Nothing Then Return
        If StandardUtil.PromptDelete("Vote Result") <> MsgBoxResult.Ok Then Return
        If oRow.RowState = DataRowState.Added Then
            oRow.Delete()
            Return
        End If
        Try
            Main.Data.VoteResultDelete(oRow.VoteResultID)
            ' The server no longer holds the row, so it leaves without being sent again.
            oRow.Delete()
            oRow.AcceptChanges()
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Vote Result")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the results of one kind of item. A legislative file type's ID stands for the
    ''' legislative (resolution) items of that type.
    ''' </summary>
    Public Sub UpdateSelectedValues(ByVal ItemType As MinuteTraqMisc.Enums.MinutesItemType, ByVal ID As Long)
        mfLoading = True
        Try
            If ID <> 0 Then
                cboMinutesItemTypeID.SelectedValue = CInt(M2Common.MinutesItemType.Resolution)
                cboLegiFileTypeID.SelectedValue = ID
            Else
                cboMinutesItemTypeID.SelectedValue = CInt(ItemType)
                cboLegiFileTypeID.SelectedValue = Nothing
            End If
        Finally
            mfLoading = False
        End Try
        ApplyFilter()
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' The first broken rule among the rows, or Nothing when all are valid.
    ''' </summary>
    Private Function RowsError() As String
        For Each oRow As VoteResultRow In dsMain.VoteResult.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            If oRow.IsVoteResultNameNull OrElse oRow.VoteResultName.Trim.Length = 0 Then Return "Every vote result needs a name."
            ' Names are counted within one item type and file type, the default within those and its outcome
            ' (DBUtil.GetDefaultVoteResult takes one for a vote that passed and one for a vote that failed).
            Dim sGroup As String = If(oRow.IsMinutesItemTypeIDNull, "MinutesItemTypeID IS NULL", "MinutesItemTypeID = " & oRow.MinutesItemTypeID) & " AND " & _
                If(oRow.IsLegiFileTypeIDNull, "LegiFileTypeID IS NULL", "LegiFileTypeID = " & oRow.LegiFileTypeID) & " AND VoteResultID <> " & oRow.VoteResultID
            If dsMain.VoteResult.Select(sGroup & " AND VoteResultName = " & M2Common.Util.Quote(oRow.VoteResultName.Trim)).Length > 0 Then
                Return "The vote result """ & oRow.VoteResultName.Trim & """ is listed twice."
            End If
            If Not oRow.IsDefaultResultNull AndAlso oRow.DefaultResult AndAlso dsMain.VoteResult.Select(sGroup & " AND DefaultResult = True AND Successful = " & (Not oRow.IsSuccessfulNull AndAlso oRow.Successful)).Length > 0 Then
                Return "Only one vote result can be the default."
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Saves the changed rows through the data layer, which updates the data cache.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        gridMain.UpdateData()
        If Me.ReadOnly Then Return MsgBoxResult.No
        If Not M2Common.Util.HasChanges(dsMain.VoteResult) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Vote Result list", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer

        Dim sError As String = RowsError()
        If sError IsNot Nothing Then
            MsgBox(sError, MsgBoxStyle.Exclamation, "Vote Results")
            Return MsgBoxResult.Cancel
        End If

        Try
            Main.Data.VoteResultUpdate(CType(dsMain.GetChanges, M2Common.DB))
            ShowList()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Vote Results")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
