<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSession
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSession))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSessionCode = New System.Windows.Forms.TextBox
        Me.txtSessionDescription = New System.Windows.Forms.TextBox
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbExit = New System.Windows.Forms.Button
        Me.grpNewSession = New System.Windows.Forms.GroupBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.chkCurrent = New System.Windows.Forms.CheckBox
        Me.chkFee = New System.Windows.Forms.CheckBox
        Me.chkStud = New System.Windows.Forms.CheckBox
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpNewSession.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(25, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Session Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(25, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Session Description"
        '
        'txtSessionCode
        '
        Me.txtSessionCode.BackColor = System.Drawing.Color.White
        Me.txtSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSessionCode.Location = New System.Drawing.Point(159, 65)
        Me.txtSessionCode.MaxLength = 2
        Me.txtSessionCode.Name = "txtSessionCode"
        Me.txtSessionCode.Size = New System.Drawing.Size(68, 22)
        Me.txtSessionCode.TabIndex = 2
        '
        'txtSessionDescription
        '
        Me.txtSessionDescription.BackColor = System.Drawing.Color.White
        Me.txtSessionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSessionDescription.Location = New System.Drawing.Point(159, 99)
        Me.txtSessionDescription.MaxLength = 12
        Me.txtSessionDescription.Name = "txtSessionDescription"
        Me.txtSessionDescription.Size = New System.Drawing.Size(205, 22)
        Me.txtSessionDescription.TabIndex = 3
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(13, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(351, 46)
        Me.lblHeading.TabIndex = 13
        Me.lblHeading.Text = "Academic Session Creation"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(-1, 231)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.Size = New System.Drawing.Size(386, 147)
        Me.Grid.TabIndex = 14
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmbExit)
        Me.Panel1.Location = New System.Drawing.Point(-1, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(389, 85)
        Me.Panel1.TabIndex = 15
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
        Me.cmbExit.Location = New System.Drawing.Point(262, 9)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(102, 28)
        Me.cmbExit.TabIndex = 22
        Me.cmbExit.Text = "E&xit"
        Me.cmbExit.UseVisualStyleBackColor = False
        '
        'grpNewSession
        '
        Me.grpNewSession.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.grpNewSession.Controls.Add(Me.cmdSave)
        Me.grpNewSession.Controls.Add(Me.chkCurrent)
        Me.grpNewSession.Controls.Add(Me.chkFee)
        Me.grpNewSession.Controls.Add(Me.chkStud)
        Me.grpNewSession.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNewSession.ForeColor = System.Drawing.Color.Navy
        Me.grpNewSession.Location = New System.Drawing.Point(-1, 127)
        Me.grpNewSession.Name = "grpNewSession"
        Me.grpNewSession.Size = New System.Drawing.Size(386, 104)
        Me.grpNewSession.TabIndex = 16
        Me.grpNewSession.TabStop = False
        Me.grpNewSession.Text = "In This New Session Creation"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.BorderSize = 2
        Me.cmdSave.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(263, 65)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(102, 28)
        Me.cmdSave.TabIndex = 21
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'chkCurrent
        '
        Me.chkCurrent.AutoSize = True
        Me.chkCurrent.Checked = True
        Me.chkCurrent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCurrent.ForeColor = System.Drawing.Color.Navy
        Me.chkCurrent.Location = New System.Drawing.Point(29, 65)
        Me.chkCurrent.Name = "chkCurrent"
        Me.chkCurrent.Size = New System.Drawing.Size(170, 20)
        Me.chkCurrent.TabIndex = 2
        Me.chkCurrent.Text = "Make It Current Session."
        Me.chkCurrent.UseVisualStyleBackColor = True
        '
        'chkFee
        '
        Me.chkFee.AutoSize = True
        Me.chkFee.Checked = True
        Me.chkFee.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFee.ForeColor = System.Drawing.Color.Navy
        Me.chkFee.Location = New System.Drawing.Point(29, 42)
        Me.chkFee.Name = "chkFee"
        Me.chkFee.Size = New System.Drawing.Size(316, 20)
        Me.chkFee.TabIndex = 1
        Me.chkFee.Text = "Set All Fee Structure Same As Previous Session."
        Me.chkFee.UseVisualStyleBackColor = True
        '
        'chkStud
        '
        Me.chkStud.AutoSize = True
        Me.chkStud.Enabled = False
        Me.chkStud.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStud.ForeColor = System.Drawing.Color.Navy
        Me.chkStud.Location = New System.Drawing.Point(29, 19)
        Me.chkStud.Name = "chkStud"
        Me.chkStud.Size = New System.Drawing.Size(321, 20)
        Me.chkStud.TabIndex = 0
        Me.chkStud.Text = "Upgrade All Students In Their Next Part of Course."
        Me.chkStud.UseVisualStyleBackColor = True
        '
        'frmSession
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(385, 380)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpNewSession)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.txtSessionDescription)
        Me.Controls.Add(Me.txtSessionCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmSession"
        Me.Opacity = 0.5
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Academic Session"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.grpNewSession.ResumeLayout(False)
        Me.grpNewSession.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSessionCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSessionDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpNewSession As System.Windows.Forms.GroupBox
    Friend WithEvents chkCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents chkFee As System.Windows.Forms.CheckBox
    Friend WithEvents chkStud As System.Windows.Forms.CheckBox
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
End Class
