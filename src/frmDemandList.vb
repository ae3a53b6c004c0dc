' Keeps a list of medicine demands in the Demand_List table and shows it in a grid. On load the
' lookup boxes are filled and the saved demands are read into the grid. Picking a medicine looks
' up its company and stockists through the Medicine and Stock tables. The Add button writes each
' new demand to both the grid and the table, and deleting a grid row removes the matching table
' row. All queries run on the shared connection con, and Enter moves focus from medicine to
' company, stockist, quantity and then the Add button.
Imports System.Data.OleDb

Public Class frmDemandList
    Private Sub frmDemandList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillCombo("Medicine", "Medicine", cmbMedicine, True)
        FillCombo("Company", "Medicine", cmbCompany, True)
        FillCombo("Stockist", "Stock", cmbStockist, True)
        cmbMedicine.Focus()

        ' Saved demands are read in stockist order, then medicine order. Their cells go in the
        ' grid's column order (Medicine, Company, Stockist, Quantity), which the delete handler
        ' reads back by cell index 0 to 3.
        Dim cmd As New OleDbCommand("Select * from Demand_List ORDER BY Stockist, Medicine", con)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read
            gridDemand.Rows.Add(New String() {dr.Item("Medicine").ToString, dr.Item("Company").ToString, dr.Item("Stockist").ToString, dr.Item("Quantity").ToString})
        End While
        dr.Close()
    End Sub

    Private Sub cmbMedicine_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMedicine.KeyPress
        Dim keyasc As Integer
        keyasc = Convert.ToInt32(e.KeyChar)
        ' Keys in the listed ranges pass through. Setting Handled on any other key stops it from
        ' reaching the box.
        If keyasc >= 48 And keyasc <= 57 Then   'numeric
        ElseIf keyasc >= 65 And keyasc <= 122 Then  'alphabet
        ElseIf keyasc = 8 Then  ' backspace
        ElseIf keyasc = 13 Then   ' enter
        ElseIf keyasc = 32 Then '  Empty space
        Else
            e.Handled = True
        End If
        ' Every key that passes is uppercased, so typed medicine names are in capitals.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub cmbMedicine_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMedicine.SelectedIndexChanged
        ' The typed text is used as the LIKE pattern as it stands, with no wildcards added, so it
        ' matches only an equal name unless the user types wildcards.
        Dim c As New OleDbCommand("Select distinct Stockist, Company from Medicine, Stock where Medicine.Medicine like ? AND Medicine.ID=Stock.Medicine_ID ORDER BY STOCKIST", con)
        c.Parameters.AddWithValue("@Medicine", cmbMedicine.Text)
        cmbStockist.Items.Clear()
        Dim dr As OleDbDataReader = c.ExecuteReader
        Do While dr.Read
            ' Each row overwrites the company, so the last row read decides it. Selecting index 0
            ' keeps the first stockist chosen. If there are no rows, the stockist list stays
            ' empty.
            cmbCompany.Text = dr.Item("Company").ToString
            cmbStockist.Items.Add(dr.Item("Stockist").ToString)
            cmbStockist.SelectedIndex = 0
        Loop
        dr.Close()
        ' Quantity is reset so it is not carried over to a different medicine.
        txtQuantity.Text = ""
    End Sub

    Private Sub btnAddDemand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddDemand.Click
        ' Only the medicine and quantity are required. Company and stockist may be blank.
        If cmbMedicine.Text = "" Or txtQuantity.Text = "" Then
            MsgBox("Please fill Medicine Name and Quantity.", MsgBoxStyle.Information)
            cmbMedicine.Focus()
            Exit Sub
        End If

        ' The grid row uses the same four values as the insert below, so a later delete can match
        ' it by those values.
        gridDemand.Rows.Add(New String() {cmbMedicine.Text, cmbCompany.Text, cmbStockist.Text, txtQuantity.Text})
        Dim cmd As New OleDbCommand()
        With cmd
            .CommandType = CommandType.Text
            .CommandText = "INSERT INTO Demand_List(Medicine,Company,Quantity,Stockist) values (?,?,?,?)"
            .Connection = con
            .Parameters.AddWithValue("@Medicine", cmbMedicine.Text)
            .Parameters.AddWithValue("@Company", cmbCompany.Text)
            ' Quantity is passed as text. txtQuantity_KeyPress limits what can be typed in it to
            ' digits.
            .Parameters.AddWithValue("@Quantity", txtQuantity.Text)
            .Parameters.AddWithValue("@Stockist", cmbStockist.Text)
            .ExecuteNonQuery()
        End With

        MsgBox("Demand sucessfully added...", MsgBoxStyle.Information)
        Clear_Form()
        ' Reruns the lookup for the medicine that Clear_Form selected, which refills company and
        ' stockist.
        cmbMedicine_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub Clear_Form()
        ' With no medicine in the list there is no index 0 to select, so the typed name is cleared.
        If cmbMedicine.Items.Count > 0 Then cmbMedicine.SelectedIndex = 0 Else cmbMedicine.Text = ""
        txtQuantity.Text = ""
        cmbMedicine.Focus()
    End Sub

    Private Sub gridDemand_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles gridDemand.UserDeletingRow
        ' Any answer other than Yes, including Cancel, reaches the branch that cancels the row's
        ' removal from the grid.
        If MsgBox("Do you want to delete this row " & vbCrLf & vbCrLf & "Medicine: " & e.Row.Cells(0).Value & vbCrLf & "Company:" & e.Row.Cells(1).Value & vbCrLf & "Stockist: " & e.Row.Cells(2).Value & vbCrLf & "Quantity: " & e.Row.Cells(3).Value & vbCrLf, MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
            ' Rows are matched on their four shown values, not on a key, so every table row with
            ' the same values is removed. rc receives that count, and all but one are put back.
            sql = "DELETE FROM Demand_List WHERE Medicine like ? AND " & _
            "Company like ? AND " & _
            "Stockist like ? AND " & _
            "Quantity = ?"
            With obj
                .CommandText = sql
                .CommandType = CommandType.Text
                .Connection = con
                .Parameters.Clear()
                .Parameters.AddWithValue("@Medicine", e.Row.Cells(0).Value)
                .Parameters.AddWithValue("@Company", e.Row.Cells(1).Value)
                .Parameters.AddWithValue("@Stockist", e.Row.Cells(2).Value)
                .Parameters.AddWithValue("@Quantity", e.Row.Cells(3).Value)
                rc = obj.ExecuteNonQuery
                ' The columns follow the order of the parameters above.
                .CommandText = "INSERT INTO Demand_List(Medicine,Company,Stockist,Quantity) values (?,?,?,?)"
                ' For example, if rc is 3 the loop runs for i = 2 and 3, putting back two rows. If
                ' rc is 1 or 0, nothing is put back.
                For i As Integer = 2 To rc
                    obj.ExecuteNonQuery()
                Next
                .Parameters.Clear()
            End With
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub cmbMedicine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMedicine.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbCompany.Focus()
        Else
            ' Any key other than Enter reruns the stockist lookup. KeyDown fires before the key
            ' changes the box, so the lookup sees the earlier text.
            cmbMedicine_SelectedIndexChanged(sender, e)
        End If
    End Sub

    Private Sub cmbCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCompany.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbStockist.Focus()
        End If
    End Sub

    Private Sub txtQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantity.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAddDemand.Focus()
        End If
    End Sub

    Private Sub cmbStockist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStockist.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQuantity.Focus()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        MyBase.Dispose()
    End Sub

    Private Sub cmbCompany_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCompany.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub cmbStockist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbStockist.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the stockist box.
    ''' </summary>
    Private Sub dtpOn_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            cmbStockist.Focus()
        End If
    End Sub

    Private Sub txtQuantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress
        ' Only digits and control keys such as Backspace are let through into the quantity box.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub
End Class
