<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHeaderFooterSetup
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSetupFor = New System.Windows.Forms.Label
        Me.lblSpecialWords = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblSetupFor
        '
        Me.lblSetupFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetupFor.ForeColor = System.Drawing.Color.Purple
        Me.lblSetupFor.Location = New System.Drawing.Point(8, 8)
        Me.lblSetupFor.Name = "lblSetupFor"
        Me.lblSetupFor.Size = New System.Drawing.Size(480, 20)
        Me.lblSetupFor.Text = "Header / Footer Setup For"
        '
        'One caption and one box for each field: the header lines, the footer lines and the two gaps.
        '
        For i As Integer = 0 To FieldNames.Length - 1
            Dim lbl As New System.Windows.Forms.Label
            lbl.ForeColor = System.Drawing.Color.Navy
            lbl.Text = FieldNames(i)
            lbl.Location = New System.Drawing.Point(8, 36 + i * 26)
            lbl.Size = New System.Drawing.Size(85, 20)
            txtField(i) = New System.Windows.Forms.TextBox
            txtField(i).Name = "txt" & FieldNames(i)
            txtField(i).Location = New System.Drawing.Point(95, 34 + i * 26)
            txtField(i).Size = New System.Drawing.Size(If(i < 12, 395, 60), 20)
            txtField(i).TabIndex = i
            If i >= 12 Then AddHandler txtField(i).KeyPress, AddressOf txtGap_KeyPress
            Me.Controls.Add(lbl)
            Me.Controls.Add(txtField(i))
        Next
        '
        'lblSpecialWords
        '
        Me.lblSpecialWords.ForeColor = System.Drawing.Color.Navy
        Me.lblSpecialWords.Location = New System.Drawing.Point(500, 34)
        Me.lblSpecialWords.Name = "lblSpecialWords"
        Me.lblSpecialWords.Size = New System.Drawing.Size(240, 330)
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(530, 380)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(114, 33)
        Me.cmdSave.TabIndex = 20
        Me.cmdSave.Text = "Sa&ve Setting"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(652, 380)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(88, 33)
        Me.cmdExit.TabIndex = 21
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'frmHeaderFooterSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(750, 422)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSetupFor)
        Me.Controls.Add(Me.lblSpecialWords)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmHeaderFooterSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Header / Footer Setup"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblSetupFor As System.Windows.Forms.Label
    Friend WithEvents lblSpecialWords As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend txtField(13) As System.Windows.Forms.TextBox
End Class
