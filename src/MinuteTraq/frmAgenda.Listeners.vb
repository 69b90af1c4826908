' Keeping the outline tree in step with the dataset's agenda items while the form is open; saving
' turns the listeners off while it writes the rows (as the minutes form does).
Partial Class frmAgenda

    Private mfDatasetListenersInitialized As Boolean

    Private Sub InitDatasetListeners()
        ' Registered once; each extra AddHandler would make the handlers fire once more.
        If Not mfDatasetListenersInitialized Then
            AddHandler dsMain.AgendaItem.AgendaItemRowChanged, AddressOf AgendaItemChanged
            AddHandler dsMain.AgendaItem.AgendaItemRowDeleted, AddressOf AgendaItemDeleted
            mfDatasetListenersInitialized = True
        End If
    End Sub

    Private Sub StopDatasetListeners()
        If mfDatasetListenersInitialized Then
            RemoveHandler dsMain.AgendaItem.AgendaItemRowChanged, AddressOf AgendaItemChanged
            RemoveHandler dsMain.AgendaItem.AgendaItemRowDeleted, AddressOf AgendaItemDeleted
            mfDatasetListenersInitialized = False
        End If
    End Sub

    Private Sub AgendaItemChanged(ByVal sender As Object, ByVal e As M2Common.DB.AgendaItemRowChangeEvent)
        If e.Row.RowState = DataRowState.Deleted OrElse e.Row.RowState = DataRowState.Detached Then Return
        If moRecord Is Nothing OrElse e.Row.IsNull("AgendaID") OrElse e.Row.AgendaID <> moRecord.AgendaID Then Return
        MTCUtil.StandardUtil.InvokeIfNeeded(Me, Sub() UpdateTreeItem(e.Row))
    End Sub

    Private Sub AgendaItemDeleted(ByVal sender As Object, ByVal e As M2Common.DB.AgendaItemRowChangeEvent)
        RefreshEntireTree()
    End Sub

End Class
