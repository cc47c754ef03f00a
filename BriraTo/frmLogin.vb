Imports System.Data.OleDb
''' <summary>
''' The log-on: the user id and password are checked against P_User (an active user, the password
''' kept with Encrypt_v1 as frmUserCreation stores it). A wrong one is refused and may be tried again.
''' </summary>
Public Class frmLogin

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim Cn = New OleDbConnection
        Dim Found As Boolean = False
        Cn.ConnectionString = ConString
        Cn.Open()
        Dim Cmd As New OleDbCommand("Select U_ID,U_Name,U_Type,Password From P_User Where U_ID=? And Active='Y'", Cn)
        Cmd.Parameters.AddWithValue("?", Trim(txtUserID.Text))
        Dim Rs As OleDbDataReader = Cmd.ExecuteReader()
        If Rs.Read() Then
            If Trim(Decrypt_v1(Rs.GetString(3))) = Trim(txtPassword.Text) Then
                Found = True
                G__CURRENT_UID = Trim(Rs.GetString(0))
                G__CURRENT_UNAME = Trim(Rs.GetString(1))
                G__CURRENT_UTYPE = Trim(Rs.GetString(2))
            End If
        End If
        Rs.Close()
        Cn.Close()

        If Not Found Then
            MsgBox("Invalid user id or password.", MsgBoxStyle.Critical)
            txtPassword.Text = ""
            txtPassword.Focus()
            Exit Sub
        End If
        IntactTool.AddCoockieEncripted("G__CURRENT_UID", G__CURRENT_UID)
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
