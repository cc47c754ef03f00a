' Maintains the list of required documents for each course in P_RequiredDocument. Loading fills
' the course list, and picking a course shows its description and fills the grid with that
' course's documents. A grid row (key "1"), or a serial number in add mode that already exists, is
' loaded by PrintData and switches the form into modify mode. SaveData checks the Perm flags,
' validates and writes one insert, update or delete in a transaction, then reopens the form in add
' mode. ByteOperation is the shared mode that steers PrintData, SaveData and the key handlers.
Imports System.Data.OleDb
Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms.Form
Public Class frmRequiredDocument
    ''' <summary>
    ''' Load reads this mode to choose the heading, so it must be set before the form is shown.
    ''' PrintData, SaveData and the key handlers both read and change it.
    ''' </summary>
    Public ByteOperation As Byte     '1 ->Add 2 ->Modify 3 ->Delete 
    ''' <summary>
    ''' Flags read from this object (AddNew, Modify, Delete, Display) are each compared with "Y"
    ''' before the matching action runs.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(410)
    Private Sub frmRequiredDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dbcon As New OleDbConnection
        dbcon.ConnectionString = (ConString)
        dbcon.open()
        Me.MdiParent = MDIParent1
        ' Defaults the active flag to "Yes", which SaveData stores as ShowLock 1.
        cmbYesNo.Text = "Yes"
        Dim cmd As OleDbCommand  '@ SELECTING ALL THE COURSE VALUE
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", dbcon)
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        While dr.Read = True
            cmbCourseCode.Items.Add(dr.GetString(0))
        End While
        If ByteOperation = GC__ADDNEW Then lblHeading.Text = "Add Required Document In Course"
        ' Filters on whatever text the course combo holds at this point, so the grid shows only
        ' matching rows.
        Call FillGrid()
        dbcon.Close()
    End Sub


    Private Sub frmRequiredDocument_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim k As Short
        k = Asc(e.KeyChar)
        If k = Keys.Escape Then
            Call ExitPoint()
        ElseIf k = Keys.Enter And Not Me.ActiveControl.Name = txtDocumentName.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(k)
        If k = 0 Then e.Handled = True
    End Sub

    Private Sub frmRequiredDocument_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim K As Short
        Dim z As Short
        K = e.KeyCode
        ' Shifts the modifier bits down so Control alone gives 2. For example, Ctrl+S has KeyData
        ' &H20053, and &H20053 \ &H10000 = 2. Ctrl+Shift gives 3 and does not match.
        z = (e.KeyData \ &H10000)
        If K = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If
        If K = Asc("S") And z = 2 Then
            SaveData()
        ElseIf K = Asc("D") And z = 2 And Not ByteOperation = GC__ADDNEW Then
            ByteOperation = GC__DELETE
            Call SaveData()
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim dbcon As New OleDbConnection
        dbcon.ConnectionString = (ConString)
        dbcon.open()
        Dim cmd As OleDbCommand  '@ FILLING THE COURSE DESCRIPTION RELATED TO COURSE CODE
        cmd = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", dbcon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseDescription.Text = Trim(cmd.ExecuteScalar())
        ' Clears the serial so a number typed for the previous course is not reused with the new
        ' one.
        txtSrNo.Text = "" : cmd = Nothing
        dbcon.Close() : Call FillGrid()
    End Sub

    Private Sub txtSrNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSrNo.KeyPress
        Dim k As Short
        k = Asc(e.KeyChar)
        ' GetDigit is handed the key code. The zero check below swallows the key whenever k comes
        ' back as 0.
        GetDigit(txtSrNo.Text, k, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(k)
        If k = 0 Then e.Handled = True
    End Sub

    Private Sub txtSrNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrNo.LostFocus
        Dim dbcon As New OleDbConnection
        dbcon.ConnectionString = (ConString)
        dbcon.open()
        Dim cmd As OleDbCommand
        '@ CHECKING THAT THE USER HAS ENTERED THE PREVIOUS SAME RECORD
        '@ WHICH DRAW THE RECORD AND ALL THE OTHER FIELDS
        cmd = New OleDbCommand("Select DocCodeSeq From P_RequiredDocument Where CourseCode=? And DocCodeSeq=?", dbcon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        cmd.Parameters.Add(New OleDbParameter("@DocCodeSeq", Trim(txtSrNo.Text)))
        ' Only in add mode with a serial entered: if that course and serial pair already exists,
        ' the form switches to modify and loads the record rather than attempting a duplicate
        ' insert.
        If Trim(txtSrNo.Text) <> "" And ByteOperation = GC__ADDNEW Then
            If Trim(cmd.ExecuteScalar()) = Trim(txtSrNo.Text) Then
                ByteOperation = GC__MODIFY
                Call PrintData(cmbCourseCode.Text, Trim(txtSrNo.Text))
            End If
        End If
        dbcon.Close()
    End Sub

    Private Sub txtDocumentName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDocumentName.KeyPress
        Dim k As Short
        k = Asc(e.KeyChar)
        ' Enter here saves the whole form, which is why the form-level handler does not turn this
        ' Enter into a Tab.
        If k = Keys.Enter Then Call SaveData()
        e.KeyChar = Chr(k)
        If k = 0 Then e.Handled = True
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim k As Short '@ GetK is get this value on the basis of new key word
        k = e.keyAscii
        ' Keys.D1 equals Asc("1"), so pressing "1" on a data row selects it. Row 0 is the header.
        ' Columns 3 and 4 hold the course code and serial that PrintData looks up.
        If k = Keys.D1 And Grid.Row > 0 Then  '@ MODIFY
            ByteOperation = GC__MODIFY
            Call PrintData(Grid.TextMatrix(Grid.Row, 3), Grid.TextMatrix(Grid.Row, 4))
            txtSrNo.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    Private Sub FillGrid()
        Dim dbcon As New OleDbConnection
        dbcon.ConnectionString = (ConString)
        dbcon.open()
        Dim cmd As OleDbCommand  '@ FILLING THE GRID ON THE BASIS OF COURSECODE SELECTED
        cmd = New OleDbCommand("Select CourseCode,DocCodeSeq,DocDesc,ShowLock From P_RequiredDocument Where CourseCode=? Order by CourseCode,DocCodeSeq", dbcon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dim dr As OleDbDataReader
        Dim i As Integer : dr = cmd.ExecuteReader()
        i = 1 : Grid.Clear()
        ' The three leading columns get zero width below, so only course code, serial, name and
        ' active flag are visible.
        Grid.FormatString = "|||Course Code|Serial No|Document Name|Is Active"
        ' Starts with the header plus one empty row. Each record fills row i and then adds a row,
        ' and the spare row is dropped after the loop. For example, 3 records grow Rows from 2 to
        ' 5 and end at 4; no records end at 1, the header alone.
        Grid.Rows = 2 : Grid.ColWidth(0) = 0 : Grid.ColWidth(1) = 0 : Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 1350 : Grid.ColWidth(4) = 1350 : Grid.ColWidth(5) = 4000 : Grid.ColWidth(6) = 1000
        While dr.Read
            Grid.Col = 3 : Grid.Row = i : Grid.Text = dr.GetString(0)
            ' Serial is read as a byte, so this reader expects values 0 to 255.
            Grid.Col = 4 : Grid.Row = i : Grid.Text = dr.GetByte(1)
            Grid.Col = 5 : Grid.Row = i : Grid.Text = dr.GetString(2)
            ' ShowLock 1 shows as "Yes"; any other value shows as "No".
            Grid.Col = 6 : Grid.Row = i : Grid.Text = IIf(Trim(dr.GetByte(3)) = 1, "Yes", "No")
            Grid.Rows = Grid.Rows + 1 : i = i + 1
        End While : Grid.Rows = Grid.Rows - 1
        ' When there is data, highlights the whole first data row.
        If Grid.Rows > 1 Then : Grid.Row = 1 : Grid.Col = 0 : Grid.ColSel = Grid.Cols - 1
        End If : dbcon.Close()
    End Sub
    Private Sub SaveData()
        ' The permission checked depends on the current mode, so a delete started with Ctrl+D is
        ' judged by the Delete flag, not Modify.
        If Not Perm.AddNew = "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new course part.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.Modify = "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify course part.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.Delete = "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete course part.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Cmd1 As OleDbCommand
        Dim dbcon As New OleDbConnection
        dbcon.ConnectionString = ConString
        dbcon.Open()
        '@ CHECKING THAT EVERY THING IS FILLED IN FORM
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus() : dbcon.Close() : Exit Sub
        ElseIf Trim(txtSrNo.Text) = "" Then
            MsgBox("Document Serial Number Should Not Be Blank", MsgBoxStyle.Critical)
            txtSrNo.Focus()
            dbcon.Close()
            Exit Sub
        ElseIf Trim(txtDocumentName.Text) = "" Then
            MsgBox("Document Name Should Not Be Blank", MsgBoxStyle.Critical)
            txtDocumentName.Focus()
            dbcon.Close()
            Exit Sub
        End If
        If ByteOperation = GC__DELETE Then
            ' The lookup in submitted documents filters on the serial number only. Val turns the
            ' text into a number, for example "5" becomes "DocCodeSeq=5".
            If IsAnyRecord("P_DocumentsSubmitted", "DocCodeSeq=" & Val(Trim(txtSrNo.Text)) & "") Then
                MsgBox("Deletion Ristricted...! There are some students who have submited this document.", MsgBoxStyle.Critical)
                dbcon.Close()
                Exit Sub
            End If
        End If
        Call ShowQuit(ByteOperation)
        ' Nothing is written unless ShowQuit leaves MYQUIT at YES.
        If MYQUIT = YES Then
            Dim Trans As OleDb.OleDbTransaction
            ' Each save runs one command inside this transaction, so a failing command is rolled
            ' back rather than left half applied.
            Trans = dbcon.BeginTransaction      '@ STARTING THE TRANSACTION
            Try
                If ByteOperation = GC__ADDNEW Then
                    '@ INSERTING THE ENTITY IN TABLE
                    Cmd1 = New OleDbCommand("Insert Into P_RequiredDocument (CourseCode,DocCodeSeq,DocDesc,ShowLock) Values(?,?,?,?)", dbcon)
                    Cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd1.Parameters.Add(New OleDbParameter("@DocCodeSeq", Trim(txtSrNo.Text)))
                    Cmd1.Parameters.Add(New OleDbParameter("@DocDesc", Trim(txtDocumentName.Text)))
                    ' "Yes" is stored as 1 and anything else as 0, matching how FillGrid and
                    ' PrintData read ShowLock back.
                    Cmd1.Parameters.Add(New OleDbParameter("@ShowLock", IIf(Trim(cmbYesNo.Text) = "Yes", 1, 0)))
                    Cmd1.Transaction = Trans        '@ TRANSACTION VALUE FOR ABOVE COMMAND
                    Cmd1.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then
                    ' The key columns are only matched, never changed. PrintData disables the
                    ' course and serial controls so the key stays the loaded one.
                    Cmd1 = New OleDbCommand("Update P_RequiredDocument Set DocDesc=?, ShowLock=? Where CourseCode=? And DocCodeSeq=?", dbcon)
                    Cmd1.Parameters.Add(New OleDbParameter("@DocDesc", Trim(txtDocumentName.Text)))
                    Cmd1.Parameters.Add(New OleDbParameter("@ShowLock", IIf(Trim(cmbYesNo.Text) = "Yes", 1, 0)))
                    Cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd1.Parameters.Add(New OleDbParameter("@DocCodeSeq", Trim(txtSrNo.Text)))
                    Cmd1.Transaction = Trans        '@ TRANSACTION VALUE FOR ABOVE COMMAND
                    Cmd1.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    Cmd1 = New OleDbCommand("Delete From P_RequiredDocument Where CourseCode=? And DocCodeSeq=?", dbcon)
                    Cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd1.Parameters.Add(New OleDbParameter("@DocCodeSeq", Trim(txtSrNo.Text)))
                    Cmd1.Transaction = Trans        '@ TRANSACTION VALUE FOR ABOVE COMMAND
                    Cmd1.ExecuteNonQuery()
                End If
                Trans.Commit()      '@COMMITING THE CHANGES
                dbcon.Close()
            Catch Ex As Exception
                MsgBox(Ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Trans.Rollback()
                dbcon.Close()
            End Try
            ' Runs after both commit and rollback: this form closes and a new one opens in add
            ' mode.
            Me.Close() : Call ShowRequiredDocumentForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then : ByteOperation = GC__MODIFY
        End If
    End Sub
    Private Sub PrintData(ByVal strCourseCode As String, ByVal strDocCodeSeq As String)
        ' Without Display permission nothing is loaded, and the mode that callers already changed
        ' to modify stays as it is.
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to display the course part details.", MsgBoxStyle.Information) : Exit Sub
        End If
        Dim cmd1 As OleDbCommand    '@DECLARING THE VARIABLE
        Dim dbcon As New OleDbConnection
        dbcon.ConnectionString = ConString
        dbcon.Open()
        ' In add mode there is no record to load, so only the focus step runs.
        If ByteOperation = GC__ADDNEW Then : GoTo ApplyFocusOnAnyControl
        ElseIf ByteOperation = GC__MODIFY Then : lblHeading.Text = "Ducument Alteration Of Selected Course"
        End If

        '@ SETTING ALL THE TEXTBOX AND COMBOBOX VALUE ON SELECTED RECORD FOR ALTERATION 
        cmd1 = New OleDbCommand("Select CourseCode,DocCodeSeq,DocDesc,ShowLock From P_RequiredDocument Where CourseCode=? And DocCodeSeq=?", dbcon)
        cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
        cmd1.Parameters.Add(New OleDbParameter("@DocCodeSeq", Trim(strDocCodeSeq)))
        Dim dr As OleDbDataReader : dr = cmd1.ExecuteReader()        '@ DATAREADER 
        If dr.Read = True Then
            cmbCourseCode.Text = dr.GetString(0)
            ' Fills the description through a separate lookup, because only the code is read from
            ' this table.
            txtCourseDescription.Text = GetCourseDescToCourseCode(dr.GetString(0))
            txtSrNo.Text = Trim(dr.GetByte(1)) : txtDocumentName.Text = Trim(dr.GetString(2))
            cmbYesNo.Text = IIf(Trim(dr.GetByte(3)) = 1, "Yes", "No")
        End If : txtSrNo.Enabled = False : cmbCourseCode.Enabled = False
ApplyFocusOnAnyControl:
        ' Both paths end here, which is where this method's connection is closed.
        Panel1.Focus() : txtDocumentName.Focus() : dbcon.Close()
    End Sub
End Class
