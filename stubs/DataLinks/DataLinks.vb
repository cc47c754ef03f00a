' Stand-in for MSDASC.DataLinks (the data-link dialog) and ADODB.Connection, with what
' DatabaseLibrary.ReSetConnectionString uses: PromptNew asks for a connection string in a small
' dialog and returns a Connection holding it; Cancel returns Nothing.
Namespace ADODB
    Public Class Connection
        Public Property ConnectionString As String = ""
    End Class
End Namespace

Namespace MSDASC
    Public Class DataLinks
        Public Function PromptNew() As ADODB.Connection
            Using Dlg As New Form, Txt As New TextBox, CmdOK As New Button, CmdCancel As New Button
                Dlg.Text = "Data Link Properties"
                Dlg.FormBorderStyle = FormBorderStyle.FixedDialog
                Dlg.StartPosition = FormStartPosition.CenterScreen
                Dlg.ClientSize = New Size(520, 90)
                Dim Lbl As New Label With {.Text = "Connection string:", .Location = New Point(10, 10), .AutoSize = True}
                Txt.Name = "txtConnectionString"
                Txt.SetBounds(10, 30, 500, 20)
                CmdOK.Text = "OK" : CmdOK.DialogResult = DialogResult.OK : CmdOK.SetBounds(350, 58, 75, 25)
                CmdCancel.Text = "Cancel" : CmdCancel.DialogResult = DialogResult.Cancel : CmdCancel.SetBounds(435, 58, 75, 25)
                Dlg.Controls.AddRange(New Control() {Lbl, Txt, CmdOK, CmdCancel})
                Dlg.AcceptButton = CmdOK
                Dlg.CancelButton = CmdCancel
                If Dlg.ShowDialog() <> DialogResult.OK Then Return Nothing
                Return New ADODB.Connection With {.ConnectionString = Trim(Txt.Text)}
            End Using
        End Function
    End Class
End Namespace
