''' <summary>
''' Shown modal from the toolbar's Lock: the program takes no input until the signed-in user's
''' password (P_User, kept with Encrypt_v1) is typed. The form cannot be closed before that.
''' </summary>
Public Class frmTerminalLock
    Dim bUnlocked As Boolean

    Private Sub frmTerminalLock_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The default instance is hidden, not disposed, when a modal form closes, so every
        ' showing locks afresh.
        If Me.Visible = True Then
            bUnlocked = False
            txtPassword.Text = ""
            lblUser.Text = Trim(G__CURRENT_UID) & " - " & Trim(G__CURRENT_UNAME)
            txtPassword.Focus()
        End If
    End Sub

    Private Sub frmTerminalLock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only the program's own end (or Windows shutting down) passes a locked terminal.
        If bUnlocked = False And e.CloseReason <> CloseReason.ApplicationExitCall And e.CloseReason <> CloseReason.WindowsShutDown Then e.Cancel = True
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            UnlockTerminal()
        End If
    End Sub

    Private Sub cmdUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnlock.Click
        UnlockTerminal()
    End Sub

    Private Sub UnlockTerminal()
        bUnlocked = IsPasswordOfUser(G__CURRENT_UID, txtPassword.Text)

        If bUnlocked = False Then
            MsgBox("Invalid Password. Terminal Remains Locked.", MsgBoxStyle.Critical)
            txtPassword.Text = ""
            txtPassword.Focus()
            Exit Sub
        End If
        Me.Close()
    End Sub
End Class
