' Opens reports over the pharmacy's stock, purchase and sales tables by building SQL text from the
' period and detail radio buttons and the month/year picker. Each report button passes its query
' and a title to LoadDataGridReport, then closes and disposes this form. The label caption "Stock"
' turns the purchases button into a current-stock report, and the radio handlers change what the
' picker shows before a button is pressed.
Option Strict Off
Option Explicit On
Friend Class frm_Reports
	Inherits System.Windows.Forms.Form
	
	Private Sub btnPurchases_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPurchases.Click
		' The caption picks the report: "Stock" gives remaining quantity per batch, anything else
		' gives purchase totals from the Stock table.
		If lblCaption.Text = "Stock" Then
			' Day 0 of the next month is the last day of the picked month: month 2 becomes
			' DateSerial(y, 3, 0), the final day of month 2. Month 12 asks for month 13, which
			' rolls into month 1 of the next year before stepping back to the 31st.
			Dim ToDate As Date = DateSerial(Year(DTPicker1.Value), Month(DTPicker1.Value) + 1, 0)
			' Subquery A totals units sold per medicine, batch and expiry. The optional filter
			' below has to be appended before the GROUP BY text that follows.
			Dim query As String = <![CDATA[
    SELECT Medicine, Batch_No as [Batch No], Expiry, Quantity, Rate as [Sale Price], PTR as [Cost Price], Sold, Remaining, [Sale Cost], [Purchase Cost] FROM (    
       Select B.*, IIf(IsNull(A.Sold),'0',A.Sold) AS Sold,
                    (B.Quantity-IIf(IsNull(A.Sold),'0',A.Sold)) AS Remaining,
                    ( (B.Quantity-IIf(IsNull(A.Sold),'0',A.Sold)) * B.Rate) AS [Sale Cost],
                     ( (B.Quantity-IIf(IsNull(A.Sold),'0',A.Sold)) * B.PTR) AS [Purchase Cost]
       FROM
        (
        Select Medicine, Batch, Expiry, SUM(Quantity) AS Sold
        FROM Sale_Details
]]>.Value
			
			If radioMonthly.Checked = True Then
				' Adds Sales as a comma join so sales can be limited to those dated up to the
				' month end. The date is written month-first inside # delimiters, as Access date
				' literals expect.
				query &= ", Sales WHERE Sales.ID=Sale_Details.ID AND Sale_Date <= #" & ToDate.ToString("MM/dd/yyyy") & "#"
			End If
			
			' Subquery B totals units bought per batch, keeps the last rate and PTR, and looks up
			' the medicine name through Medicine_ID. A RIGHT JOIN keeps batches with no sales, and
			' the IIf(IsNull) terms above then count them as 0 sold.
			query &= <![CDATA[        GROUP BY Medicine, Batch, Expiry
        ) AS A
        RIGHT JOIN 
        (
        Select Medicine.Medicine, Current_Stock.Batch_No, Current_Stock.Expiry, Current_Stock.Quantity, Current_Stock.Rate, Current_Stock.PTR
        FROM Medicine, 
                    (
                    SELECT Medicine_ID, Batch_No, Expiry, SUM(No_of_Unit) as Quantity, Last(Rate) as Rate, Last(PTR) as PTR
                     FROM Stock
]]>.Value
			
			If radioMonthly.Checked = True Then
				' Monthly mode counts only stock received up to the same month end, so stock and
				' sales are cut off at one date.
				query &= " WHERE Stock.On_Date <= #" & ToDate.ToString("MM/dd/yyyy") & "#"
			End If
			
			' Drops batches with no units and batches that are fully sold, then lists the ones
			' closest to running out first.
			query &= <![CDATA[        GROUP BY Stock.Medicine_ID, Stock.Batch_No, Stock.Expiry
                    ) AS Current_Stock
            WHERE Current_Stock.Medicine_ID = Medicine.ID
        ) AS B
        ON A.Medicine = B.Medicine AND A.Batch = B.Batch_No AND A.Expiry=B.Expiry
    ) AS C WHERE
           Quantity <> 0 AND (Quantity-Sold) <> 0
        ORDER BY (Quantity-Sold) ASC
        ]]>.Value
			
			
			' The title date is the month end in monthly mode and today otherwise, matching the
			' unfiltered yearly query.
			LoadDataGridReport(query, "Current Stock as on " & If(radioMonthly.Checked, ToDate, Today).ToString("dd-MMM-yyyy"), 9)
			Me.Close()
			Me.Dispose()
		Else
			' For purchases, monthly detail lists each Stock row with its medicine. Monthly
			' summary groups by stockist. Yearly detail groups by month and stockist, and yearly
			' summary by month alone. Month and year numbers from the picker go straight into the
			' SQL text.
			If radioMonthly.Checked = True Then
				If radioDetailed.Checked = True Then
					LoadDataGridReport("Select " & Format_date("Stock.On_Date") & " As [Purchase Date], Medicine.Medicine, Medicine.Company, Stock.Batch_No, Stock.Expiry, Stock.Rate, Stock.PTR, Stock.No_of_Unit, Stock.Stockist " & " FROM Medicine, Stock " & " WHERE Medicine.ID=Stock.Medicine_ID and " & " Month(Stock.On_Date)=" & Month(DTPicker1.Value) & " and Year(Stock.On_Date)=" & Year(DTPicker1.Value) & " ORDER BY On_Date", "Medicine Purchase For Year " & Year(DTPicker1.Value) & " Month " & MonthName(Month(DTPicker1.Value)), 0)
				Else
					LoadDataGridReport("Select Stock.Stockist, SUM(Stock.Rate * Stock.No_of_Unit) as [Sale Rate] , " & "SUM(Stock.PTR * Stock.No_of_Unit) as [Purchase Rate] " & " FROM Stock " & " WHERE" & " Month(Stock.On_Date)=" & Month(DTPicker1.Value) & " and Year(Stock.On_Date)=" & Year(DTPicker1.Value) & " GROUP BY Stockist ORDER BY Stockist", "Medicine Purchase For Year " & Year(DTPicker1.Value) & " Month " & MonthName(Month(DTPicker1.Value)), 0)
				End If
			Else
				If radioDetailed.Checked = True Then
					LoadDataGridReport("Select MonthName(Month(On_Date)) as [MONTH], Stock.Stockist, SUM(Stock.Rate * Stock.No_of_Unit) AS [Sale Rate], " & "SUM(Stock.PTR * Stock.No_of_Unit) AS [Purchase Rate] " & " FROM Stock " & " WHERE Year(Stock.On_Date)=" & Year(DTPicker1.Value) & " " & "GROUP BY Month(On_Date), Year(On_Date), Stockist " & " ORDER BY Month(On_Date) ASC", "Medicine Purchase For Year " & Year(DTPicker1.Value), 0)
				Else
					LoadDataGridReport("Select MonthName(Month(On_Date)) as [MONTH], " & "SUM(Stock.Rate * Stock.No_of_Unit) AS [Sale Rate], SUM(Stock.PTR * Stock.No_of_Unit) AS [Purchase Rate] " & " FROM Stock " & " WHERE Year(Stock.On_Date)=" & Year(DTPicker1.Value) & " " & "GROUP BY Month(On_Date), Year(On_Date)" & " " & " ORDER BY Month(On_Date) ASC", "Medicine Purchase For Year: " & Year(DTPicker1.Value), 0)
				End If
			End If
			Me.Close()
			Me.Dispose()
		End If
	End Sub
	
	Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
		Me.Dispose()
		Me.Close()
	End Sub
	
	Private Sub radioYearly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioYearly.CheckedChanged
		' Yearly stock has no date filter, so the picker is hidden. Other reports keep it but show
		' only the year.
		If radioYearly.Checked = True Then
			If lblCaption.Text = "Stock" Then
				lblDate.Visible = False
				DTPicker1.Visible = False
			Else
				lblDate.Text = "Select Year"
				DTPicker1.CustomFormat = "yyyy"
			End If
		End If	
	End Sub
	
	Private Sub radioMonthly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioMonthly.CheckedChanged
		' Shows the picker again because it may have been hidden by the yearly stock case.
		If radioMonthly.Checked = True Then
			lblDate.Visible = True
			DTPicker1.Visible = True
			lblDate.Text = "Month/Year"
			DTPicker1.CustomFormat = "MMM - yyyy"
		End If
	End Sub
	
	
	Private Sub btnSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSales.Click
		' Monthly detail gives one row per sold line. Monthly summary gives one row per bill, with
		' S_Details summing cost and purchase cost by bill ID before the join. Yearly gives one
		' row per month.
		If radioMonthly.Checked = True Then
			If radioDetailed.Checked = True Then
				LoadDataGridReport("Select Sales.ID As [Bill No], " & Format_date("Sale_Date") & " As [Bill Date], Customer_Name, Doctor_Name, Medicine, " & "Batch, Expiry, Quantity, Cost as [Sales Price], Purchase_Cost as [Purchase Price], (Cost-Purchase_Cost) as Profit " & " FROM Sales, Sale_Details  " & " WHERE Sales.ID=Sale_Details.ID and " & " Month(Sale_Date)=" & Month(DTPicker1.Value) & " and Year(Sale_Date)=" & Year(DTPicker1.Value) & " ORDER BY Sale_Date", "Detailed Sales For Year " & Year(DTPicker1.Value) & " Month " & MonthName(Month(DTPicker1.Value)), 10)
			Else
				LoadDataGridReport("Select Sales.ID As [Bill No], " & Format_date("Sale_Date") & " As [Bill Date], Customer_Name, Doctor_Name, S_Details.Total as [Sales Price], S_Details.CostPrice as [Purchase Price], (S_Details.Total-S_Details.CostPrice) as Profit " & "  FROM Sales, (SELECT ID, SUM(Cost) AS Total, SUM(Purchase_Cost) as [CostPrice] from Sale_Details GROUP BY ID) as S_Details " & " WHERE Sales.ID=S_Details.ID and " & " Month(Sale_Date)=" & Month(DTPicker1.Value) & " and Year(Sale_Date)=" & Year(DTPicker1.Value) & " ORDER BY Sale_Date, Sales.ID ASC", "Summary Sales For Year " & Year(DTPicker1.Value) & " Month " & MonthName(Month(DTPicker1.Value)), 6)
			End If
		Else
			LoadDataGridReport("Select MonthName(Month(Sale_Date)) As [Month], SUM(Cost) as [Sales Price], SUM(Purchase_Cost) as [Purchase Price], (SUM(Cost)-SUM(Purchase_Cost)) as Profit " & " FROM Sales, Sale_Details  " & " WHERE Sales.ID=Sale_Details.ID and" & " Year(Sale_Date)=" & Year(DTPicker1.Value) & " GROUP by Month(Sale_Date) " & " ORDER BY Month(Sale_Date) ASC", "Medicine Sales For Year: " & Year(DTPicker1.Value), 3)
		End If
		Me.Close()
		Me.Dispose()
	End Sub
	
	Private Sub btnH1Sales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnH1Sales.Click
		' Same shapes as the sales report, but only medicines flagged IsH1 are counted, matched to
		' Medicine by name rather than by ID.
		If radioMonthly.Checked = True Then
			If radioDetailed.Checked = True Then
				LoadDataGridReport("Select Sales.ID As [Bill No], " & Format_date("Sale_Date") & " As [Bill Date], Customer_Name, Doctor_Name, Sale_Details.Medicine, Sale_Details.Batch, Sale_Details.Expiry, Quantity, Cost as [Sales Price], Purchase_Cost as [Purchase Price], (Cost-Purchase_Cost) as Profit " & " FROM Sales, Sale_Details, Medicine  " & " WHERE Sales.ID=Sale_Details.ID and Medicine.Medicine=Sale_Details.Medicine and Medicine.IsH1 = True and " & " Month(Sale_Date)=" & Month(DTPicker1.Value) & " and Year(Sale_Date)=" & Year(DTPicker1.Value) & " ORDER BY Sale_Date", "Detailed Sales For Year " & Year(DTPicker1.Value) & " Month " & MonthName(Month(DTPicker1.Value)), 10)
			Else
				' Besides the month filter, sales dated before the fixed literal in the WHERE
				' clause are left out.
				LoadDataGridReport("Select Sales.ID As [Bill No], " & Format_date("Sale_Date") & " As [Bill Date], Customer_Name, Doctor_Name, Sale_Price as [Sale Price], Cost_Price as [Cost Price], (Sale_Price-Cost_Price) as Profit  FROM Sales, (SELECT Sale_Details.ID, SUM(Cost) AS [Sale_Price], SUM(Purchase_Cost) as [Cost_Price] from Sale_Details, Medicine where Medicine.Medicine=Sale_Details.Medicine and Medicine.IsH1 = True GROUP BY Sale_Details.ID) as S_Details " & " WHERE Sales.ID=S_Details.ID and " & " Sale_Date >= #3/1/2014# AND Month(Sale_Date)=" & Month(DTPicker1.Value) & " and Year(Sale_Date)=" & Year(DTPicker1.Value) & " ORDER BY Sale_Date, Sales.ID ASC", "Summary Sales For Year " & Year(DTPicker1.Value) & " Month " & MonthName(Month(DTPicker1.Value)), 6)
			End If
		Else
			' The yearly H1 totals also leave out sales before that fixed date, so months before
			' it show no rows.
			LoadDataGridReport("Select MonthName(Month(Sale_Date)) As [Month], SUM(Cost) as [Total Sale Price], SUM(Purchase_Cost) as [Total Cost Price], (SUM(Cost)-SUM(Purchase_Cost)) as Profit" & " FROM Sales, Sale_Details, Medicine  " & " WHERE Sale_Date >= #3/1/2014# AND Sales.ID=Sale_Details.ID and" & " Year(Sale_Date)=" & Year(DTPicker1.Value) & " and Medicine.Medicine=Sale_Details.Medicine and Medicine.IsH1 = True " & " GROUP by Month(Sale_Date) " & " ORDER BY Month(Sale_Date) ASC", "Medicine Sales For Year: " & Year(DTPicker1.Value), 3)
		End If
		Me.Close()
		Me.Dispose()
	End Sub
End Class
