Public Class frm_DataGridReport
    Private Sub frm_DataGridReport_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The window is shown again for each report, so the total is worked out every time it
        ' appears, from the column that Module1.totalColumn names (0 for none).
        If Not Visible Then Exit Sub
        lblTotal.Visible = totalColumn > 0
        If totalColumn > 0 Then
            Dim total As Double = 0
            For Each row As DataRow In CType(DataGridView1.DataSource, DataTable).Rows
                If Not IsDBNull(row(totalColumn)) Then total += CDbl(row(totalColumn))
            Next
            lblTotal.Text = "Total: " & Format(total, "0.00")
        End If
    End Sub
End Class
