<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransportationQuery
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkAll1 = New System.Windows.Forms.CheckBox
        Me.txtRegNoTo = New System.Windows.Forms.TextBox
        Me.txtRegNoFrom = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txtSection = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbPart = New System.Windows.Forms.ComboBox
        Me.txtCourseDescription = New System.Windows.Forms.TextBox
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.txtInstTo = New System.Windows.Forms.TextBox
        Me.txtInstFrom = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbTransportID = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbLocation = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbSessionCode = New System.Windows.Forms.ComboBox
        Me.lblSessionDesc = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdSend = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(-3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(553, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "List of Students Availing Transport"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 174)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(525, 215)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.chkAll1)
        Me.TabPage1.Controls.Add(Me.txtRegNoTo)
        Me.TabPage1.Controls.Add(Me.txtRegNoFrom)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(517, 186)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Registration Wise"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(217, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "------Or------"
        '
        'chkAll1
        '
        Me.chkAll1.AutoSize = True
        Me.chkAll1.ForeColor = System.Drawing.Color.Navy
        Me.chkAll1.Location = New System.Drawing.Point(177, 77)
        Me.chkAll1.Name = "chkAll1"
        Me.chkAll1.Size = New System.Drawing.Size(220, 20)
        Me.chkAll1.TabIndex = 4
        Me.chkAll1.Text = "&All Students of Selected Session"
        Me.chkAll1.UseVisualStyleBackColor = True
        '
        'txtRegNoTo
        '
        Me.txtRegNoTo.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtRegNoTo.Location = New System.Drawing.Point(359, 33)
        Me.txtRegNoTo.Name = "txtRegNoTo"
        Me.txtRegNoTo.Size = New System.Drawing.Size(145, 22)
        Me.txtRegNoTo.TabIndex = 3
        '
        'txtRegNoFrom
        '
        Me.txtRegNoFrom.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtRegNoFrom.Location = New System.Drawing.Point(177, 33)
        Me.txtRegNoFrom.Name = "txtRegNoFrom"
        Me.txtRegNoFrom.Size = New System.Drawing.Size(145, 22)
        Me.txtRegNoFrom.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(328, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "To"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(6, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Registration Number From"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage2.Controls.Add(Me.txtSection)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.cmbPart)
        Me.TabPage2.Controls.Add(Me.txtCourseDescription)
        Me.TabPage2.Controls.Add(Me.cmbCourseCode)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(517, 186)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Course Wise"
        '
        'txtSection
        '
        Me.txtSection.BackColor = System.Drawing.Color.White
        Me.txtSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSection.Location = New System.Drawing.Point(339, 102)
        Me.txtSection.MaxLength = 1
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(37, 22)
        Me.txtSection.TabIndex = 49
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(280, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 16)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Section"
        '
        'cmbPart
        '
        Me.cmbPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(129, 99)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(142, 24)
        Me.cmbPart.TabIndex = 46
        '
        'txtCourseDescription
        '
        Me.txtCourseDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseDescription.Enabled = False
        Me.txtCourseDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCourseDescription.Location = New System.Drawing.Point(277, 68)
        Me.txtCourseDescription.Name = "txtCourseDescription"
        Me.txtCourseDescription.ReadOnly = True
        Me.txtCourseDescription.Size = New System.Drawing.Size(229, 22)
        Me.txtCourseDescription.TabIndex = 47
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(129, 69)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(142, 24)
        Me.cmbCourseCode.TabIndex = 45
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(91, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Part"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(31, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 16)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Select Course"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage4.Controls.Add(Me.txtInstTo)
        Me.TabPage4.Controls.Add(Me.txtInstFrom)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(517, 186)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Transport Charge Due"
        '
        'txtInstTo
        '
        Me.txtInstTo.BackColor = System.Drawing.Color.White
        Me.txtInstTo.Location = New System.Drawing.Point(352, 89)
        Me.txtInstTo.Name = "txtInstTo"
        Me.txtInstTo.Size = New System.Drawing.Size(43, 22)
        Me.txtInstTo.TabIndex = 37
        '
        'txtInstFrom
        '
        Me.txtInstFrom.BackColor = System.Drawing.Color.White
        Me.txtInstFrom.Location = New System.Drawing.Point(184, 89)
        Me.txtInstFrom.Name = "txtInstFrom"
        Me.txtInstFrom.Size = New System.Drawing.Size(43, 22)
        Me.txtInstFrom.TabIndex = 36
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(234, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "To Installment No"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(58, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 16)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "From Installment No"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(42, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(402, 20)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "The Students Who Have Not Payed 'Transport Charges'"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.GroupBox1.Controls.Add(Me.cmbTransportID)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.cmbLocation)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(62, 74)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(439, 83)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Who Are"
        '
        'cmbTransportID
        '
        Me.cmbTransportID.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbTransportID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTransportID.FormattingEnabled = True
        Me.cmbTransportID.ItemHeight = 16
        Me.cmbTransportID.Location = New System.Drawing.Point(218, 53)
        Me.cmbTransportID.MaxLength = 15
        Me.cmbTransportID.Name = "cmbTransportID"
        Me.cmbTransportID.Size = New System.Drawing.Size(171, 24)
        Me.cmbTransportID.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(27, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(185, 16)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Coming From Transport Point "
        '
        'cmbLocation
        '
        Me.cmbLocation.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.ItemHeight = 16
        Me.cmbLocation.Location = New System.Drawing.Point(218, 21)
        Me.cmbLocation.MaxLength = 15
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(171, 24)
        Me.cmbLocation.TabIndex = 30
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(74, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(138, 16)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = " By The Transport - ID"
        '
        'cmbSessionCode
        '
        Me.cmbSessionCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSessionCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSessionCode.ForeColor = System.Drawing.Color.Black
        Me.cmbSessionCode.FormattingEnabled = True
        Me.cmbSessionCode.Location = New System.Drawing.Point(191, 48)
        Me.cmbSessionCode.Name = "cmbSessionCode"
        Me.cmbSessionCode.Size = New System.Drawing.Size(73, 24)
        Me.cmbSessionCode.TabIndex = 23
        '
        'lblSessionDesc
        '
        Me.lblSessionDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSessionDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSessionDesc.ForeColor = System.Drawing.Color.Navy
        Me.lblSessionDesc.Location = New System.Drawing.Point(282, 48)
        Me.lblSessionDesc.Name = "lblSessionDesc"
        Me.lblSessionDesc.Size = New System.Drawing.Size(169, 23)
        Me.lblSessionDesc.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(105, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "In Session"
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.Tan
        Me.cmdSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSend.Location = New System.Drawing.Point(193, 391)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(144, 38)
        Me.cmdSend.TabIndex = 4
        Me.cmdSend.Text = "&Send In MS Excel"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'frmTransportationQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(549, 434)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.cmbSessionCode)
        Me.Controls.Add(Me.lblSessionDesc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransportationQuery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transportaion Query"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmbSessionCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblSessionDesc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents txtRegNoTo As System.Windows.Forms.TextBox
    Friend WithEvents txtRegNoFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkAll1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents txtCourseDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmbCourseCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSection As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbTransportID As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtInstTo As System.Windows.Forms.TextBox
    Friend WithEvents txtInstFrom As System.Windows.Forms.TextBox
End Class
