<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormType))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFormTypeCode = New System.Windows.Forms.TextBox
        Me.txtFormTypeDescription = New System.Windows.Forms.TextBox
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.txtFormNoPrefix = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkInterviewApplicable = New System.Windows.Forms.CheckBox
        Me.grpOparation = New System.Windows.Forms.GroupBox
        Me.txtOperation = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOparation.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(78, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Form Type  Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(78, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Form Type  Description"
        '
        'txtFormTypeCode
        '
        Me.txtFormTypeCode.BackColor = System.Drawing.Color.White
        Me.txtFormTypeCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormTypeCode.Location = New System.Drawing.Point(232, 75)
        Me.txtFormTypeCode.MaxLength = 5
        Me.txtFormTypeCode.Name = "txtFormTypeCode"
        Me.txtFormTypeCode.Size = New System.Drawing.Size(100, 22)
        Me.txtFormTypeCode.TabIndex = 2
        '
        'txtFormTypeDescription
        '
        Me.txtFormTypeDescription.BackColor = System.Drawing.Color.White
        Me.txtFormTypeDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormTypeDescription.Location = New System.Drawing.Point(232, 109)
        Me.txtFormTypeDescription.MaxLength = 20
        Me.txtFormTypeDescription.Name = "txtFormTypeDescription"
        Me.txtFormTypeDescription.Size = New System.Drawing.Size(205, 22)
        Me.txtFormTypeDescription.TabIndex = 3
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Navy
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(107, -1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(386, 60)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Form Type Setting"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(-1, 260)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.Size = New System.Drawing.Size(494, 140)
        Me.Grid.TabIndex = 7
        '
        'txtFormNoPrefix
        '
        Me.txtFormNoPrefix.BackColor = System.Drawing.Color.White
        Me.txtFormNoPrefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormNoPrefix.Location = New System.Drawing.Point(232, 144)
        Me.txtFormNoPrefix.MaxLength = 15
        Me.txtFormNoPrefix.Name = "txtFormNoPrefix"
        Me.txtFormNoPrefix.Size = New System.Drawing.Size(129, 22)
        Me.txtFormNoPrefix.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(78, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Form Number Prefix"
        '
        'txtAmount
        '
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.Location = New System.Drawing.Point(232, 172)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(129, 22)
        Me.txtAmount.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(78, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Amount "
        '
        'chkInterviewApplicable
        '
        Me.chkInterviewApplicable.AutoSize = True
        Me.chkInterviewApplicable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInterviewApplicable.ForeColor = System.Drawing.Color.Navy
        Me.chkInterviewApplicable.Location = New System.Drawing.Point(81, 206)
        Me.chkInterviewApplicable.Name = "chkInterviewApplicable"
        Me.chkInterviewApplicable.Size = New System.Drawing.Size(289, 20)
        Me.chkInterviewApplicable.TabIndex = 6
        Me.chkInterviewApplicable.Text = "Is Test/Counseling Applicable On This Form"
        Me.chkInterviewApplicable.UseVisualStyleBackColor = True
        '
        'grpOparation
        '
        Me.grpOparation.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpOparation.Controls.Add(Me.txtOperation)
        Me.grpOparation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOparation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpOparation.Location = New System.Drawing.Point(-1, -1)
        Me.grpOparation.Name = "grpOparation"
        Me.grpOparation.Size = New System.Drawing.Size(108, 60)
        Me.grpOparation.TabIndex = 41
        Me.grpOparation.TabStop = False
        Me.grpOparation.Text = "Operation"
        '
        'txtOperation
        '
        Me.txtOperation.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOperation.Location = New System.Drawing.Point(3, 18)
        Me.txtOperation.Name = "txtOperation"
        Me.txtOperation.Size = New System.Drawing.Size(99, 27)
        Me.txtOperation.TabIndex = 0
        Me.txtOperation.Text = "NEW"
        Me.txtOperation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.cmdSave.Location = New System.Drawing.Point(376, 198)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(102, 28)
        Me.cmdSave.TabIndex = 93
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'frmFormType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(492, 399)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.grpOparation)
        Me.Controls.Add(Me.chkInterviewApplicable)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFormNoPrefix)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFormTypeDescription)
        Me.Controls.Add(Me.txtFormTypeCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblHeading)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmFormType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form Type Setting"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOparation.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFormTypeCode As System.Windows.Forms.TextBox
    Friend WithEvents txtFormTypeDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents txtFormNoPrefix As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkInterviewApplicable As System.Windows.Forms.CheckBox
    Friend WithEvents grpOparation As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
End Class
