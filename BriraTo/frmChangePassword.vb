Imports System.Data.OleDb
''' <summary>
''' The signed-in user's own password in P_User, kept with Encrypt_v1 as frmUserCreation stores
''' it. The old password must match the stored one and the new one must be typed twice alike.
''' </summary>
Public Class frmChangePassword

    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        lblUser.Text = Trim(G__CURRENT_UID) & " - " & Trim(G__CURRENT_UNAME)
    End Sub

    Private Sub frmChangePassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> txtRetypePassword.Name Then
            SendKeys.Send("{TAB}")
        ElseIf KeyAscii = Keys.Enter Then
            SaveData()
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        Dim Cn As Object = New OleDbConnection
        Dim MyDS As OleDbCommand

        Cn.ConnectionString = ConString
        Cn.open()

        If Not IsPasswordOfUser(G__CURRENT_UID, txtOldPassword.Text) Then
            MsgBox("Old Password Is Not Correct.", MsgBoxStyle.Critical)
            txtOldPassword.Text = ""
            txtOldPassword.Focus()
            Cn.Close()
            Exit Sub
        ElseIf Trim(txtNewPassword.Text) = "" Then
            MsgBox("User Must Have Password.", MsgBoxStyle.Critical)
            txtNewPassword.Focus()
            Cn.Close()
            Exit Sub
        ElseIf Trim(txtNewPassword.Text) <> Trim(txtRetypePassword.Text) Then
            MsgBox("Password Mismatch.", MsgBoxStyle.Critical)
            txtNewPassword.Focus()
            Cn.Close()
            Exit Sub
        End If

        Try
            MyDS = New OleDbCommand("Update P_User Set Password=? Where U_ID=?", Cn)
            MyDS.Parameters.AddWithValue("?", Encrypt_v1(txtNewPassword.Text))
            MyDS.Parameters.AddWithValue("?", Trim(G__CURRENT_UID))
            MyDS.ExecuteNonQuery()
            Cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Password Not Changed.", MsgBoxStyle.Critical)
            Cn.Close()
            Exit Sub
        End Try
        MsgBox("Password Changed.", MsgBoxStyle.Information)
        ExitPoint()
    End Sub
End Class
