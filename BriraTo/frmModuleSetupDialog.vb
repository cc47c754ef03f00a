''' <summary>
''' Lets the user pick a print module and one of its layout fields, shows that field's stored value,
''' and saves an edited value back. Load fills the module list and sets it to Admit Card, which
''' selects that item and fills the field list. Picking a field reads its value through
''' GetPrintSetupEnvironment, and Save writes it through SetPrintSetupEnvironment, both keyed by the
''' field and module names. The displayed item strings serve as those keys.
''' </summary>
Public Class frmModuleSetupDialog
    Public strSource As String
    Public strSubSource As String
    
    Private Sub frmModuleSetupDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        cmbModuleName.Items.Add("Admit Card")
        cmbModuleName.Items.Add("Verification Sheet")
        cmbModuleName.Items.Add("Transfer Certificate")
        cmbModuleName.Text = "Admit Card"
    End Sub

    Private Sub cmbModuleName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModuleName.SelectedValueChanged
        ' Each branch rebuilds the field list for one module, and any other text typed into the
        ' box leaves the list empty.
        If Trim(cmbModuleName.Text) = "Admit Card" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Width Of Card")
            cmbFieldName.Items.Add("Height Of Card")
            cmbFieldName.Items.Add("Nos Of Card Vertical")
            cmbFieldName.Items.Add("Nos Of Card Horizental")
            cmbFieldName.Items.Add("Gaps Between Cards")
            cmbFieldName.Items.Add("Gaps Between Subjects")
            cmbFieldName.Items.Add("Nos Of Subject In A Col")
        ElseIf Trim(cmbModuleName.Text) = "Verification Sheet" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Height Of Title")
            cmbFieldName.Items.Add("Height Of Card")
            cmbFieldName.Items.Add("Gaps Between Cards")
            cmbFieldName.Items.Add("Nos Of Card In A Page")
            cmbFieldName.Items.Add("Gaps Between Subjects")
            cmbFieldName.Items.Add("Nos Of Subject In A Col")
        ElseIf Trim(cmbModuleName.Text) = "Transfer Certificate" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Gaps Between Parts")
        Else
            cmbFieldName.Items.Clear()
        End If
    End Sub

    Private Sub cmbFieldName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFieldName.SelectedValueChanged

        ' The field name comes first and the module name second here.
        txtFieldValue.Text = Trim(GetPrintSetupEnvironment(Trim(cmbFieldName.Text), Trim(cmbModuleName.Text)))
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The value sits between the field and module names in this call.
        SetPrintSetupEnvironment(Trim(cmbFieldName.Text), Trim(txtFieldValue.Text), Trim(cmbModuleName.Text))
    End Sub


End Class
