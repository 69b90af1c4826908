Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Picks recipients for letters and distribution lists (Main.App.OpenSelectRecipients). Find
''' starts from the text the caller passes; the rows the caller passes start out selected, and
''' Selections gives the chosen rows of the data cache after OK.
''' </summary>
Public Class frmSelectRecipients

    Private maoSelections() As RecipientRow
    Private mlstPreselected As New List(Of Integer)

    Public Sub New()
        Me.New(String.Empty, Nothing)
    End Sub

    Public Sub New(ByVal Filter As String, ByVal SelectedRecipients As RecipientRow())
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        txtFind.Value = If(Filter, String.Empty)
        If SelectedRecipients IsNot Nothing Then
            For Each oRecipient As RecipientRow In SelectedRecipients
                mlstPreselected.Add(oRecipient.RecipientID)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The recipients chosen when the form closed with OK (rows of Main.Data.Cache.Recipient).
    ''' </summary>
    Public ReadOnly Property Selections() As RecipientRow()
        Get
            Return maoSelections
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Try
            ' Every recipient is fetched: others may have been added since the start-up data came.
            Main.Data.RecipientGet()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Recipients")
        End Try
        ShowList()
    End Sub

    ''' <summary>
    ''' Shows the active recipients whose name, company or e-mail holds the find text, plus the
    ''' ones already selected, and selects those.
    ''' </summary>
    Private Sub ShowList()
        Dim sFilter As String = "Inactive = False OR Inactive IS NULL"
        If Not txtFind.IsEmpty Then
            Dim sText As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            sFilter = "(" & sFilter & ") AND (RecipientName LIKE '%" & sText & "%' OR Company LIKE '%" & sText & "%' OR Email LIKE '%" & sText & "%')"
        End If
        If mlstPreselected.Count > 0 Then
            sFilter = "(" & sFilter & ") OR RecipientID IN (" & String.Join(",", mlstPreselected) & ")"
        End If

        dsMain.Recipient.Clear()
        For Each oRow As RecipientRow In Main.Data.Cache.Recipient.Select(sFilter, "RecipientName")
            dsMain.Recipient.ImportRow(oRow)
        Next
        dsMain.Recipient.AcceptChanges()

        For Each oGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow In gridMain.Rows
            oGridRow.Selected = mlstPreselected.Contains(CInt(oGridRow.Cells("RecipientID").Value))
        Next
    End Sub

    ''' <summary>
    ''' The selection is kept across a new find.
    ''' </summary>
    Private Sub RememberSelection()
        For Each oGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow In gridMain.Rows
            Dim iID As Integer = CInt(oGridRow.Cells("RecipientID").Value)
            If oGridRow.Selected Then
                If Not mlstPreselected.Contains(iID) Then mlstPreselected.Add(iID)
            Else
                mlstPreselected.Remove(iID)
            End If
        Next
    End Sub

    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        RememberSelection()
        ShowList()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        ' Enter in the find box finds rather than closing the form.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
            cmdFind_Click(sender, EventArgs.Empty)
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        RememberSelection()
        Dim lstRows As New List(Of RecipientRow)
        For Each iID As Integer In mlstPreselected
            Dim oRow As RecipientRow = Main.Data.Cache.Recipient.FindByRecipientID(iID)
            If oRow IsNot Nothing Then lstRows.Add(oRow)
        Next
        maoSelections = lstRows.ToArray
    End Sub

    Private Sub gridMain_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridMain.DoubleClickRow
        ' A double-click picks that one row.
        e.Row.Selected = True
        cmdOK.PerformClick()
    End Sub

End Class
