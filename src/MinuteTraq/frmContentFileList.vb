Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Lists the ContentFile rows of the data cache (Lists > Content Files): logos, portraits, signatures
''' and other files kept on the server. New and a double-click open the Content File window; the
''' list follows the data layer's RefreshContentFile event.
''' </summary>
Public Class frmContentFileList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshContentFile, AddressOf Data_RefreshContentFile
        ' The type column shows the type's name rather than its ID.
        Dim vlLookup As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlLookup, Main.Data.Cache.ContentFileType, "ContentFileTypeName")
        gridMain.DisplayLayout.Bands(0).Columns("ContentFileTypeID").ValueList = vlLookup
        ShowList()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' The data layer outlives this window, so its event is let go.
        RemoveHandler Main.Data.RefreshContentFile, AddressOf Data_RefreshContentFile
    End Sub

    Private Sub Data_RefreshContentFile(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        ShowList()
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set, keeping the selected row selected.
    ''' </summary>
    Private Sub ShowList()
        Dim iSelectedID As Integer = SelectedID()
        dsMain.ContentFile.Clear()
        dsMain.Merge(Main.Data.Cache.ContentFile)
        dsMain.ContentFile.AcceptChanges()
        If iSelectedID <> 0 Then
            Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "ContentFileID", CStr(iSelectedID))
            If oRow IsNot Nothing Then gridMain.ActiveRow = oRow
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows from the server; the data layer refills its cache and raises RefreshContentFile.
    ''' </summary>
    Public Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.ContentFileGet(0)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Content Files")
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ShowList()
    End Sub

    ''' <summary>
    ''' The ID of the active row, or 0 when none is active.
    ''' </summary>
    Private Function SelectedID() As Integer
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridMain.ActiveRow
        If oRow Is Nothing OrElse Not oRow.IsDataRow Then Return 0
        Return CInt(M2Common.Util.Nz(oRow.Cells("ContentFileID").Value, 0))
    End Function

    Private Sub EditSelected()
        Dim iID As Integer = SelectedID()
        If iID <> 0 Then Main.App.OpenContentFile(iID)
    End Sub

    Private Sub DeleteSelected()
        Dim iID As Integer = SelectedID()
        If iID = 0 Then Return
        If StandardUtil.PromptDelete("Content File") <> MsgBoxResult.Ok Then Return
        Try
            ' The data layer removes the row from its cache and raises RefreshContentFile.
            Main.Data.ContentFileDelete(iID)
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Content File")
        End Try
        ShowList()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "ContentFileNew"
                Main.App.OpenContentFile(0)
            Case "ContentFileEdit"
                EditSelected()
            Case "ContentFileDelete"
                DeleteSelected()
            Case "ContentFileRefresh"
                RefreshList()
        End Select
    End Sub

    Private Sub gridMain_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridMain.DoubleClickRow
        EditSelected()
    End Sub

    Private Sub gridMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridMain.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                EditSelected()
                e.Handled = True
            Case Keys.Delete
                DeleteSelected()
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' The main window's task pane shows the active Content File in its Details group.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        Title = Text
        Info = String.Empty
        If gridMain.Selected.Rows.Count > 1 Then
            Info = gridMain.Selected.Rows.Count & " Content Files Selected."
        ElseIf SelectedID() <> 0 Then
            Dim oFile As ContentFileRow = dsMain.ContentFile.FindByContentFileID(SelectedID())
            Title = If(oFile.IsContentFileTitleNull, Text, oFile.ContentFileTitle)
            Dim oType As ContentFileTypeRow = Main.Data.Cache.ContentFileType.FindByContentFileTypeID(oFile.ContentFileTypeID)
            If oType IsNot Nothing Then Info = oType.ContentFileTypeName
            If Not oFile.IsFileFormatNull Then Info &= If(Info.Length > 0, vbNewLine, "") & "Format: " & oFile.FileFormat.ToUpper
            If Not oFile.IsFileUpdatedNull Then Info &= If(Info.Length > 0, vbNewLine, "") & "Updated: " & oFile.FileUpdated.ToString("g")
        Else
            Info = gridMain.Rows.Count & " Content Files Found."
        End If
    End Sub

    Private Sub gridMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.AfterRowActivate
        Main.App.RefreshTaskPaneDetails()
    End Sub

End Class
