<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.btnContactList = New System.Windows.Forms.Button()
        Me.btnDemandList = New System.Windows.Forms.Button()
        Me.btnReports = New System.Windows.Forms.Button()
        Me.btnStock = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.Location = New System.Drawing.Point(12, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(460, 30)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnContactList
        '
        Me.btnContactList.Location = New System.Drawing.Point(16, 52)
        Me.btnContactList.Name = "btnContactList"
        Me.btnContactList.Size = New System.Drawing.Size(105, 33)
        Me.btnContactList.TabIndex = 1
        Me.btnContactList.Text = "&Contact List"
        Me.btnContactList.UseVisualStyleBackColor = True
        '
        'btnDemandList
        '
        Me.btnDemandList.Location = New System.Drawing.Point(133, 52)
        Me.btnDemandList.Name = "btnDemandList"
        Me.btnDemandList.Size = New System.Drawing.Size(105, 33)
        Me.btnDemandList.TabIndex = 2
        Me.btnDemandList.Text = "&Demand List"
        Me.btnDemandList.UseVisualStyleBackColor = True
        '
        'btnReports
        '
        Me.btnReports.Location = New System.Drawing.Point(250, 52)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(105, 33)
        Me.btnReports.TabIndex = 3
        Me.btnReports.Text = "&Reports"
        Me.btnReports.UseVisualStyleBackColor = True
        '
        'btnStock
        '
        Me.btnStock.Location = New System.Drawing.Point(367, 52)
        Me.btnStock.Name = "btnStock"
        Me.btnStock.Size = New System.Drawing.Size(105, 33)
        Me.btnStock.TabIndex = 4
        Me.btnStock.Text = "&Stock"
        Me.btnStock.UseVisualStyleBackColor = True
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 101)
        Me.Controls.Add(Me.btnStock)
        Me.Controls.Add(Me.btnReports)
        Me.Controls.Add(Me.btnDemandList)
        Me.Controls.Add(Me.btnContactList)
        Me.Controls.Add(Me.lblCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents btnContactList As System.Windows.Forms.Button
    Friend WithEvents btnDemandList As System.Windows.Forms.Button
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents btnStock As System.Windows.Forms.Button
End Class
