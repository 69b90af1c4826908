Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Names the vote terms (Lists > Define Vote Terms): the words the minutes use for each kind of vote.
''' </summary>
Public Class frmVoteList

    Private mfQuietClose As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Form Level"

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ShowList()

        ' Only clerks or managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager
        lblReadOnly.Visible = Me.ReadOnly
        For Each sKey As String In New String() {"FileSave"}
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
            Case "VoteRefresh"
                VoteRefresh()
        End Select
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Copies the cached rows into the grid's data set.
    ''' </summary>
    Private Sub ShowList()
        dsMain.Vote.Clear()
        dsMain.Merge(Main.Data.Cache.Vote)
        dsMain.Vote.AcceptChanges()
    End Sub

    Private Sub VoteRefresh()
        ' Unsaved changes are offered for saving before the rows are read again.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return
        ShowList()
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' The first broken rule among the rows, or Nothing when all are valid.
    ''' </summary>
    Private Function RowsError() As String
        For Each oRow As VoteRow In dsMain.Vote.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            If oRow.IsVoteNameNull OrElse oRow.VoteName.Trim.Length = 0 Then Return "Every vote term needs a name."
            If dsMain.Vote.Select("VoteName = " & M2Common.Util.Quote(oRow.VoteName.Trim) & " AND VoteID <> " & oRow.VoteID).Length > 0 Then
                Return "The vote term """ & oRow.VoteName.Trim & """ is listed twice."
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
        If Not M2Common.Util.HasChanges(dsMain.Vote) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Vote Term list", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer

        Dim sError As String = RowsError()
        If sError IsNot Nothing Then
            MsgBox(sError, MsgBoxStyle.Exclamation, "Vote Terms")
            Return MsgBoxResult.Cancel
        End If

        Try
            Main.Data.VoteTermUpdate(CType(dsMain.GetChanges, M2Common.DB))
            ShowList()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Vote Terms")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
