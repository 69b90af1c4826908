Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Finds the Document rows of one Document Type (Search > Documents) through the data layer's
''' DocumentFind by text and dates. New and a double-click open the Document window; the list
''' follows the data layer's RefreshDocuments event.
''' </summary>
Public Class frmDocumentList

    Private miDocumentTypeID As Integer

    Public Sub New(Optional ByVal DocumentTypeID As Integer = 0)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        miDocumentTypeID = DocumentTypeID

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshDocuments, AddressOf Data_RefreshDocuments
        ' The title and the reference columns take the names the document type gives them.
        Dim oType As DocumentTypeRow = Main.Data.Cache.DocumentType.FindByDocumentTypeID(CShort(miDocumentTypeID))
        If oType IsNot Nothing Then
            ' The rows' summary in the task pane names their type.
            dsMain.DocumentType.ImportRow(oType)
            Text = oType.PluralName
            lblTitle.Text = " " & oType.PluralName
            With gridMain.DisplayLayout.Bands(0)
                .Columns("RefText1").Hidden = Not oType.RefText1Use
                .Columns("RefText1").Header.Caption = oType.RefText1Name
                .Columns("RefDate1").Hidden = Not oType.RefDate1Use
                .Columns("RefDate1").Header.Caption = oType.RefDate1Name
            End With
        End If
        ShowList()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' The data layer outlives this window, so its event is let go.
        RemoveHandler Main.Data.RefreshDocuments, AddressOf Data_RefreshDocuments
    End Sub

    Private Sub Data_RefreshDocuments(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        ShowList()
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set, keeping the selected row selected.
    ''' </summary>
    Private Sub ShowList()
        Dim iSelectedID As Integer = SelectedID()
        dsMain.Document.Clear()
        For Each oRow As DocumentRow In Main.Data.Cache.Document.Select(FilterText(), "Title")
            dsMain.Document.ImportRow(oRow)
        Next
        dsMain.Document.AcceptChanges()
        If iSelectedID <> 0 Then
            Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "DocumentID", CStr(iSelectedID))
            If oRow IsNot Nothing Then gridMain.ActiveRow = oRow
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows from the server; the data layer refills its cache and raises RefreshDocuments.
    ''' </summary>
    Public Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.DocumentFind(miDocumentTypeID, MinuteTraqService.DocumentFindTextFields.dftAll, txtFind.Text.Trim, MinuteTraqService.DocumentFindDateFields.dfdtAll, If(txtFrom.IsEmpty, Date.MinValue, txtFrom.ValueDateTime), If(txtTo.IsEmpty, Date.MaxValue, txtTo.ValueDateTime), MinuteTraqService.DocumentFindLookupFields.dflAll, String.Empty, MinuteTraqService.DocumentFindNumberFields.dfnAll, 0, 0, 500)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Documents")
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
        Return CInt(M2Common.Util.Nz(oRow.Cells("DocumentID").Value, 0))
    End Function

    Private Sub EditSelected()
        Dim iID As Integer = SelectedID()
        If iID <> 0 Then Main.App.OpenDocument(iID, miDocumentTypeID)
    End Sub

    Private Sub DeleteSelected()
        Dim iID As Integer = SelectedID()
        If iID = 0 Then Return
        If StandardUtil.PromptDelete("Document") <> MsgBoxResult.Ok Then Return
        Try
            ' The data layer removes the row from its cache and raises RefreshDocuments.
            Main.Data.DocumentDelete(iID)
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Document")
        End Try
        ShowList()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "DocumentNew"
                Main.App.OpenDocument(0, miDocumentTypeID)
            Case "DocumentEdit"
                EditSelected()
            Case "DocumentDelete"
                DeleteSelected()
            Case "DocumentRefresh"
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
    ''' The rows of the cache of this list's type that match the find box and dates, as a DataTable filter.
    ''' </summary>
    Private Function FilterText() As String
        Dim lstParts As New List(Of String)
        lstParts.Add("DocumentTypeID = " & miDocumentTypeID)
        If Not txtFind.IsEmpty Then
            Dim sText As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            lstParts.Add("(Title LIKE '%" & sText & "%' OR RefText1 LIKE '%" & sText & "%' OR RefText2 LIKE '%" & sText & "%' OR RefText3 LIKE '%" & sText & "%')")
        End If
        If Not txtFrom.IsEmpty Then lstParts.Add("Updated >= #" & txtFrom.ValueDateTime.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
        If Not txtTo.IsEmpty Then lstParts.Add("Updated < #" & txtTo.ValueDateTime.AddDays(1).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
        Return String.Join(" AND ", lstParts)
    End Function

    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        RefreshList()
    End Sub

    ''' <summary>
    ''' The main window's task pane shows the active Document in its Details group.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        Title = Text
        Info = String.Empty
        If gridMain.Selected.Rows.Count > 1 Then
            Info = gridMain.Selected.Rows.Count & " Documents Selected."
        ElseIf SelectedID() <> 0 Then
            Main.App.SummarizeDocument(dsMain.Document.FindByDocumentID(SelectedID()), Title, Info)
        Else
            Info = gridMain.Rows.Count & " Documents Found."
        End If
    End Sub

    Private Sub gridMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.AfterRowActivate
        Main.App.RefreshTaskPaneDetails()
    End Sub

End Class
