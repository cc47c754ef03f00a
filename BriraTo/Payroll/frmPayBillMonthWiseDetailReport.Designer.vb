<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayBillMonthWiseDetailReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayBillMonthWiseDetailReport))
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.cmdSetup = New System.Windows.Forms.Button
        Me.cmbExit = New System.Windows.Forms.Button
        Me.PD = New System.Drawing.Printing.PrintDocument
        Me.dtFrom = New System.Windows.Forms.DateTimePicker
        Me.dtTo = New System.Windows.Forms.DateTimePicker
        Me.cmdSelectEmp = New System.Windows.Forms.Button
        Me.cmdColumnSetting = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTitleLine1 = New System.Windows.Forms.TextBox
        Me.txtTitleLine2 = New System.Windows.Forms.TextBox
        Me.chkPageTot = New System.Windows.Forms.CheckBox
        Me.chkGradTot = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmdPrintPreview = New System.Windows.Forms.Button
        Me.cmdPageSetting = New System.Windows.Forms.Button
        Me.cmdPrintReport = New System.Windows.Forms.Button
        Me.cmdSend = New System.Windows.Forms.Button
        Me.Panel3.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(449, 63)
        Me.Panel3.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(45, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 25)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Pay Bill Month Wise Detail Report"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(31, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 16)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "From "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(188, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 16)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "To"
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(343, 69)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        ' The fixed rows and columns were kept in the lost OcxState.
        Me.Grid.Rows = 6
        Me.Grid.Cols = 6
        Me.Grid.FixedRows = 6
        Me.Grid.FixedCols = 6
        Me.Grid.Size = New System.Drawing.Size(93, 45)
        Me.Grid.TabIndex = 75
        '
        'cmdSetup
        '
        Me.cmdSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSetup.Location = New System.Drawing.Point(95, 310)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(155, 28)
        Me.cmdSetup.TabIndex = 9
        Me.cmdSetup.Text = "Report Setting"
        Me.cmdSetup.UseVisualStyleBackColor = False
        '
        'cmbExit
        '
        Me.cmbExit.BackColor = System.Drawing.Color.Tan
        Me.cmbExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.BorderSize = 2
        Me.cmbExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmbExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbExit.Location = New System.Drawing.Point(256, 310)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(102, 28)
        Me.cmbExit.TabIndex = 10
        Me.cmbExit.Text = "E&xit"
        Me.cmbExit.UseVisualStyleBackColor = False
        '
        'dtFrom
        '
        Me.dtFrom.CustomFormat = "MMM yyyy    dd"
        Me.dtFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFrom.Location = New System.Drawing.Point(84, 82)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(98, 22)
        Me.dtFrom.TabIndex = 1
        '
        'dtTo
        '
        Me.dtTo.CustomFormat = "MMM yyyy     dd"
        Me.dtTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTo.Location = New System.Drawing.Point(221, 82)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(96, 22)
        Me.dtTo.TabIndex = 2
        '
        'cmdSelectEmp
        '
        Me.cmdSelectEmp.BackColor = System.Drawing.Color.Tan
        Me.cmdSelectEmp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSelectEmp.FlatAppearance.BorderSize = 2
        Me.cmdSelectEmp.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdSelectEmp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSelectEmp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSelectEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectEmp.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSelectEmp.Location = New System.Drawing.Point(62, 129)
        Me.cmdSelectEmp.Name = "cmdSelectEmp"
        Me.cmdSelectEmp.Size = New System.Drawing.Size(154, 28)
        Me.cmdSelectEmp.TabIndex = 3
        Me.cmdSelectEmp.Text = "Select Employees"
        Me.cmdSelectEmp.UseVisualStyleBackColor = False
        '
        'cmdColumnSetting
        '
        Me.cmdColumnSetting.BackColor = System.Drawing.Color.Tan
        Me.cmdColumnSetting.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdColumnSetting.FlatAppearance.BorderSize = 2
        Me.cmdColumnSetting.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdColumnSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdColumnSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdColumnSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdColumnSetting.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdColumnSetting.Location = New System.Drawing.Point(222, 129)
        Me.cmdColumnSetting.Name = "cmdColumnSetting"
        Me.cmdColumnSetting.Size = New System.Drawing.Size(154, 28)
        Me.cmdColumnSetting.TabIndex = 4
        Me.cmdColumnSetting.Text = "&Column Setting"
        Me.cmdColumnSetting.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(43, 233)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Line:-2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 182)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 16)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "Report Title"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(43, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 16)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Line-1:"
        '
        'txtTitleLine1
        '
        Me.txtTitleLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleLine1.Location = New System.Drawing.Point(96, 204)
        Me.txtTitleLine1.Name = "txtTitleLine1"
        Me.txtTitleLine1.Size = New System.Drawing.Size(317, 22)
        Me.txtTitleLine1.TabIndex = 5
        '
        'txtTitleLine2
        '
        Me.txtTitleLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleLine2.Location = New System.Drawing.Point(96, 233)
        Me.txtTitleLine2.Name = "txtTitleLine2"
        Me.txtTitleLine2.Size = New System.Drawing.Size(317, 22)
        Me.txtTitleLine2.TabIndex = 6
        '
        'chkPageTot
        '
        Me.chkPageTot.AutoSize = True
        Me.chkPageTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPageTot.ForeColor = System.Drawing.Color.Navy
        Me.chkPageTot.Location = New System.Drawing.Point(107, 273)
        Me.chkPageTot.Name = "chkPageTot"
        Me.chkPageTot.Size = New System.Drawing.Size(123, 20)
        Me.chkPageTot.TabIndex = 7
        Me.chkPageTot.Text = "Print Page Total"
        Me.chkPageTot.UseVisualStyleBackColor = True
        '
        'chkGradTot
        '
        Me.chkGradTot.AutoSize = True
        Me.chkGradTot.Checked = True
        Me.chkGradTot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGradTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGradTot.ForeColor = System.Drawing.Color.Navy
        Me.chkGradTot.Location = New System.Drawing.Point(256, 273)
        Me.chkGradTot.Name = "chkGradTot"
        Me.chkGradTot.Size = New System.Drawing.Size(127, 20)
        Me.chkGradTot.TabIndex = 8
        Me.chkGradTot.Text = "Print Grand Total"
        Me.chkGradTot.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdPrintPreview)
        Me.GroupBox3.Controls.Add(Me.cmdPageSetting)
        Me.GroupBox3.Controls.Add(Me.cmdPrintReport)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(36, 355)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(377, 60)
        Me.GroupBox3.TabIndex = 163
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Printer Setting"
        '
        'cmdPrintPreview
        '
        Me.cmdPrintPreview.BackColor = System.Drawing.Color.Tan
        Me.cmdPrintPreview.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintPreview.FlatAppearance.BorderSize = 2
        Me.cmdPrintPreview.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdPrintPreview.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintPreview.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintPreview.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrintPreview.Location = New System.Drawing.Point(128, 21)
        Me.cmdPrintPreview.Name = "cmdPrintPreview"
        Me.cmdPrintPreview.Size = New System.Drawing.Size(116, 28)
        Me.cmdPrintPreview.TabIndex = 12
        Me.cmdPrintPreview.Text = "Print Preview"
        Me.cmdPrintPreview.UseVisualStyleBackColor = False
        '
        'cmdPageSetting
        '
        Me.cmdPageSetting.BackColor = System.Drawing.Color.Tan
        Me.cmdPageSetting.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPageSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPageSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPageSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPageSetting.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPageSetting.Location = New System.Drawing.Point(6, 21)
        Me.cmdPageSetting.Name = "cmdPageSetting"
        Me.cmdPageSetting.Size = New System.Drawing.Size(116, 28)
        Me.cmdPageSetting.TabIndex = 11
        Me.cmdPageSetting.Text = "&Page Setting"
        Me.cmdPageSetting.UseVisualStyleBackColor = False
        '
        'cmdPrintReport
        '
        Me.cmdPrintReport.BackColor = System.Drawing.Color.Tan
        Me.cmdPrintReport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintReport.FlatAppearance.BorderSize = 2
        Me.cmdPrintReport.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdPrintReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintReport.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrintReport.Location = New System.Drawing.Point(250, 21)
        Me.cmdPrintReport.Name = "cmdPrintReport"
        Me.cmdPrintReport.Size = New System.Drawing.Size(116, 28)
        Me.cmdPrintReport.TabIndex = 13
        Me.cmdPrintReport.Text = "&Print"
        Me.cmdPrintReport.UseVisualStyleBackColor = False
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.Tan
        Me.cmdSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSend.Location = New System.Drawing.Point(36, 430)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(377, 28)
        Me.cmdSend.TabIndex = 164
        Me.cmdSend.Text = "Send Details In MS Excel"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'frmPayBillMonthWiseDetailReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(446, 492)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.chkGradTot)
        Me.Controls.Add(Me.chkPageTot)
        Me.Controls.Add(Me.txtTitleLine2)
        Me.Controls.Add(Me.txtTitleLine1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdColumnSetting)
        Me.Controls.Add(Me.cmdSelectEmp)
        Me.Controls.Add(Me.cmdSetup)
        Me.Controls.Add(Me.dtTo)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.dtFrom)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmPayBillMonthWiseDetailReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pay Bill Month Wise Detail Report"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents cmdSetup As System.Windows.Forms.Button
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdSelectEmp As System.Windows.Forms.Button
    Friend WithEvents cmdColumnSetting As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTitleLine1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTitleLine2 As System.Windows.Forms.TextBox
    Friend WithEvents chkPageTot As System.Windows.Forms.CheckBox
    Friend WithEvents chkGradTot As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPrintPreview As System.Windows.Forms.Button
    Friend WithEvents cmdPageSetting As System.Windows.Forms.Button
    Friend WithEvents cmdPrintReport As System.Windows.Forms.Button
    Friend WithEvents cmdSend As System.Windows.Forms.Button
End Class
