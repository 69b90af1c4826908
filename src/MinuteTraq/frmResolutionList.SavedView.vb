' Saving the list as a saved view (Reports > Save / Save As): the grid layout and the filters are
' stored under a name in a SavedView row, which OpenSavedView loads again.
Partial Public Class frmResolutionList

    ''' <summary>
    ''' Saves the current layout and filters. SaveAs, or a list not opened from a saved view,
    ''' asks for a name and saves a new view; otherwise the open view is updated.
    ''' </summary>
    Public Sub SaveView(ByVal SaveAs As Boolean)
        Try
            Dim ds As New M2Common.DB
            Dim row As M2Common.DB_1_0.SavedViewRow = Nothing
            If Not SaveAs AndAlso miSavedViewID <> 0 Then
                Dim existing As M2Common.DB_1_0.SavedViewRow = Main.Data.SavedViewGetIfNeeded(miSavedViewID)
                If existing IsNot Nothing Then
                    ds.SavedView.ImportRow(existing)
                    row = ds.SavedView(0)
                End If
            End If
            If row Is Nothing Then
                Dim sName As String = InputBox("Name of the saved view:", "Save View", lblTitle.Text)
                If String.IsNullOrWhiteSpace(sName) Then Return
                row = ds.SavedView.NewSavedViewRow
                row.SavedViewName = sName.Trim
                row.Created = Now
                row.CreatedUserID = M2Common.Main.Master.CurrentUser.UserID
                ds.SavedView.AddSavedViewRow(row)
            End If
            row.Layout = GridLayout
            row.Filters = Filters
            row.Updated = Now
            row.UpdatedUserID = M2Common.Main.Master.CurrentUser.UserID

            Dim dsResult As M2Common.DB = Main.Data.SavedViewUpdate(ds)
            If dsResult IsNot Nothing AndAlso dsResult.SavedView.Count > 0 Then
                miSavedViewID = dsResult.SavedView(0).SavedViewID
                lblTitle.Text = dsResult.SavedView(0).SavedViewName
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Saving View")
        End Try
    End Sub

End Class
