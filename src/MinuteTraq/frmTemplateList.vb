Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Lists the Template rows of the data cache (Lists > Templates). New and a double-click open the
''' Template window for the template's kind; the list follows the data layer's RefreshTemplates event.
''' </summary>
Public Class frmTemplateList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshTemplates, AddressOf Data_RefreshTemplates
        ' The type column shows the type's name rather than its ID.
        Dim vlLookup As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlLookup, Main.Data.Cache.TemplateType, "TemplateTypeName")
        gridMain.DisplayLayout.Bands(0).Columns("TemplateTypeID").ValueList = vlLookup
        ShowList()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' The data layer outlives this window, so its event is let go.
        RemoveHandler Main.Data.RefreshTemplates, AddressOf Data_RefreshTemplates
    End Sub

    Private Sub Data_RefreshTemplates(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        ShowList()
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set, keeping the selected row selected.
    ''' </summary>
    Private Sub ShowList()
        Dim iSelectedID As Integer = SelectedID()
        dsMain.Template.Clear()
        dsMain.Merge(Main.Data.Cache.Template)
        dsMain.Template.AcceptChanges()
        If iSelectedID <> 0 Then
            Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "TemplateID", CStr(iSelectedID))
            If oRow IsNot Nothing Then gridMain.ActiveRow = oRow
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows from the server; the data layer refills its cache and raises RefreshTemplates.
    ''' </summary>
    Public Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.TemplateGet(0, Nothing)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Templates")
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
        Return CInt(M2Common.Util.Nz(oRow.Cells("TemplateID").Value, 0))
    End Function

    Private Sub EditSelected()
        Dim iID As Integer = SelectedID()
        If iID <> 0 Then Main.App.OpenTemplate(KindOf(iID), iID)
    End Sub

    Private Sub DeleteSelected()
        Dim iID As Integer = SelectedID()
        If iID = 0 Then Return
        If StandardUtil.PromptDelete("Template") <> MsgBoxResult.Ok Then Return
        Try
            ' The data layer removes the row from its cache and raises RefreshTemplates.
            Main.Data.TemplateDelete(iID)
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Template")
        End Try
        ShowList()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "TemplateNew"
                Main.App.OpenTemplate(M2Common.TemplateKind.Default, 0)
            Case "TemplateEdit"
                EditSelected()
            Case "TemplateDelete"
                DeleteSelected()
            Case "TemplateRefresh"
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
    ''' The kind of template a row is, for the Template window's list of types.
    ''' </summary>
    Private Function KindOf(ByVal TemplateID As Integer) As M2Common.TemplateKind
        Dim oTemplate As TemplateRow = Main.Data.Cache.Template.FindByTemplateID(TemplateID)
        If oTemplate Is Nothing Then Return M2Common.TemplateKind.Default
        If oTemplate.IsLanguageGuidetemplate() Then Return M2Common.TemplateKind.LanguageGuideTemplate
        If oTemplate.IsGeneratingTemplate() Then Return M2Common.TemplateKind.GeneratingTemplate
        If oTemplate.IsNewTemplate() Then Return M2Common.TemplateKind.NewTemplate
        Return M2Common.TemplateKind.Default
    End Function

    ''' <summary>
    ''' The main window's task pane shows the active Template in its Details group.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        Title = Text
        Info = String.Empty
        If gridMain.Selected.Rows.Count > 1 Then
            Info = gridMain.Selected.Rows.Count & " Templates Selected."
        ElseIf SelectedID() <> 0 Then
            Main.App.SummarizeTemplate(Main.Data.Cache.Template.FindByTemplateID(SelectedID()), Title, Info) ' the cache row: its department and file type rows stand beside it
        Else
            Info = gridMain.Rows.Count & " Templates Found."
        End If
    End Sub

    Private Sub gridMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.AfterRowActivate
        Main.App.RefreshTaskPaneDetails()
    End Sub

End Class
