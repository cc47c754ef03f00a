''' <summary>
''' Header lines HLine1-7 and footer lines FLine1-5 of an export, kept in the print setup of
''' strSource. strMsgSpecialWorlds lists the placeholders the export replaces.
''' </summary>
Public Class frmTransferListOfDeductionsSetup
    Public strSource As String
    Public strMsgSpecialWorlds As String
    Private ReadOnly LineNames() As String = {"HLine1", "HLine2", "HLine3", "HLine4", "HLine5", "HLine6", "HLine7", "FLine1", "FLine2", "FLine3", "FLine4", "FLine5"}

    Private Sub frmTransferListOfDeductionsSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblSetupFor.Text = "Setup for " & Trim(strSource)
        lblSpecialWords.Text = strMsgSpecialWorlds
        For i As Integer = 0 To LineNames.Length - 1
            txtLine(i).Text = Trim(GetPrintSetupEnvironment(LineNames(i), Trim(strSource)))
        Next
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        For i As Integer = 0 To LineNames.Length - 1
            Call SetPrintSetupEnvironment(LineNames(i), txtLine(i).Text, Trim(strSource))
        Next
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
