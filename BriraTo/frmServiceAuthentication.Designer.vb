<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServiceAuthentication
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ServiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RegistrationNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AddNew = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Modify = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Del = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Disp = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Prn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PrnDupt = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.lblUserName = New System.Windows.Forms.Label
        Me.cmbUser = New System.Windows.Forms.ComboBox
        Me.cmbSet = New System.Windows.Forms.Button
        Me.cmbExit = New System.Windows.Forms.Button
        Me.cmdDefault = New System.Windows.Forms.Button
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(0, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(838, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Service Authentication"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(91, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Authentication For The User"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Grid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Peru
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check, Me.ServiceNo, Me.RegistrationNo, Me.AddNew, Me.Modify, Me.Del, Me.Disp, Me.Prn, Me.PrnDupt})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.GridColor = System.Drawing.Color.DarkRed
        Me.Grid.Location = New System.Drawing.Point(4, 80)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSalmon
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidth = 4
        Me.Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Grid.ShowEditingIcon = False
        Me.Grid.Size = New System.Drawing.Size(825, 433)
        Me.Grid.TabIndex = 3
        '
        'Check
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.NullValue = False
        Me.Check.DefaultCellStyle = DataGridViewCellStyle4
        Me.Check.HeaderText = "Allowed"
        Me.Check.Name = "Check"
        '
        'ServiceNo
        '
        Me.ServiceNo.HeaderText = "ServiseNo"
        Me.ServiceNo.Name = "ServiceNo"
        Me.ServiceNo.ReadOnly = True
        Me.ServiceNo.Visible = False
        '
        'RegistrationNo
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.NullValue = Nothing
        Me.RegistrationNo.DefaultCellStyle = DataGridViewCellStyle1
        Me.RegistrationNo.HeaderText = "Services"
        Me.RegistrationNo.Name = "RegistrationNo"
        Me.RegistrationNo.ReadOnly = True
        '
        'AddNew
        '
        Me.AddNew.HeaderText = "Add New"
        Me.AddNew.Name = "AddNew"
        Me.AddNew.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AddNew.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Modify
        '
        Me.Modify.HeaderText = "Modify"
        Me.Modify.Name = "Modify"
        Me.Modify.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Modify.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Del
        '
        Me.Del.HeaderText = "Delete"
        Me.Del.Name = "Del"
        Me.Del.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Del.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Disp
        '
        Me.Disp.HeaderText = "Display"
        Me.Disp.Name = "Disp"
        Me.Disp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Disp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Prn
        '
        Me.Prn.HeaderText = "Print"
        Me.Prn.Name = "Prn"
        Me.Prn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Prn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'PrnDupt
        '
        Me.PrnDupt.HeaderText = "Duplicate Print"
        Me.PrnDupt.Name = "PrnDupt"
        Me.PrnDupt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PrnDupt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'lblUserName
        '
        Me.lblUserName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUserName.Location = New System.Drawing.Point(398, 51)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(341, 20)
        Me.lblUserName.TabIndex = 34
        '
        'cmbUser
        '
        Me.cmbUser.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.ItemHeight = 13
        Me.cmbUser.Location = New System.Drawing.Point(297, 50)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(95, 21)
        Me.cmbUser.TabIndex = 2
        '
        'cmbSet
        '
        Me.cmbSet.BackColor = System.Drawing.Color.Tan
        Me.cmbSet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbSet.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSet.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSet.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSet.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSet.Location = New System.Drawing.Point(195, 519)
        Me.cmbSet.Name = "cmbSet"
        Me.cmbSet.Size = New System.Drawing.Size(150, 31)
        Me.cmbSet.TabIndex = 57
        Me.cmbSet.Text = "&Save"
        Me.cmbSet.UseVisualStyleBackColor = False
        '
        'cmbExit
        '
        Me.cmbExit.BackColor = System.Drawing.Color.Tan
        Me.cmbExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbExit.Location = New System.Drawing.Point(507, 519)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(150, 31)
        Me.cmbExit.TabIndex = 58
        Me.cmbExit.Text = "E&xit"
        Me.cmbExit.UseVisualStyleBackColor = False
        '
        'cmdDefault
        '
        Me.cmdDefault.BackColor = System.Drawing.Color.Tan
        Me.cmdDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDefault.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDefault.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDefault.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDefault.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDefault.Location = New System.Drawing.Point(351, 519)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.Size = New System.Drawing.Size(150, 31)
        Me.cmdDefault.TabIndex = 59
        Me.cmdDefault.Text = "&Restore Default"
        Me.cmdDefault.UseVisualStyleBackColor = False
        '
        'frmServiceAuthentication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(833, 562)
        Me.Controls.Add(Me.cmdDefault)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.cmbSet)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.cmbUser)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServiceAuthentication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Service Authentication"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents cmbUser As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSet As System.Windows.Forms.Button
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents cmdDefault As System.Windows.Forms.Button
    Friend WithEvents Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ServiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistrationNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddNew As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Modify As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Del As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Disp As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Prn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PrnDupt As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
