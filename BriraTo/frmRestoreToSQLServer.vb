' Restores a SQL Server backup file into a named database, placing its data and log files in a
' folder chosen with the drive and directory controls. The user picks the backup file through a
' file dialog and enters the database name, which is pre-filled when the program runs against SQL
' Server. The restore statements run over a connection to the master database, and the result is
' shown in a message box before the form closes.
Imports System.Data.OleDb
Public Class frmRestoreToSQLServer
    Private Sub frmRestoreToSQLServer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If G__DATABASE_ENV = GC__MSSQLSERVER Then
            txtDatabaseName.Text = G__DATABASENAME
        End If
        lblDatabaseFolder.Text = Dir1.Path
    End Sub

    Private Sub frmRestoreToSQLServer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Escape closes the form, and Enter is re-sent as a Tab keystroke so it moves focus to the
        ' next control.
        Select Case KeyAscii
            Case Keys.Escape
                Call ExitPoint()
            Case Keys.Enter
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
        ' Changing the drive moves the directory list to that drive, and the directory path
        ' becomes the target folder for the restored files.
        Dir1.Path = Drive1.Drive
    End Sub
    Private Sub Dir1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dir1.SelectedIndexChanged
        lblDatabaseFolder.Text = Dir1.Path
    End Sub
    Private Sub CmbOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOpenFile.Click
        FileDialog.ShowDialog()
        lblBackupFile.Text = FileDialog.FileName
    End Sub
    Private Sub CmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRestore.Click
        Call RestoreDataToSQLServer()
    End Sub

    Private Sub RestoreDataToSQLServer()

        Dim l__Connection As Object
        Dim l__Sql As String
        Dim l__DatabaseName As String
        l__Connection = New OleDbConnection

        l__DatabaseName = Trim(txtDatabaseName.Text)
        If Trim(lblBackupFile.Text) = "" Then
            MsgBox("Must Select Backup From File Option", MsgBoxStyle.Critical, "Error...")
            CmbOpenFile.Focus()
            Exit Sub
        End If
        ' Both checks stop before any connection is opened, and they leave the form open with
        ' focus on the missing field.
        If Trim(txtDatabaseName.Text) = "" Then
            MsgBox("Database Name should not be blank.", MsgBoxStyle.Critical, "Error...")
            txtDatabaseName.Focus()
            Exit Sub
        End If

        ' Closing brackets are doubled so the name stays a single identifier, for example a]b
        ' becomes [a]]b].
        Dim l__QuotedName As String = "[" & l__DatabaseName.Replace("]", "]]") & "]"
        ' Single quotes are doubled because these values sit inside SQL string literals, for
        ' example O'Neil becomes O''Neil.
        Dim l__FileName As String = l__DatabaseName.Replace("'", "''")
        Dim l__BackupFile As String = Me.lblBackupFile.Text.Replace("'", "''")
        ' The folder comes from the current Dir1 path, which the label shows.
        Dim l__Folder As String = Dir1.Path.Replace("'", "''")

        ' The connection goes to master, since a database cannot be restored while connections are
        ' using it.
        l__Connection.ConnectionString = (MasterDatabaseConString)
        l__Connection.open()
        Try
            ' This reads the backup's file list and discards the result, so an unreadable backup
            ' fails here, before the restore runs.
            l__Sql = "RESTORE FILELISTONLY FROM DISK = '" & l__BackupFile & "'"
            Dim l__cmd As New OleDb.OleDbCommand(l__Sql, l__Connection)
            l__cmd.ExecuteNonQuery()
            l__cmd = Nothing

            l__Sql = ""
            l__Sql = l__Sql & "RESTORE DATABASE " & l__QuotedName & " "
            l__Sql = l__Sql & "FROM DISK = '" & l__BackupFile & "' "
            ' The backup must contain the logical files OfficeSys_v1_dat and OfficeSys_v1_log.
            ' With folder C:\Data and name Sales, they are moved to C:\Data\Sales.mdf and
            ' C:\Data\Sales.ldf.
            l__Sql = l__Sql & "With Move 'OfficeSys_v1_dat' TO '" & l__Folder & "\" & l__FileName & ".mdf' , "
            l__Sql = l__Sql & "Move 'OfficeSys_v1_log' TO '" & l__Folder & "\" & l__FileName & ".ldf'"
            l__cmd = New OleDb.OleDbCommand(l__Sql, l__Connection)
            l__cmd.ExecuteNonQuery()

            MsgBox("Complete Restoring Database.")
        Catch ex As Exception
            ' The provider's own message is shown first, followed by a generic error box.
            MsgBox(ex.Message)
            MsgBox("Databse restoring error...", MsgBoxStyle.Critical, "Error")
        End Try
        l__Connection.Close()
        Call ExitPoint()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
