' Lets the user choose the current academic session from the P_Session table and make it the
' program-wide current session. Loading fills the combo with every session code and presets both
' fields from the globals. Picking a code looks up its description. The setup button copies both
' values into the globals and the cookies, then refreshes the menu's session label.
Imports System.Data
Public Class frmJumpToSession
    Private Sub frmJumpToSession_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsCon = New OleDb.OleDbConnection()
        clsCon.ConnectionString = DatabaseLibrary.ConString
        clsCon.open()
        Dim cmdEvent As OleDb.OleDbCommand
        Dim RdrEvent As OleDb.OleDbDataReader
        cmdEvent = New OleDb.OleDbCommand("Select SessionCode From P_Session", clsCon)
        RdrEvent = cmdEvent.ExecuteReader()
        cmbSessionCode.Items.Clear()
        While RdrEvent.Read()
            ' GetByte requires SessionCode to hold a one-byte value from 0 to 255.
            cmbSessionCode.Items.Add(RdrEvent.GetByte(0))
        End While
        cmdEvent = Nothing
        ' The current code is set only after the list is filled, so it can match an item.
        cmbSessionCode.Text = G__CUR_SESSIONCODE
        txtSessionDescription.Text = G__CUR_SESSIONDESC
        clsCon.Close()
    End Sub

    Private Sub frmJumpToSession_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            ' Enter is turned into Tab so that it moves focus to the next control.
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyAscii)

        ' KeyAscii is never reset above, so this only suppresses keys whose character is already
        ' zero.
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        Dim clsCon = New OleDb.OleDbConnection()
        clsCon.ConnectionString = DatabaseLibrary.ConString
        clsCon.open()
        Dim cmd As OleDb.OleDbCommand
        cmd = New OleDb.OleDbCommand("Select SessionDesc From P_Session Where SessionCode=? ", clsCon)

        If Trim(cmbSessionCode.Text) <> "" Then
            ' CByte throws on typed text that is not a whole number from 0 to 255. The ?
            ' placeholder is filled by position, not by name.
            cmd.Parameters.AddWithValue("@SessionCode", CByte(Trim(cmbSessionCode.Text)))
            ' When no row matches, ExecuteScalar returns Nothing and the description becomes
            ' empty.
            txtSessionDescription.Text = Trim(cmd.ExecuteScalar)
        End If

        cmd = Nothing
        clsCon.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub SaveDataGeneral()
        ' Nothing is saved when no code is selected, because the text is then empty.
        If Trim(cmbSessionCode.Text) = "" Then Exit Sub
        G__CUR_SESSIONCODE = CByte(Trim(cmbSessionCode.Text))
        G__CUR_SESSIONDESC = Trim(txtSessionDescription.Text)
        DatabaseLibrary.IntactTool.AddCoockieEncripted("G__CUR_SESSIONCODE", Trim(cmbSessionCode.Text))
        DatabaseLibrary.IntactTool.AddCoockieEncripted("G__CUR_SESSIONDESC", Trim(txtSessionDescription.Text))
        ' For code 5 with description Spring, the label reads "Academic Session : Spring (5)".
        My.Forms.frmMenu.lblSession.Text = "Academic Session : " & Trim(G__CUR_SESSIONDESC) & " (" & G__CUR_SESSIONCODE & ")"

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdGeneralSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGeneralSetup.Click
        SaveDataGeneral()
    End Sub
End Class
