' Stands in for the Delete key of Windows Forms' DataGridView, which Mono's does not finish: it
' removes the selected rows without raising UserDeletingRow, so a handler can neither ask first nor
' cancel. This grid raises it for each selected row and removes only the rows not cancelled.
Public Class AskingDataGridView
    Inherits DataGridView

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        If e.KeyCode <> Keys.Delete OrElse Not AllowUserToDeleteRows Then Return MyBase.ProcessDataGridViewKey(e)
        For Each row As DataGridViewRow In SelectedRows.Cast(Of DataGridViewRow).ToList()
            Dim deleting As New DataGridViewRowCancelEventArgs(row)
            OnUserDeletingRow(deleting)
            If Not deleting.Cancel Then
                Rows.Remove(row)
                OnUserDeletedRow(New DataGridViewRowEventArgs(row))
            End If
        Next
        Return True
    End Function
End Class
