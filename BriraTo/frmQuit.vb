''' <summary>
''' The confirmation that CommonLibrary.ShowQuit opens before a save or delete. G__OPERATION holds
''' the operation (1 add, 2 modify, 3 delete); MYQUIT is set to 1 to go ahead, 0 otherwise.
''' </summary>
Public Class frmQuit

    ' The form is shown again for every question (ShowDialog only hides it), so it is set up
    ' each time it becomes visible.
    Private Sub frmQuit_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        MYQUIT = NO
        Select Case G__OPERATION
            Case GC__ADDNEW
                lblMessage.Text = "Save this record?"
            Case GC__MODIFY
                lblMessage.Text = "Save the changes to this record?"
            Case GC__DELETE
                lblMessage.Text = "Delete this record?"
            Case Else
                lblMessage.Text = "Go ahead?"
        End Select
        cmdNo.Focus()
    End Sub

    Private Sub cmdYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYes.Click
        MYQUIT = YES
        Me.Close()
    End Sub

    Private Sub cmdNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNo.Click
        MYQUIT = NO
        Me.Close()
    End Sub

    Private Sub frmQuit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Esc answers No.
        If e.KeyChar = Chr(27) Then cmdNo_Click(sender, e)
    End Sub
End Class
