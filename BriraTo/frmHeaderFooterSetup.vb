''' <summary>
''' Header lines HLine1-7, footer lines FLine1-5 and the gaps after the header and before the
''' footer of a report, kept in the print setup of strSource. strMsgSpecialWorlds lists the
''' placeholders the report replaces in those lines.
''' </summary>
Public Class frmHeaderFooterSetup
    Public strSource As String
    Public strMsgSpecialWorlds As String
    Private ReadOnly FieldNames() As String = {"HLine1", "HLine2", "HLine3", "HLine4", "HLine5", "HLine6", "HLine7", "FLine1", "FLine2", "FLine3", "FLine4", "FLine5", "GapAftHeader", "GapBefFooter"}

    Private Sub frmHeaderFooterSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblSetupFor.Text = "Setup for " & Trim(strSource)
        lblSpecialWords.Text = strMsgSpecialWorlds
        For i As Integer = 0 To FieldNames.Length - 1
            txtField(i).Text = Trim(GetPrintSetupEnvironment(FieldNames(i), Trim(strSource)))
        Next
    End Sub

    Private Sub txtGap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' The gaps are read with Val, so only digits are taken.
        GetDigit(DirectCast(sender, TextBox).Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        For i As Integer = 0 To FieldNames.Length - 1
            Call SetPrintSetupEnvironment(FieldNames(i), txtField(i).Text, Trim(strSource))
        Next
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
