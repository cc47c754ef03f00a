<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangesInTransportationCharge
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDecrease = New System.Windows.Forms.TextBox
        Me.rdbDecrease = New System.Windows.Forms.RadioButton
        Me.txtSetAmt = New System.Windows.Forms.TextBox
        Me.rdbSetAmt = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSubAmt = New System.Windows.Forms.TextBox
        Me.rdbSubAmt = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtAddAmt = New System.Windows.Forms.TextBox
        Me.txtIncrease = New System.Windows.Forms.TextBox
        Me.rdbAddAmt = New System.Windows.Forms.RadioButton
        Me.rdbIncrease = New System.Windows.Forms.RadioButton
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdChange = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(489, 61)
        Me.Panel1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(39, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(413, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Changes In Transportation Charge"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtDecrease)
        Me.GroupBox2.Controls.Add(Me.rdbDecrease)
        Me.GroupBox2.Controls.Add(Me.txtSetAmt)
        Me.GroupBox2.Controls.Add(Me.rdbSetAmt)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtSubAmt)
        Me.GroupBox2.Controls.Add(Me.rdbSubAmt)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtAddAmt)
        Me.GroupBox2.Controls.Add(Me.txtIncrease)
        Me.GroupBox2.Controls.Add(Me.rdbAddAmt)
        Me.GroupBox2.Controls.Add(Me.rdbIncrease)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(9, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(469, 181)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Changes In Transportation Charge"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(145, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 16)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "% of Fixed Amount"
        '
        'txtDecrease
        '
        Me.txtDecrease.Location = New System.Drawing.Point(109, 52)
        Me.txtDecrease.Name = "txtDecrease"
        Me.txtDecrease.Size = New System.Drawing.Size(34, 22)
        Me.txtDecrease.TabIndex = 21
        '
        'rdbDecrease
        '
        Me.rdbDecrease.AutoSize = True
        Me.rdbDecrease.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDecrease.ForeColor = System.Drawing.Color.Navy
        Me.rdbDecrease.Location = New System.Drawing.Point(18, 53)
        Me.rdbDecrease.Name = "rdbDecrease"
        Me.rdbDecrease.Size = New System.Drawing.Size(86, 20)
        Me.rdbDecrease.TabIndex = 20
        Me.rdbDecrease.TabStop = True
        Me.rdbDecrease.Text = "Decrease"
        Me.rdbDecrease.UseVisualStyleBackColor = True
        '
        'txtSetAmt
        '
        Me.txtSetAmt.Location = New System.Drawing.Point(177, 136)
        Me.txtSetAmt.Name = "txtSetAmt"
        Me.txtSetAmt.Size = New System.Drawing.Size(124, 22)
        Me.txtSetAmt.TabIndex = 19
        '
        'rdbSetAmt
        '
        Me.rdbSetAmt.AutoSize = True
        Me.rdbSetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbSetAmt.ForeColor = System.Drawing.Color.Navy
        Me.rdbSetAmt.Location = New System.Drawing.Point(18, 137)
        Me.rdbSetAmt.Name = "rdbSetAmt"
        Me.rdbSetAmt.Size = New System.Drawing.Size(153, 20)
        Me.rdbSetAmt.TabIndex = 17
        Me.rdbSetAmt.TabStop = True
        Me.rdbSetAmt.Text = "Set Fixed Amount Rs."
        Me.rdbSetAmt.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(293, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "From Previous Charges"
        '
        'txtSubAmt
        '
        Me.txtSubAmt.Location = New System.Drawing.Point(163, 107)
        Me.txtSubAmt.Name = "txtSubAmt"
        Me.txtSubAmt.Size = New System.Drawing.Size(124, 22)
        Me.txtSubAmt.TabIndex = 16
        '
        'rdbSubAmt
        '
        Me.rdbSubAmt.AutoSize = True
        Me.rdbSubAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbSubAmt.ForeColor = System.Drawing.Color.Navy
        Me.rdbSubAmt.Location = New System.Drawing.Point(18, 109)
        Me.rdbSubAmt.Name = "rdbSubAmt"
        Me.rdbSubAmt.Size = New System.Drawing.Size(146, 20)
        Me.rdbSubAmt.TabIndex = 14
        Me.rdbSubAmt.TabStop = True
        Me.rdbSubAmt.Text = "Subtract Amount Rs."
        Me.rdbSubAmt.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(269, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "To Previous Charges"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(130, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 16)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "% of Fixed Amount"
        '
        'txtAddAmt
        '
        Me.txtAddAmt.Location = New System.Drawing.Point(139, 79)
        Me.txtAddAmt.Name = "txtAddAmt"
        Me.txtAddAmt.Size = New System.Drawing.Size(124, 22)
        Me.txtAddAmt.TabIndex = 5
        '
        'txtIncrease
        '
        Me.txtIncrease.Location = New System.Drawing.Point(94, 25)
        Me.txtIncrease.Name = "txtIncrease"
        Me.txtIncrease.Size = New System.Drawing.Size(34, 22)
        Me.txtIncrease.TabIndex = 3
        '
        'rdbAddAmt
        '
        Me.rdbAddAmt.AutoSize = True
        Me.rdbAddAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAddAmt.ForeColor = System.Drawing.Color.Navy
        Me.rdbAddAmt.Location = New System.Drawing.Point(18, 81)
        Me.rdbAddAmt.Name = "rdbAddAmt"
        Me.rdbAddAmt.Size = New System.Drawing.Size(122, 20)
        Me.rdbAddAmt.TabIndex = 4
        Me.rdbAddAmt.TabStop = True
        Me.rdbAddAmt.Text = "Add Amount Rs."
        Me.rdbAddAmt.UseVisualStyleBackColor = True
        '
        'rdbIncrease
        '
        Me.rdbIncrease.AutoSize = True
        Me.rdbIncrease.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbIncrease.ForeColor = System.Drawing.Color.Navy
        Me.rdbIncrease.Location = New System.Drawing.Point(18, 26)
        Me.rdbIncrease.Name = "rdbIncrease"
        Me.rdbIncrease.Size = New System.Drawing.Size(78, 20)
        Me.rdbIncrease.TabIndex = 2
        Me.rdbIncrease.TabStop = True
        Me.rdbIncrease.Text = "Increase"
        Me.rdbIncrease.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Tan
        Me.cmdCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdCancel.Location = New System.Drawing.Point(221, 274)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 27)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "E&xit"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdChange
        '
        Me.cmdChange.BackColor = System.Drawing.Color.Tan
        Me.cmdChange.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdChange.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdChange.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdChange.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChange.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdChange.Location = New System.Drawing.Point(140, 274)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.Size = New System.Drawing.Size(75, 27)
        Me.cmdChange.TabIndex = 10
        Me.cmdChange.Text = "&Change"
        Me.cmdChange.UseVisualStyleBackColor = False
        '
        'frmChangesInTransportationCharge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(488, 333)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdChange)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmChangesInTransportationCharge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changes In Transportation Charge"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAddAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtIncrease As System.Windows.Forms.TextBox
    Friend WithEvents rdbAddAmt As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIncrease As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdChange As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDecrease As System.Windows.Forms.TextBox
    Friend WithEvents rdbDecrease As System.Windows.Forms.RadioButton
    Friend WithEvents txtSetAmt As System.Windows.Forms.TextBox
    Friend WithEvents rdbSetAmt As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSubAmt As System.Windows.Forms.TextBox
    Friend WithEvents rdbSubAmt As System.Windows.Forms.RadioButton
End Class
