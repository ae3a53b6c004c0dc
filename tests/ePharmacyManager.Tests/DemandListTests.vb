Imports e_Pharmacy_Manager.My

Public Class DemandListTests
    ''' <summary>
    ''' PARACETAMOL has two stockists and ALPRAX has one, so picking a medicine gives either a
    ''' choice of stockists or a single one.
    ''' </summary>
    Private Const Stock As String = "INSERT INTO Medicine (Medicine, Company) VALUES ('PARACETAMOL', 'CIPLA'), ('ALPRAX', 'TORRENT');" &
        "INSERT INTO Stock (Medicine_ID, Stockist) VALUES (1, 'RAJ AGENCIES'), (1, 'MEHTA DISTRIBUTORS'), (2, 'SHAH PHARMA')"

    ''' <summary>
    ''' Reads the screen's grid with quantity after stockist, which is the reverse of the column
    ''' order in Demand_List.
    ''' </summary>
    Private Function Grid(ByVal screen As frmDemandList) As List(Of String)
        Return screen.gridDemand.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToList()
    End Function

    ' The Delete key as the grid receives it from the keyboard.
    Private Sub PressDelete(ByVal grid As DataGridView)
        ' OnKeyDown is protected, so reflection calls it. This sends Delete through the grid's own
        ' key handling, and with it the confirmation, instead of removing a row directly.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New KeyEventArgs(Keys.Delete)})
    End Sub

    <Fact>
    Public Sub AddSavesTheDemandListsItAndResetsTheForm()
        StartOn(Stock)
        Dim screen = MyProject.Forms.frmDemandList
        screen.Show()
        screen.cmbMedicine.SelectedItem = "PARACETAMOL"
        screen.txtQuantity.Text = "25"
        ' The row is saved to the table in the order medicine, company, quantity, stockist. The
        ' form then resets to the first medicine, ALPRAX, with its company and only stockist and
        ' an empty quantity.
        Assert.Equal({"Demand sucessfully added..."}, Modals(Sub() screen.btnAddDemand.PerformClick()))
        Assert.Equal({"PARACETAMOL|CIPLA|25|MEHTA DISTRIBUTORS"}, Rows("Select * from Demand_List"))
        Assert.Equal({"PARACETAMOL|CIPLA|MEHTA DISTRIBUTORS|25"}, Grid(screen))
        Assert.Equal({"ALPRAX", "TORRENT", "SHAH PHARMA", ""}, {screen.cmbMedicine.Text, screen.cmbCompany.Text, screen.cmbStockist.Text, screen.txtQuantity.Text})
    End Sub

    <Fact>
    Public Sub AddResetsTheFormWhenNoMedicineIsListed()
        StartOn()
        Dim screen = MyProject.Forms.frmDemandList
        screen.Show()
        screen.cmbMedicine.Text = "DOLO"
        screen.txtQuantity.Text = "10"
        ' A medicine typed by hand with nothing listed is still saved, with an empty company and
        ' stockist. The reset then leaves the fields blank.
        Assert.Equal({"Demand sucessfully added..."}, Modals(Sub() screen.btnAddDemand.PerformClick()))
        Assert.Equal({"DOLO||10|"}, Rows("Select * from Demand_List"))
        Assert.Equal({"", ""}, {screen.cmbMedicine.Text, screen.txtQuantity.Text})
    End Sub

    <Fact>
    Public Sub AddAsksForMedicineAndQuantityWhenEitherIsEmpty()
        StartOn(Stock)
        Dim screen = MyProject.Forms.frmDemandList
        screen.Show()
        screen.cmbMedicine.SelectedItem = "ALPRAX"
        ' With a medicine picked but no quantity, only the warning shows and nothing reaches the
        ' table or the grid.
        Assert.Equal({"Please fill Medicine Name and Quantity."}, Modals(Sub() screen.btnAddDemand.PerformClick()))
        Assert.Empty(Rows("Select * from Demand_List"))
        Assert.Empty(Grid(screen))
    End Sub

    <Fact>
    Public Sub PickingAMedicineFillsItsCompanyAndStockists()
        StartOn(Stock & ";INSERT INTO Demand_List VALUES ('ALPRAX', 'TORRENT', 5, 'SHAH PHARMA')")
        Dim screen = MyProject.Forms.frmDemandList
        screen.Show()
        ' Medicines and companies come sorted, and the grid loads the demands already saved.
        Assert.Equal({"ALPRAX", "PARACETAMOL"}, screen.cmbMedicine.Items.Cast(Of String))
        Assert.Equal({"CIPLA", "TORRENT"}, screen.cmbCompany.Items.Cast(Of String))
        Assert.Equal({"ALPRAX|TORRENT|SHAH PHARMA|5"}, Grid(screen))
        screen.txtQuantity.Text = "10"
        ' Picking a medicine fills in its company and lists its stockists sorted, selecting the
        ' first. It also clears the quantity typed before.
        screen.cmbMedicine.SelectedItem = "PARACETAMOL"
        Assert.Equal("CIPLA", screen.cmbCompany.Text)
        Assert.Equal({"MEHTA DISTRIBUTORS", "RAJ AGENCIES"}, screen.cmbStockist.Items.Cast(Of String))
        Assert.Equal({"MEHTA DISTRIBUTORS", ""}, {screen.cmbStockist.Text, screen.txtQuantity.Text})
    End Sub

    <Fact>
    Public Sub DeleteKeyRemovesTheRowOnYesOnlyAfterAReportToo()
        ' The same demand stands twice; deleting one keeps the other.
        StartOn(Stock & ";INSERT INTO Demand_List VALUES ('ALPRAX', 'TORRENT', 5, 'SHAH PHARMA'), ('ALPRAX', 'TORRENT', 5, 'SHAH PHARMA'), ('ALPRAX', 'TORRENT', 7, 'SHAH PHARMA')")
        ' A report disposes Module1.obj, which the delete runs on.
        Modals(Sub() Module1.LoadDataGridReport("Select * from Contacts", "Address Book"))
        Dim screen = MyProject.Forms.frmDemandList
        screen.Show()
        screen.gridDemand.Rows(0).Selected = True
        ' Answering No keeps all three rows, and only one confirmation is asked for the one
        ' selected row.
        Dim shown = Modals(Sub() PressDelete(screen.gridDemand), DialogResult.No)
        Assert.Single(shown)
        Assert.StartsWith("Do you want to delete this row", shown(0))
        Assert.Equal(3, Grid(screen).Count)
        ' Yes removes only the first row. One of the two identical demands of 5 must remain in
        ' both the grid and the table.
        Modals(Sub() PressDelete(screen.gridDemand), DialogResult.Yes)
        Assert.Equal({"ALPRAX|TORRENT|SHAH PHARMA|5", "ALPRAX|TORRENT|SHAH PHARMA|7"}, Grid(screen))
        ' Ordering by Quantity makes the remaining rows come back in a fixed order.
        Assert.Equal({"ALPRAX|TORRENT|5|SHAH PHARMA", "ALPRAX|TORRENT|7|SHAH PHARMA"}, Rows("Select * from Demand_List order by Quantity"))
    End Sub
End Class
