' Contact entry form that stores an address and three phone numbers against a name typed or picked
' in a combo box. On load the combo gets names from the Contacts, Stock and Sales tables. Picking
' a name loads the first matching Contacts row into the text boxes, and Save inserts a new row
' only when the lookup finds none. Enter moves focus through the fields and then to Save. Every
' command runs on the shared connection con, which must already be open.
Imports System.Data.OleDb

Public Class frmContactList
    Private Sub frmContactList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FillCombo("FullName", "Contacts", cmbStockist, True)
        ' Only the first call passes True; the next two pass False and fill the same combo, so
        ' names from Stock and Sales sit in the list beside Contacts names.
        FillCombo("Stockist", "Stock", cmbStockist, False)
        FillCombo("Doctor_Name", "Sales", cmbStockist, False)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is saved unless there is a name and at least one of the four detail fields is
        ' filled.
        If cmbStockist.Text = "" Then
            Exit Sub
        ElseIf txtAddress.Text = "" And txtLandline1.Text = "" And txtLandline2.Text = "" And txtMobile.Text = "" Then
            Exit Sub
        End If

        ' Blank fields are stored as "---", so these placeholders come back when the name is
        ' selected again.
        If txtAddress.Text = "" Then txtAddress.Text = "---"
        If txtLandline1.Text = "" Then txtLandline1.Text = "---"
        If txtLandline2.Text = "" Then txtLandline2.Text = "---"
        If txtMobile.Text = "" Then txtMobile.Text = "---"

        Dim cmd As New OleDbCommand("Select * from Contacts where Fullname like ?", con)
        cmd.Parameters.AddWithValue("@FullName", cmbStockist.Text)
        ' rc takes the first column of the first matching row through CInt; when no row matches,
        ' ExecuteScalar returns Nothing, CInt gives 0 and the insert runs. An existing contact is
        ' never updated.
        rc = CInt(cmd.ExecuteScalar)
        If rc < 1 Then
            With cmd
                .CommandType = CommandType.Text
                .CommandText = "INSERT INTO Contacts (FullName,Address,L1,L2,M1) values (?,?,?,?,?)"
                .Connection = con
                .Parameters.Clear()
                .Parameters.AddWithValue("@FullName", cmbStockist.Text)
                .Parameters.AddWithValue("@Address", txtAddress.Text)
                .Parameters.AddWithValue("@L1", txtLandline1.Text)
                .Parameters.AddWithValue("@L2", txtLandline2.Text)
                .Parameters.AddWithValue("@M1", txtMobile.Text)
                .ExecuteNonQuery()
            End With
        End If

        ' Adds a new name to the combo so it can be picked again without reloading the form.
        If cmbStockist.Items.Contains(cmbStockist.Text) = False Then cmbStockist.Items.Add(cmbStockist.Text)

        MsgBox("Contact Saved.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        cmbStockist.Focus()
    End Sub
    Private Sub cmbStockist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStockist.KeyDown
        ' Enter moves through the name, Landline 1, Landline 2, Mobile, Address and then Save.
        If e.KeyCode = Keys.Enter Then txtLandline1.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmbStockist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbStockist.KeyPress
        ' Typed characters are upper-cased, so names entered here are stored in capitals.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub cmbStockist_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStockist.SelectedIndexChanged
        ' The name is joined into the SQL text, so GetSQLSafeString must process it first. The
        ' boxes are cleared before reading, so a name with no row leaves them empty.
        Dim cmd As New OleDbCommand("Select * from Contacts where FullName='" & GetSQLSafeString(cmbStockist.Text) & "'", con)
        txtAddress.Text = "" : txtLandline1.Text = "" : txtLandline2.Text = "" : txtMobile.Text = ""

        Dim dr As OleDbDataReader = cmd.ExecuteReader
        ' Only the first matching row is used, and an empty column leaves its box blank.
        While dr.Read
            If Len(dr.Item("Address").ToString) > 0 Then txtAddress.Text = dr.Item("Address").ToString
            If Len(dr.Item("L1").ToString) > 0 Then txtLandline1.Text = dr.Item("L1").ToString
            If Len(dr.Item("L2").ToString) > 0 Then txtLandline2.Text = dr.Item("L2").ToString
            If Len(dr.Item("M1").ToString) > 0 Then txtMobile.Text = dr.Item("M1").ToString
            Exit While
        End While
        dr.Close()
    End Sub
    Private Sub txtLandline1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLandline1.KeyDown
        If e.KeyCode = Keys.Enter Then Me.txtLandline2.Focus()
    End Sub

    Private Sub txtAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress.KeyDown
        If e.KeyCode = Keys.Enter Then Me.btnSave.Focus()
    End Sub

    Private Sub btnViewList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewList.Click
        LoadDataGridReport("Select FullName as [Name], L1 as [Landline 1], L2 as [Landline 2], M1 as [Mobile], Address from Contacts order by FullName", "Address Book", 0)
        ' The report opens first, and then this form closes and is disposed.
        btnClose_Click(sender, e)
    End Sub

    Private Sub txtLandline2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLandline2.KeyDown
        If e.KeyCode = Keys.Enter Then Me.txtMobile.Focus()
    End Sub

    Private Sub txtMobile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMobile.KeyDown
        If e.KeyCode = Keys.Enter Then Me.txtAddress.Focus()
    End Sub
End Class
