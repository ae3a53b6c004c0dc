''' <summary>
''' Opens the shared connection con on the Access file at dbPath before LoadSettings runs, so every
''' screen opened later can query it. Each button builds a new instance of its screen and shows it
''' as a modal dialog, so nothing carries over from the last time it was closed. The Stock button
''' reuses the reports screen, setting its caption to Stock before showing it.
''' </summary>
Public Class frm_Main
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & dbPath
        con.Open()
        LoadSettings()
    End Sub

    Private Sub btnContactList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContactList.Click
        Call New frmContactList().ShowDialog()
    End Sub

    Private Sub btnDemandList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDemandList.Click
        Call New frmDemandList().ShowDialog()
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        Call New frm_Reports().ShowDialog()
    End Sub

    Private Sub btnStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStock.Click
        ' The reports screen in Stock mode values the stock left instead of listing purchases.
        Dim stock As New frm_Reports
        stock.lblCaption.Text = "Stock"
        stock.ShowDialog()
    End Sub
End Class
