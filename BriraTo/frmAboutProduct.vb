''' <summary>
''' The product, its version and the licence details that SetLicenseEnv read from License.int at
''' the start (company, licence number, users, expiry). It only shows them.
''' </summary>
Public Class frmAboutProduct

    Private Sub frmAboutProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        lblProduct.Text = My.Application.Info.Title & " " & Trim(G__ISDEMOSTR)
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblProductCode.Text = Trim(G__PRODUCTCODE)
        lblCompany.Text = Trim(G__COMPANYNAME) & vbCrLf & Trim(G__COMPANYADDRESSLINE1) & vbCrLf & Trim(G__COMPANYADDRESSLINE2)
        lblLicenseNo.Text = Trim(G__LICENSENUMBER)
        lblUsers.Text = G__NOOFUSERS
        lblExpiry.Text = Format(G__EXPDATE, "dd-MMM-yyyy")
    End Sub

    Private Sub frmAboutProduct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = vbKeyEscape Then Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
