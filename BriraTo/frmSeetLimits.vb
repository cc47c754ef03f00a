' Maintains seat limits per course and category in P_SeetLimits. On load, the form fills the
' course and category combos from active rows and draws the grid. Choosing a course shows its
' description and reloads the grid. Pressing 1 on a grid row copies that row into the edit fields
' and sets modify mode. Ctrl+S or the Save button runs SaveData in the current mode, and Ctrl+D
' runs it as a delete. Each routine opens and closes its own connection from
' DatabaseLibrary.ConString.
Imports System.Data.OleDb
Public Class frmSeetLimits

    ''' <summary>
    ''' Decides which branch SaveData takes. It is set to modify by grid key 1 and switched to
    ''' delete only for the length of a Ctrl+D save.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Built with 652; SaveData reads only its AddNew value, which must be "Y" for any write.
    ''' </summary>
    Dim Perm As PermissionOnCCC = New PermissionOnCCC(652)

    Private Sub frmSeetLimits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDbCommand
        Dim reader As OleDbDataReader
        Dim Mycon As OleDbConnection = New OleDbConnection
        With Mycon
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Me.MdiParent = MDIParent1
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Mycon)
        reader = cmd.ExecuteReader
        While reader.Read
            cmbCourseCode.Items.Add(reader.GetString(0))
        End While
        reader.Close()

        cmd = New OleDbCommand("Select Distinct CategoryName From P_Category Where Active='Y'", Mycon)
        reader = cmd.ExecuteReader
        While reader.Read
            ' Names are trimmed so they match the trimmed category text that SaveData writes and
            ' deletes by.
            cmbCategory.Items.Add(Trim(reader.GetString(0)))
        End While
        cmd = Nothing
        Mycon.Close()
        ' Runs with whatever course text is current and opens its own connection, since Mycon is
        ' already closed.
        FillGrid()

    End Sub

    Private Sub frmSeetLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn And Not (ActiveControl.Name = txtCourseDescription.Name) Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmSeetLimits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer division by &H10000 leaves only the modifier bits: Shift gives 1, Control 2, Alt
        ' 4. Ctrl+S has KeyData &H20000 + 83, which gives 2, so the checks below mean Control
        ' alone.
        Dim Shift As Short = e.KeyData \ &H10000

        ' The down arrow moves focus into the grid at its first column.
        If KeyCode = vbKeyDown Then
            Grid.Col = 0
            Grid.Focus()
        End If

        If KeyCode = vbKeyS And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = vbKeyD And Shift = 2 And Not (ByteOperation = GC__ADDNEW) Then ' for deleting record if record is not added in a batch
            ByteOperation = GC__DELETE
            SaveData()
            ' Returns to modify so that a later Ctrl+S does not delete; SaveData resets it the
            ' same way when the user declines.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Mycon As OleDbConnection = New OleDbConnection
        With Mycon
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Dim cmd As OleDbCommand = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", Mycon)
        ' OleDb binds ? placeholders by position, so the order in which parameters are added
        ' matters, not their names.
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' When the code matches no course, ExecuteScalar gives Nothing, and Trim turns it into an
        ' empty string.
        txtCourseDescription.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing
        Mycon.Close()
        FillGrid()
    End Sub

    Private Sub ttxtNoOfSeets_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoOfSeets.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' If GetDigit hands back KeyAscii as 0, the keystroke is discarded below.
        GetDigit(txtNoOfSeets.Text, KeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii
        If KeyAscii = vbKey1 Then
            ByteOperation = GC__MODIFY
            ' Column 5 holds the category and column 6 the seat count, matching the layout
            ' FillGrid sets.
            cmbCategory.Text = Trim(Grid.TextMatrix(Grid.Row, 5))
            txtNoOfSeets.Text = Grid.TextMatrix(Grid.Row, 6)
            Return
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub FillGrid()
        Dim Mycon As OleDbConnection = New OleDbConnection
        With Mycon
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Dim cmd As OleDbCommand = New OleDbCommand("Select Category,NoOfSeets From P_SeetLimits Where CourseCode=? Order by Category", Mycon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dim reader As OleDbDataReader = cmd.ExecuteReader
        Dim I As Integer = 1
        With Grid
            .Clear()
            ' Five empty, zero-width columns come first, then two left-aligned ("<") visible
            ' columns.
            .FormatString = "|||||<Category|<No of Sheets"
            ' The grid keeps one spare row, which each record fills before another is added. Three
            ' records take Rows from 2 to 5, and the trim below leaves 4, a header plus 3. With no
            ' records the trim leaves only the header, and the selection step is skipped.
            .Rows = 2
            .ColWidth(0) = 0 : .ColWidth(1) = 0 : .ColWidth(2) = 0 : .ColWidth(3) = 0 : .ColWidth(4) = 0
            .ColWidth(5) = 3600 : .ColWidth(6) = 3500

            While reader.Read
                .Col = 5 : .Row = I : .Text = reader.GetString(0)
                .Col = 6 : .Row = I : .Text = reader.GetInt16(1)
                .Rows = .Rows + 1
                I = I + 1
            End While
            .Rows = .Rows - 1
            If .Rows > 1 Then
                ' Selects the whole first data row, from column 0 to the last column.
                .Row = 1 : .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
        Mycon.Close()
    End Sub

    Private Sub SaveData()
        If Not (Perm.AddNew = "Y") Then
            MsgBox("You are not authorised to set seet limits.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Mycon As OleDbConnection = New OleDbConnection
        Dim mycmd As OleDbCommand
        With Mycon
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With

        ' Each validation failure closes the connection before leaving.
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not Be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Mycon.Close()
            Exit Sub
        End If
        If Trim(cmbCategory.Text) = "" Then
            MsgBox("Category Should Not Be Blank", MsgBoxStyle.Critical)
            cmbCategory.Focus()
            Mycon.Close()
            Exit Sub
        End If
        If Trim(txtNoOfSeets.Text) = "" Then
            MsgBox("Number of Sheets Should Not Be Blank", MsgBoxStyle.Critical)
            txtNoOfSeets.Focus()
            Mycon.Close()
            Exit Sub
        End If

        ' Rows are written only when MYQUIT is YES after ShowQuit.
        ShowQuit(ByteOperation)
        If MYQUIT = YES Then
            Dim trn As OleDbTransaction = Mycon.BeginTransaction
            Try
                ' Add and modify both delete any existing course/category row, then insert, so at
                ' most one row per pair comes from here. Because both steps share the transaction,
                ' a failed insert keeps the old row.
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    mycmd = New OleDbCommand("Delete From P_SeetLimits Where CourseCode=? And Category=?", Mycon)
                    mycmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    mycmd.Parameters.Add(New OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    mycmd.Transaction = trn
                    mycmd.ExecuteNonQuery()

                    mycmd = New OleDbCommand("Insert Into P_SeetLimits (CourseCode,Category,NoOfSeets) Values(?,?,?)", Mycon)
                    mycmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    mycmd.Parameters.Add(New OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    mycmd.Parameters.Add(New OleDbParameter("@NoOfSeets", txtNoOfSeets.Text))
                    mycmd.Transaction = trn
                    mycmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    mycmd = New OleDbCommand("Delete From P_SeetLimits Where CourseCode=? And Category=?", Mycon)
                    mycmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    mycmd.Parameters.Add(New OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    mycmd.Transaction = trn
                    mycmd.ExecuteNonQuery()
                End If
                trn.Commit()
                Mycon.Close()
                ' Reloads the grid through its own connection after this one is closed.
                FillGrid()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' Rolls back any delete made before the failure.
                trn.Rollback()
                Mycon.Close()
            End Try
        Else
            ' A declined delete falls back to modify mode.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

End Class
