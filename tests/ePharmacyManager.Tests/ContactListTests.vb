Imports e_Pharmacy_Manager.My

Public Class ContactListTests
    ''' <summary>
    ''' Seeds two contacts, one stockist who exists only in Stock and one doctor who exists only in
    ''' Sales. The apostrophe in D'SOUZA and the parentheses in MEHTA (JAIPUR) test names that need
    ''' quoting.
    ''' </summary>
    Private Const Names As String = "INSERT INTO Contacts (FullName, Address, L1, L2, M1) VALUES ('D''SOUZA', 'MI ROAD', '0141-222', '---', '98290'), ('MEHTA (JAIPUR)', '---', '---', '---', '---');" &
        "INSERT INTO Stock (Stockist) VALUES ('RAJ AGENCIES'); INSERT INTO Sales (Doctor_Name) VALUES ('DR SHARMA')"

    <Fact>
    Public Sub SaveAddsTheContactWithBlankDetailsAsDashesAndListsIt()
        StartOn()
        Dim screen = MyProject.Forms.frmContactList
        screen.Show()
        screen.cmbStockist.Text = "GUPTA"
        screen.txtMobile.Text = "94140"
        ' Only a name and a mobile number are given, so the three blank fields must be stored as
        ' --- and the new name must be added to the combo list.
        Dim shown = Modals(Sub() screen.btnSave.PerformClick())
        Assert.Equal({"Contact Saved."}, shown)
        Assert.Equal({"GUPTA|---|---|---|94140"}, Rows("Select FullName, Address, L1, L2, M1 from Contacts"))
        Assert.Contains("GUPTA", screen.cmbStockist.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SaveDoesNothingWithoutNameOrWithoutAnyDetail()
        StartOn()
        Dim screen = MyProject.Forms.frmContactList
        screen.Show()
        screen.txtAddress.Text = "MI ROAD"
        ' An address with no name is refused, and so is a name whose details are all blank.
        ' Neither case shows a message or writes a row.
        Assert.Empty(Modals(Sub() screen.btnSave.PerformClick()))
        screen.cmbStockist.Text = "GUPTA"
        screen.txtAddress.Text = ""
        Assert.Empty(Modals(Sub() screen.btnSave.PerformClick()))
        Assert.Empty(Rows("Select * from Contacts"))
    End Sub

    <Fact>
    Public Sub ListsEveryNameAndFillsThePickedOnesDetails()
        StartOn(Names)
        Dim screen = MyProject.Forms.frmContactList
        screen.Show()
        ' The combo lists Contacts names first, then stockists from Stock, then doctors from
        ' Sales.
        Assert.Equal({"D'SOUZA", "MEHTA (JAIPUR)", "RAJ AGENCIES", "DR SHARMA"}, screen.cmbStockist.Items.Cast(Of String))
        screen.cmbStockist.SelectedItem = "D'SOUZA"
        Assert.Equal({"MI ROAD", "0141-222", "---", "98290"}, {screen.txtAddress.Text, screen.txtLandline1.Text, screen.txtLandline2.Text, screen.txtMobile.Text})
        screen.cmbStockist.SelectedItem = "MEHTA (JAIPUR)"
        Assert.Equal({"---", "---", "---", "---"}, {screen.txtAddress.Text, screen.txtLandline1.Text, screen.txtLandline2.Text, screen.txtMobile.Text})
        ' A stockist with no Contacts row clears what the last name showed.
        screen.cmbStockist.SelectedItem = "RAJ AGENCIES"
        Assert.Equal({"", "", "", ""}, {screen.txtAddress.Text, screen.txtLandline1.Text, screen.txtLandline2.Text, screen.txtMobile.Text})
    End Sub

    <Fact>
    Public Sub ViewListShowsTheAddressBookThenClosesTheScreen()
        StartOn(Names)
        Dim screen = MyProject.Forms.frmContactList
        screen.Show()
        Dim book As List(Of String) = Nothing
        ' The read callback copies the grid while the report is still open, before the reply
        ' closes it. The columns come out as name, both landlines, mobile, then address.
        Dim shown = Modals(Sub() screen.btnViewList.PerformClick(), read:=Sub(f) book = GridRows(CType(f, frm_DataGridReport).DataGridView1))
        Assert.Equal({"Address Book"}, shown)
        Assert.Equal({"D'SOUZA|0141-222|---|98290|MI ROAD", "MEHTA (JAIPUR)|---|---|---|---"}, book)
        ' Closing the address book also disposes the contact screen that opened it.
        Assert.True(screen.IsDisposed)
    End Sub
End Class
