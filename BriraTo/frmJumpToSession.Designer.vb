<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJumpToSession
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdGeneralSetup = New System.Windows.Forms.Button
        Me.cmbSessionCode = New System.Windows.Forms.ComboBox
        Me.txtSessionDescription = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.BorderSize = 2
        Me.cmdExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(8, 35)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(102, 28)
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdGeneralSetup
        '
        Me.cmdGeneralSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdGeneralSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.FlatAppearance.BorderSize = 2
        Me.cmdGeneralSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdGeneralSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGeneralSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGeneralSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdGeneralSetup.Location = New System.Drawing.Point(160, 35)
        Me.cmdGeneralSetup.Name = "cmdGeneralSetup"
        Me.cmdGeneralSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdGeneralSetup.TabIndex = 46
        Me.cmdGeneralSetup.Text = "&Set"
        Me.cmdGeneralSetup.UseVisualStyleBackColor = False
        '
        'cmbSessionCode
        '
        Me.cmbSessionCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSessionCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSessionCode.FormattingEnabled = True
        Me.cmbSessionCode.Location = New System.Drawing.Point(8, 5)
        Me.cmbSessionCode.Name = "cmbSessionCode"
        Me.cmbSessionCode.Size = New System.Drawing.Size(64, 24)
        Me.cmbSessionCode.TabIndex = 43
        '
        'txtSessionDescription
        '
        Me.txtSessionDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtSessionDescription.Enabled = False
        Me.txtSessionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSessionDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSessionDescription.Location = New System.Drawing.Point(78, 7)
        Me.txtSessionDescription.Name = "txtSessionDescription"
        Me.txtSessionDescription.Size = New System.Drawing.Size(184, 22)
        Me.txtSessionDescription.TabIndex = 41
        '
        'frmJumpToSession
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(274, 78)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbSessionCode)
        Me.Controls.Add(Me.cmdGeneralSetup)
        Me.Controls.Add(Me.txtSessionDescription)
        Me.Controls.Add(Me.cmdExit)
        Me.KeyPreview = True
        Me.Name = "frmJumpToSession"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jump To Session"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdGeneralSetup As System.Windows.Forms.Button
    Friend WithEvents cmbSessionCode As System.Windows.Forms.ComboBox
    Friend WithEvents txtSessionDescription As System.Windows.Forms.TextBox
End Class
