<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Reports
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents btnClose As System.Windows.Forms.Button
	Public WithEvents btnPurchases As System.Windows.Forms.Button
	Public WithEvents lblDate As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents lblCaption As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.btnClose = New System.Windows.Forms.Button()
		Me.btnPurchases = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.radioYearly = New System.Windows.Forms.RadioButton()
		Me.radioMonthly = New System.Windows.Forms.RadioButton()
		Me.DTPicker1 = New System.Windows.Forms.DateTimePicker()
		Me.lblDate = New System.Windows.Forms.Label()
		Me.lblCaption = New System.Windows.Forms.Label()
		Me.btnSales = New System.Windows.Forms.Button()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.radioDetailed = New System.Windows.Forms.RadioButton()
		Me.radioSummary = New System.Windows.Forms.RadioButton()
		Me.btnH1Sales = New System.Windows.Forms.Button()
		Me.Frame1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnClose.Location = New System.Drawing.Point(344, 214)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnClose.Size = New System.Drawing.Size(113, 33)
		Me.btnClose.TabIndex = 11
		Me.btnClose.Text = "Clos&e"
		Me.btnClose.UseVisualStyleBackColor = False
		Me.btnPurchases.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.btnPurchases.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnPurchases.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnPurchases.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnPurchases.Location = New System.Drawing.Point(13, 214)
		Me.btnPurchases.Name = "btnPurchases"
		Me.btnPurchases.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnPurchases.Size = New System.Drawing.Size(105, 33)
		Me.btnPurchases.TabIndex = 8
		Me.btnPurchases.Text = "&Purchases"
		Me.btnPurchases.UseVisualStyleBackColor = False
		Me.Frame1.BackColor = System.Drawing.Color.White
		Me.Frame1.Controls.Add(Me.radioYearly)
		Me.Frame1.Controls.Add(Me.radioMonthly)
		Me.Frame1.Controls.Add(Me.DTPicker1)
		Me.Frame1.Controls.Add(Me.lblDate)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(79, 53)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(313, 94)
		Me.Frame1.TabIndex = 1
		Me.Frame1.TabStop = False
		Me.radioYearly.BackColor = System.Drawing.Color.White
		Me.radioYearly.Cursor = System.Windows.Forms.Cursors.Default
		Me.radioYearly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.radioYearly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.radioYearly.Location = New System.Drawing.Point(159, 21)
		Me.radioYearly.Name = "radioYearly"
		Me.radioYearly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.radioYearly.Size = New System.Drawing.Size(117, 25)
		Me.radioYearly.TabIndex = 3
		Me.radioYearly.Text = "Yearly"
		Me.radioYearly.UseVisualStyleBackColor = False
		Me.radioMonthly.BackColor = System.Drawing.Color.White
		Me.radioMonthly.Checked = True
		Me.radioMonthly.Cursor = System.Windows.Forms.Cursors.Default
		Me.radioMonthly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.radioMonthly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.radioMonthly.Location = New System.Drawing.Point(65, 21)
		Me.radioMonthly.Name = "radioMonthly"
		Me.radioMonthly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.radioMonthly.Size = New System.Drawing.Size(88, 25)
		Me.radioMonthly.TabIndex = 2
		Me.radioMonthly.TabStop = True
		Me.radioMonthly.Text = "Monthly"
		Me.radioMonthly.UseVisualStyleBackColor = False
		Me.DTPicker1.CustomFormat = "MMM - yyyy"
		Me.DTPicker1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.DTPicker1.Location = New System.Drawing.Point(112, 63)
		Me.DTPicker1.Name = "DTPicker1"
		Me.DTPicker1.Size = New System.Drawing.Size(176, 22)
		Me.DTPicker1.TabIndex = 5
		Me.lblDate.BackColor = System.Drawing.Color.White
		Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDate.Location = New System.Drawing.Point(9, 68)
		Me.lblDate.Name = "lblDate"
		Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDate.Size = New System.Drawing.Size(97, 17)
		Me.lblDate.TabIndex = 4
		Me.lblDate.Text = "Year/Month"
		Me.lblCaption.BackColor = System.Drawing.Color.White
		Me.lblCaption.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblCaption.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCaption.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblCaption.Location = New System.Drawing.Point(24, 16)
		Me.lblCaption.Name = "lblCaption"
		Me.lblCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCaption.Size = New System.Drawing.Size(433, 34)
		Me.lblCaption.TabIndex = 0
		Me.lblCaption.Text = "Purchase && Sales Reports"
		Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnSales.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.btnSales.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSales.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSales.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSales.Location = New System.Drawing.Point(123, 214)
		Me.btnSales.Name = "btnSales"
		Me.btnSales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSales.Size = New System.Drawing.Size(105, 33)
		Me.btnSales.TabIndex = 9
		Me.btnSales.Text = "&Sales (All)"
		Me.btnSales.UseVisualStyleBackColor = False
		Me.GroupBox1.Controls.Add(Me.radioDetailed)
		Me.GroupBox1.Controls.Add(Me.radioSummary)
		Me.GroupBox1.Location = New System.Drawing.Point(78, 153)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(313, 45)
		Me.GroupBox1.TabIndex = 11
		Me.GroupBox1.TabStop = False
		Me.radioDetailed.BackColor = System.Drawing.Color.White
		Me.radioDetailed.Cursor = System.Windows.Forms.Cursors.Default
		Me.radioDetailed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.radioDetailed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.radioDetailed.Location = New System.Drawing.Point(160, 14)
		Me.radioDetailed.Name = "radioDetailed"
		Me.radioDetailed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.radioDetailed.Size = New System.Drawing.Size(117, 25)
		Me.radioDetailed.TabIndex = 9
		Me.radioDetailed.Text = "Detailed"
		Me.radioDetailed.UseVisualStyleBackColor = False
		Me.radioSummary.BackColor = System.Drawing.Color.White
		Me.radioSummary.Checked = True
		Me.radioSummary.Cursor = System.Windows.Forms.Cursors.Default
		Me.radioSummary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.radioSummary.ForeColor = System.Drawing.SystemColors.ControlText
		Me.radioSummary.Location = New System.Drawing.Point(66, 14)
		Me.radioSummary.Name = "radioSummary"
		Me.radioSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.radioSummary.Size = New System.Drawing.Size(88, 25)
		Me.radioSummary.TabIndex = 8
		Me.radioSummary.TabStop = True
		Me.radioSummary.Text = "Summary"
		Me.radioSummary.UseVisualStyleBackColor = False
		Me.btnH1Sales.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.btnH1Sales.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnH1Sales.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnH1Sales.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnH1Sales.Location = New System.Drawing.Point(234, 214)
		Me.btnH1Sales.Name = "btnH1Sales"
		Me.btnH1Sales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnH1Sales.Size = New System.Drawing.Size(105, 33)
		Me.btnH1Sales.TabIndex = 10
		Me.btnH1Sales.Text = "Sales (&H1)"
		Me.btnH1Sales.UseVisualStyleBackColor = False
		Me.AcceptButton = Me.btnPurchases
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.CancelButton = Me.btnClose
		Me.ClientSize = New System.Drawing.Size(469, 259)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnH1Sales)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.btnSales)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnPurchases)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.lblCaption)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(238, 197)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm_Reports"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Reports"
		Me.Frame1.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
	Public WithEvents radioYearly As System.Windows.Forms.RadioButton
	Public WithEvents radioMonthly As System.Windows.Forms.RadioButton
	Public WithEvents btnSales As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents radioDetailed As System.Windows.Forms.RadioButton
	Public WithEvents radioSummary As System.Windows.Forms.RadioButton
	Public WithEvents btnH1Sales As System.Windows.Forms.Button
#End Region 
End Class
