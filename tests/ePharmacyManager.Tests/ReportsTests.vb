Imports e_Pharmacy_Manager.My

Public Class ReportsTests
    ' Two months of 2024; ALPRAX is the H1 medicine.
    Private Const Shop As String = "INSERT INTO Medicine (Medicine, Company, IsH1) VALUES ('PARACETAMOL', 'CIPLA', 0), ('ALPRAX', 'TORRENT', 1);" &
        "INSERT INTO Stock VALUES (1, 'B1', '12/2026', 100, 12, 9, 'RAJ AGENCIES', '2024-03-05'), (2, 'A1', '06/2026', 20, 30, 20, 'SHAH PHARMA', '2024-03-15'), (1, 'B2', '12/2026', 50, 12, 9, 'MEHTA DISTRIBUTORS', '2024-04-10');" &
        "INSERT INTO Sales VALUES (1, '2024-03-20', 'RAMESH', 'DR SHARMA'), (2, '2024-04-02', 'SURESH', 'DR GUPTA');" &
        "INSERT INTO Sale_Details VALUES (1, 'PARACETAMOL', 'B1', '12/2026', 30, 360, 270), (1, 'ALPRAX', 'A1', '06/2026', 5, 150, 100), (2, 'PARACETAMOL', 'B1', '12/2026', 10, 120, 90)"

    ' Presses a button of the reports screen set to the month (March 2024 unless given) and returns what the report window
    ' showed: its title, its rows and its total, or the message shown instead.
    Private Function Report(ByVal button As Func(Of frm_Reports, Button), Optional ByVal yearly As Boolean = False, Optional ByVal detailed As Boolean = False, Optional ByVal stock As Boolean = False, Optional ByVal month As Date = #3/15/2024#) As List(Of String)
        ' The Stock caption is set before Show so the screen opens in stock mode. The month and
        ' radio buttons are then set on the visible screen.
        Dim screen = MyProject.Forms.frm_Reports
        If stock Then screen.lblCaption.Text = "Stock"
        screen.Show()
        screen.DTPicker1.Value = month
        screen.radioYearly.Checked = yearly
        screen.radioDetailed.Checked = detailed
        Dim shown As New List(Of String)
        ' Modals returns the window titles only after the action ends, while read has already
        ' appended rows and totals. Inserting the titles at index 0 gives the order title, rows,
        ' total.
        shown.InsertRange(0, Modals(Sub() button(screen).PerformClick(), read:=Sub(f)
                                                                               Dim window = TryCast(f, frm_DataGridReport)
                                                                               If window Is Nothing Then Exit Sub
                                                                               shown.AddRange(GridRows(window.DataGridView1))
                                                                               If window.lblTotal.Visible Then shown.Add(window.lblTotal.Text)
                                                                           End Sub))
        ' Every report, or its No Records message, must leave the reports screen disposed.
        Assert.True(screen.IsDisposed)
        Return shown
    End Function

    <Fact>
    Public Sub PurchasesByMonthAndYear()
        StartOn(Shop)
        Dim purchases = Function(s As frm_Reports) s.btnPurchases
        ' The detailed monthly report lists each March purchase. The summary groups them by
        ' stockist.
        Assert.Equal({"Medicine Purchase For Year 2024 Month March", "05-Mar-24|PARACETAMOL|CIPLA|B1|12/2026|12|9|100|RAJ AGENCIES", "15-Mar-24|ALPRAX|TORRENT|A1|06/2026|30|20|20|SHAH PHARMA"}, Report(purchases, detailed:=True))
        Assert.Equal({"Medicine Purchase For Year 2024 Month March", "RAJ AGENCIES|1200|900", "SHAH PHARMA|600|400"}, Report(purchases))
        Assert.Equal({"Medicine Purchase For Year 2024", "March|RAJ AGENCIES|1200|900", "March|SHAH PHARMA|600|400", "April|MEHTA DISTRIBUTORS|600|450"}, Report(purchases, yearly:=True, detailed:=True))
        ' The yearly summary adds up the stockists of each month: March is 1200+600=1800 and
        ' 900+400=1300.
        Assert.Equal({"Medicine Purchase For Year: 2024", "March|1800|1300", "April|600|450"}, Report(purchases, yearly:=True))
    End Sub

    <Fact>
    Public Sub SalesByMonthAndYearWithTotals()
        StartOn(Shop)
        Dim sales = Function(s As frm_Reports) s.btnSales
        ' The last column is the first money column minus the second: 360-270=90 and 150-100=50.
        ' The total adds those to give 140.00.
        Assert.Equal({"Detailed Sales For Year 2024 Month March", "1|20-Mar-24|RAMESH|DR SHARMA|PARACETAMOL|B1|12/2026|30|360|270|90", "1|20-Mar-24|RAMESH|DR SHARMA|ALPRAX|A1|06/2026|5|150|100|50", "Total: 140.00"}, Report(sales, detailed:=True))
        Assert.Equal({"Summary Sales For Year 2024 Month March", "1|20-Mar-24|RAMESH|DR SHARMA|510|370|140", "Total: 140.00"}, Report(sales))
        ' April adds 120-90=30, so the year's total is 170.00.
        Assert.Equal({"Medicine Sales For Year: 2024", "March|510|370|140", "April|120|90|30", "Total: 170.00"}, Report(sales, yearly:=True))
    End Sub

    <Fact>
    Public Sub H1SalesCountOnlyH1MedicinesAndTheSummariesFromMarch2014()
        ' Adds two ALPRAX sales, one on the last day of February 2014 and one on the first day of
        ' March 2014.
        StartOn(Shop & ";INSERT INTO Sales VALUES (3, '2014-02-28', 'MOHAN', 'DR SHARMA'), (4, '2014-03-01', 'SOHAN', 'DR GUPTA');" &
                "INSERT INTO Sale_Details VALUES (3, 'ALPRAX', 'A0', '01/2015', 2, 60, 40), (4, 'ALPRAX', 'A0', '01/2015', 3, 90, 60)")
        Dim h1 = Function(s As frm_Reports) s.btnH1Sales
        ' Only ALPRAX is marked IsH1, so the PARACETAMOL lines of the same sale drop out and the
        ' total is 50.00.
        Assert.Equal({"Detailed Sales For Year 2024 Month March", "1|20-Mar-24|RAMESH|DR SHARMA|ALPRAX|A1|06/2026|5|150|100|50", "Total: 50.00"}, Report(h1, detailed:=True))
        Assert.Equal({"Summary Sales For Year 2024 Month March", "1|20-Mar-24|RAMESH|DR SHARMA|150|100|50", "Total: 50.00"}, Report(h1))
        Assert.Equal({"Medicine Sales For Year: 2024", "March|150|100|50", "Total: 50.00"}, Report(h1, yearly:=True))
        ' The February 2014 sale is left out of the 2014 year. Only March's 90-60=30 is counted.
        Assert.Equal({"Medicine Sales For Year: 2014", "March|90|60|30", "Total: 30.00"}, Report(h1, yearly:=True, month:=#2/1/2014#))
    End Sub

    <Fact>
    Public Sub StockLeftAtTheMonthEndOrInAll()
        StartOn(Shop)
        ' With the Stock caption, the Purchases button values the stock left. Worked example: A1
        ' had 20 and sold 5, leaving 15, and 15×30=450, 15×20=300. B1 had 100 and sold 30, leaving
        ' 70, which is 840 and 630. The total adds the last column: 300+630=930.
        Dim stock = Function(s As frm_Reports) s.btnPurchases
        ' B2 comes in April and 10 of B1 go in April, so neither counts at the end of March.
        Assert.Equal({"Current Stock as on 31-Mar-2024", "ALPRAX|A1|06/2026|20|30|20|5|15|450|300", "PARACETAMOL|B1|12/2026|100|12|9|30|70|840|630", "Total: 930.00"}, Report(stock, stock:=True))
        ' All of it is the stock left today, whatever month the hidden picker holds.
        Assert.Equal({"Current Stock as on " & Today.ToString("dd-MMM-yyyy"), "ALPRAX|A1|06/2026|20|30|20|5|15|450|300", "PARACETAMOL|B2|12/2026|50|12|9|0|50|600|450", "PARACETAMOL|B1|12/2026|100|12|9|40|60|720|540", "Total: 1290.00"}, Report(stock, yearly:=True, stock:=True))
    End Sub

    <Fact>
    Public Sub YearlyStockHidesTheDatePicker()
        StartOn()
        Dim screen = MyProject.Forms.frm_Reports
        screen.lblCaption.Text = "Stock"
        screen.Show()
        screen.radioYearly.Checked = True
        ' Choosing yearly stock hides the picker, and going back to monthly shows it again.
        Assert.False(screen.DTPicker1.Visible)
        screen.radioMonthly.Checked = True
        Assert.True(screen.DTPicker1.Visible)
    End Sub

    <Fact>
    Public Sub AMonthWithNothingSaysNoRecordsFound()
        StartOn(Shop)
        ' The message includes 30 trailing spaces, so the comparison must include them too.
        Assert.Equal({"No Records Found." & Space(30)}, Report(Function(s) s.btnSales, month:=#5/1/2024#))
    End Sub
End Class
