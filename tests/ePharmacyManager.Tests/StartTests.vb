Imports e_Pharmacy_Manager.My

Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensTheDatabaseAndShowsTheSavedStoreName()
        Dim app = MyProject.Application.Info.AssemblyName
        ' The name is saved under the assembly name before the main window loads so that
        ' LoadSettings finds it. Finally deletes it so that other tests start without it.
        SaveSetting(app, "Options", "Name", "SHIV MEDICALS")
        Try
            StartOn("INSERT INTO Contacts (FullName) VALUES ('RAJ AGENCIES')")
            Assert.Equal("SHIV MEDICALS", MyProject.Forms.frm_Main.Text)
            Assert.Equal("SHIV MEDICALS", MyProject.Forms.frm_Main.lblCaption.Text)
            Dim names As New ComboBox
            ' FillCombo reads the column through the connection that the main window opened.
            Module1.FillCombo("FullName", "Contacts", names)
            Assert.Equal({"RAJ AGENCIES"}, names.Items.Cast(Of String))
        Finally
            DeleteSetting(app, "Options", "Name")
        End Try
    End Sub

    <Fact>
    Public Sub EachButtonOpensItsScreenAsNewWhicheverWayTheLastOneWasClosed()
        StartOn("INSERT INTO Demand_List VALUES ('ALPRAZOLAM', 'SUN', 20, 'XYZ PHARMA')")
        Dim main = MyProject.Forms.frm_Main, caption As String = Nothing, demands As New List(Of Integer)
        ' Cancel hides each screen as its title bar's close box does.
        Modals(Sub() main.btnStock.PerformClick(), DialogResult.Cancel)
        Modals(Sub() main.btnReports.PerformClick(), DialogResult.Cancel, Sub(f) caption = CType(f, frm_Reports).lblCaption.Text)
        Assert.Equal("Purchase && Sales Reports", caption) ' shown as "Purchase & Sales Reports"
        For i = 1 To 2
            ' Each opening shows one row, so the second screen starts fresh instead of adding the
            ' rows again to the one closed before.
            Modals(Sub() main.btnDemandList.PerformClick(), DialogResult.Cancel, Sub(f) demands.Add(CType(f, frmDemandList).gridDemand.Rows.Count))
        Next
        Assert.Equal({1, 1}, demands)
    End Sub
End Class

Public Class ReportWindowTests
    <Fact>
    Public Sub ShowsRowsAndTitleWithTheTotalOfEachReport()
        ' Cost is column 1 of the report query, so 1500.5+29.5 gives Total: 1530.00.
        StartOn("INSERT INTO Sale_Details (ID, Medicine, Cost) VALUES (1, 'ALPRAX', 1500.5), (2, 'CROCIN', 29.5)")
        Dim grid As New List(Of String), total As String = Nothing
        Dim read = Sub(f As Form)
                       Dim report = CType(f, frm_DataGridReport)
                       grid = GridRows(report.DataGridView1)
                       total = If(report.lblTotal.Visible, report.lblTotal.Text, "")
                   End Sub
        Dim shown = Modals(Sub() Module1.LoadDataGridReport("Select Medicine, Cost from Sale_Details order by Medicine", "Sales", 1), read:=read)
        Assert.Equal({"Sales"}, shown)
        Assert.Equal({"ALPRAX|1500.5", "CROCIN|29.5"}, grid)
        Assert.Equal("Total: 1530.00", total)
        ' The same window shows the next report, which has no total column.
        shown = Modals(Sub() Module1.LoadDataGridReport("Select Medicine from Sale_Details where ID=2", "Medicines", 0), read:=read)
        Assert.Equal({"Medicines"}, shown)
        Assert.Equal({"CROCIN"}, grid)
        ' With total column 0 the label is hidden, so the read callback records an empty total.
        Assert.Equal("", total)
    End Sub

    <Fact>
    Public Sub SaysNoRecordsFoundAndOpensNoWindowWhenThereAreNoRows()
        StartOn()
        Dim shown = Modals(Sub() Module1.LoadDataGridReport("Select * from Contacts", "Address Book"))
        ' With no rows, the only thing shown is the message box, and no report window opens.
        Assert.Equal({"No Records Found." & Space(30)}, shown)
    End Sub
End Class
