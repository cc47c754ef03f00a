<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferListOfDeductionsSetup
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSetupFor = New System.Windows.Forms.Label
        Me.lblSpecialWords = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblSetupFor.Location = New System.Drawing.Point(8, 8)
        Me.lblSetupFor.Size = New System.Drawing.Size(480, 20)
        Me.lblSetupFor.ForeColor = System.Drawing.Color.Navy
        For i As Integer = 0 To LineNames.Length - 1
            Dim lbl As New System.Windows.Forms.Label
            lbl.Text = LineNames(i)
            lbl.Location = New System.Drawing.Point(8, 36 + i * 26)
            lbl.Size = New System.Drawing.Size(50, 20)
            txtLine(i) = New System.Windows.Forms.TextBox
            txtLine(i).Name = "txt" & LineNames(i)
            txtLine(i).Location = New System.Drawing.Point(60, 34 + i * 26)
            txtLine(i).Size = New System.Drawing.Size(428, 20)
            txtLine(i).TabIndex = i
            Me.Controls.Add(lbl)
            Me.Controls.Add(txtLine(i))
        Next
        Me.lblSpecialWords.Location = New System.Drawing.Point(500, 34)
        Me.lblSpecialWords.Size = New System.Drawing.Size(240, 310)
        Me.cmdSave.Location = New System.Drawing.Point(580, 356)
        Me.cmdSave.Size = New System.Drawing.Size(75, 26)
        Me.cmdSave.TabIndex = 20
        Me.cmdSave.Text = "&Save"
        Me.cmdExit.Location = New System.Drawing.Point(664, 356)
        Me.cmdExit.Size = New System.Drawing.Size(75, 26)
        Me.cmdExit.TabIndex = 21
        Me.cmdExit.Text = "E&xit"
        Me.ClientSize = New System.Drawing.Size(750, 392)
        Me.Controls.Add(Me.lblSetupFor)
        Me.Controls.Add(Me.lblSpecialWords)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmTransferListOfDeductionsSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Header / Footer Setting"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblSetupFor As System.Windows.Forms.Label
    Friend WithEvents lblSpecialWords As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend txtLine(11) As System.Windows.Forms.TextBox
End Class
