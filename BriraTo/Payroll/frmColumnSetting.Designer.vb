<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColumnSetting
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
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.cmdOK = New System.Windows.Forms.Button
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Columns.Add("SeqNo", "Seq. No.")
        Me.Grid.Columns.Add("PayHeadID", "Pay Head ID")
        Me.Grid.Columns.Add("Title", "Title")
        Me.Grid.Columns.Add("ColumnWidth", "Width")
        Me.Grid.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn)
        Me.Grid.Columns(4).HeaderText = "Total"
        Me.Grid.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn)
        Me.Grid.Columns(5).HeaderText = "Show"
        Me.Grid.Columns.Add("PHHeadType", "Type")
        Me.Grid.Columns.Add("Expression", "Expression")
        Me.Grid.Columns(7).Visible = False
        Me.Grid.Columns(1).ReadOnly = True
        Me.Grid.Columns(2).Width = 200
        Me.Grid.Location = New System.Drawing.Point(8, 8)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.Size = New System.Drawing.Size(600, 360)
        Me.Grid.TabIndex = 0
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(528, 376)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 26)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "&OK"
        '
        'frmColumnSetting
        '
        Me.AcceptButton = Me.cmdOK
        Me.ClientSize = New System.Drawing.Size(616, 410)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmColumnSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Column Setting"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents cmdOK As System.Windows.Forms.Button
End Class
