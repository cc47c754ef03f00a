Imports System.Data.OleDb
''' <summary>
''' The counterpart of frmRestoreToSQLServer: BACKUP DATABASE through the Master connection into
''' a file of the folder picked in the folder list. frmRestoreToSQLServer restores from that file.
''' </summary>
Public Class frmBackupSQLServer
    Private Sub frmBackupSQLServer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If G__DATABASE_ENV = GC__MSSQLSERVER Then
            txtDatabaseName.Text = G__DATABASENAME
        End If
        txtBackupFile.Text = Trim(txtDatabaseName.Text) & "_" & Format(Now, "ddMMMyyyy") & ".BAK"
        lblDatabaseFolder.Text = Dir1.Path
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form see keys first. Esc closes the form and Enter moves focus to the
    ''' next control.
    ''' </summary>
    Private Sub frmBackupSQLServer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Select Case KeyAscii
            Case vbKeyEscape
                Call ExitPoint()
            Case vbKeyReturn
                SendKeys.Send("{TAB}")
        End Select

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub Drive1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Drive1.SelectedIndexChanged
        Dir1.Path = Drive1.Drive
    End Sub
    Private Sub Dir1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dir1.SelectedIndexChanged
        lblDatabaseFolder.Text = Dir1.Path
    End Sub
    Private Sub CmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBackup.Click
        Call BackupDataOfSQLServer()
    End Sub

    Private Sub BackupDataOfSQLServer()
        Dim l__Connection As Object
        Dim l__Sql As String

        If Trim(txtDatabaseName.Text) = "" Then
            MsgBox("Database Name should not be blank.", MsgBoxStyle.Critical, "Error...")
            txtDatabaseName.Focus()
            Exit Sub
        End If
        If Trim(txtBackupFile.Text) = "" Then
            MsgBox("Backup File Name should not be blank.", MsgBoxStyle.Critical, "Error...")
            txtBackupFile.Focus()
            Exit Sub
        End If
        If Trim(lblDatabaseFolder.Text) = "" Then
            MsgBox("Must Select Backup Folder", MsgBoxStyle.Critical, "Error...")
            Dir1.Focus()
            Exit Sub
        End If

        ' BACKUP takes the database as an identifier and the file as a literal, as RESTORE does in
        ' frmRestoreToSQLServer: a closing bracket is doubled in the name, a quote in the file.
        Dim l__QuotedName As String = "[" & Trim(txtDatabaseName.Text).Replace("]", "]]") & "]"
        Dim l__BackupFile As String = (Trim(lblDatabaseFolder.Text).TrimEnd("\", "/") & "\" & Trim(txtBackupFile.Text)).Replace("'", "''")

        l__Connection = New OleDbConnection
        l__Connection.ConnectionString = (MasterDatabaseConString)
        l__Connection.open()
        Try
            ' WITH INIT writes over a file of the same name instead of appending to it.
            l__Sql = "BACKUP DATABASE " & l__QuotedName & " TO DISK = '" & l__BackupFile & "' WITH INIT"
            Dim l__cmd As New OleDb.OleDbCommand(l__Sql, l__Connection)
            l__cmd.ExecuteNonQuery()
            MsgBox("Complete Backup Of Database.")
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Databse backup error...", MsgBoxStyle.Critical, "Error")
        End Try
        l__Connection.Close()
        Call ExitPoint()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
