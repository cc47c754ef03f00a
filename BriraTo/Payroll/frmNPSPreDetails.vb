' Keeps one NPS_PreDetails row, holding basic pay and DA, for each employee, month and year, and
' lists every row for a chosen month and year in a grid. Leaving the employee ID loads the name
' and designation through PrintData. Changing the month or year refreshes the grid through
' FillGrid. Once employee, month and year are all filled, PrintData2 loads any existing row and
' switches ByteOperation between NEW and MODIFY. SaveData reads ByteOperation to pick the
' permission check, the validation and the insert, update or delete statement, and runs it only
' after the ShowQuit confirmation.
Imports ADODB.UpdateOptionEnum
Imports System.Windows.Forms.Control
Imports System.Windows.Forms.Form
Imports System.Data
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DatabaseLibrary
Public Class frmNPSPreDetails

    ''' <summary>
    ''' Current mode, one of GC__ADDNEW, GC__MODIFY or GC__DELETE. Load, PrintData2, the Ctrl+D
    ''' handler and SaveData set it; txtOperation mirrors it as text for the user.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Permission flags for this screen; Display, AddNew, Modify and Delete are each compared
    ''' against "Y" before the matching action.
    ''' </summary>
    Dim Perm As DatabaseLibrary.PermissionOnCCC = New DatabaseLibrary.PermissionOnCCC(920)
    Dim strPHId As String
    ''' <summary>
    ''' Starts in NEW mode with no bill reference and an empty grid, so Ctrl+D is refused until
    ''' PrintData2 finds an existing row.
    ''' </summary>
    Private Sub frmNPSPreDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.MDIParent1
        ByteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"
        lblBillRefId.Text = ""
        SetGrid()
    End Sub

    ''' <summary>
    ''' Enter moves to the next field like Tab, except on the Save button and the grid, where Enter
    ''' keeps its own meaning; Escape leaves through ExitPoint.
    ''' </summary>
    Private Sub frmNPSPreDetails_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim iKey As Short = Asc(e.KeyChar)
        If iKey = Keys.Escape Then
            Call ExitPoint()
        ElseIf iKey = Keys.Enter And Not Me.ActiveControl.Name = cmdSave.Name And Not Me.ActiveControl.Name = Grid.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(iKey)
        If iKey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmNPSPreDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim iKey As Short = CType(e.KeyCode, Short)
        ' Shifting KeyData down by &H10000 leaves only the modifier bits: Control (&H20000) gives
        ' 2 and Ctrl+Shift gives 3, so each shortcut below fires only with Ctrl alone.
        Dim iModifier As Short = CType(e.KeyData \ &H10000, Short)
        If iKey = Keys.Down Then
            Grid.Col = 0 : Grid.Focus()
        ElseIf iKey = Keys.S And iModifier = 2 Then
            Call SaveData()
        ElseIf iKey = Keys.D And iModifier = 2 And Not ByteOperation = GC__ADDNEW Then
            txtOperation.Text = "DELETE"
            ByteOperation = GC__DELETE
            Call SaveData()
        ElseIf iKey = Keys.F And iModifier = 2 And ByteOperation = GC__ADDNEW Then
            ' The employee finder is only allowed in NEW mode, so a loaded row's key cannot be
            ' swapped under it.
            Call ShowFindAndSetEmpID(txtEmpID)
        End If
    End Sub

    ''' <summary>
    ''' The name lookup runs first; the row lookup then needs month and year too, so typing the ID
    ''' last still loads the row.
    ''' </summary>
    Private Sub txtEmpID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpID.LostFocus
        If Not Trim(txtEmpID.Text) = "" Then
            Call PrintData(Trim(txtEmpID.Text))
        End If
        If Not Trim(txtEmpID.Text) = "" And Not Trim(cmbMonth.Text) = "" And Not Trim(txtYear.Text) = "" Then
            Call PrintData2()
        End If
    End Sub

    ''' <summary>
    ''' The grid depends only on month and year, so it refreshes even when no employee is entered.
    ''' </summary>
    Private Sub txtYear_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.LostFocus
        If Not Trim(txtEmpID.Text) = "" And Not Trim(cmbMonth.Text) = "" And Not Trim(txtYear.Text) = "" Then
            Call PrintData2()
        End If
        If Not Trim(cmbMonth.Text) = "" And Not Trim(txtYear.Text) = "" Then
            Call FillGrid()
        End If
    End Sub

    Private Sub cmbMonth_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedValueChanged
        If Not Trim(txtEmpID.Text) = "" And Not Trim(cmbMonth.Text) = "" And Not Trim(txtYear.Text) = "" Then
            Call PrintData2()
        End If
        If Not Trim(cmbMonth.Text) = "" And Not Trim(txtYear.Text) = "" Then
            Call FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the ID first means that if txtEmpID_LostFocus is raised while the form closes, it
    ''' finds the ID blank and skips its lookups.
    ''' </summary>
    Private Sub ExitPoint()
        txtEmpID.Text = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' The leading pipes in FormatString make five header cells, 0 to 4, that are kept hidden at
    ''' width 0; "&lt;" left-aligns a column. Two rows leave the header plus one empty data row.
    ''' </summary>
    Private Sub SetGrid()
        Grid.Clear()
        Grid.FormatString = "|||||<Sr.No.|<Employee Name(ID)   |<Basic Pay    |<DA(Rs.) |<Month|<Pay Bill Ref.No."
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        '----- hidden columns -----
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        '----- grid columns -----
        Grid.ColWidth(5) = 1000
        Grid.ColWidth(6) = 3300
        Grid.ColWidth(7) = 1000
        Grid.ColWidth(8) = 1000
        Grid.ColWidth(9) = 1200
        Grid.ColWidth(10) = 2500
    End Sub

    ''' <summary>
    ''' Needs the Display permission. Rows are written from row 1 upward, and each record read adds
    ''' one more row, so a blank row is left at the end and trimmed after the loop.
    ''' </summary>
    Private Sub FillGrid()
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to display loan on G.P.F.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = ConString
        Con.open()
        Try
        Dim cmd As New OleDbCommand("Select EmpId,BasicPay,DA,BalMon,BalYear,PaidWithBillId From NPS_PreDetails Where BalMon=? And BalYear=?", Con)
        cmd.Parameters.Add(New OleDbParameter("@BalMon", GetMonthNumber(cmbMonth.Text)))
        cmd.Parameters.Add(New OleDbParameter("@BalYear", Trim(txtYear.Text)))
        Dim G__REPORTER As OleDbDataReader = cmd.ExecuteReader
        Dim I As Integer = 1
        Call SetGrid()
        Do While G__REPORTER.Read
            Grid.Col = 5 : Grid.Row = I : Grid.Text = I
            ' Shows the name with the numeric ID in brackets, e.g. "Name(15)".
            Grid.Col = 6 : Grid.Row = I : Grid.Text = Trim(GetEmpNameToEmpID(G__REPORTER.GetInt64(0))) & "(" & G__REPORTER.GetInt64(0) & ")"
            Grid.Col = 7 : Grid.Row = I : Grid.Text = G__REPORTER.GetDouble(1)
            Grid.Col = 8 : Grid.Row = I : Grid.Text = G__REPORTER.GetDouble(2)
            ' Month and year stored as numbers are shown as text, e.g. month 3 and year 2023
            ' become the month name, a hyphen and 2023.
            Grid.Col = 9 : Grid.Row = I : Grid.Text = GetMonthName(G__REPORTER.GetInt16(3)) & "-" & G__REPORTER.GetInt16(4)
            Grid.Col = 10 : Grid.Row = I : Grid.Text = G__REPORTER.GetString(5)
            Grid.Rows = Grid.Rows + 1
            I = I + 1
        Loop
        ' Example: with three records, Rows goes from 2 to 5 in the loop and drops to 4, a header
        ' plus three rows. With none it drops to 1, the header only, and no row is selected.
        Grid.Rows = Grid.Rows - 1
        If Grid.Rows > 1 Then : Grid.Row = 1 : Grid.Col = 0 : Grid.ColSel = Grid.Cols - 1 : End If
        Finally
            Con.close()
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the permission for the current mode is checked first, then the fields, then
    ''' the pay-bill lock, then the confirmation, and only then the write.
    ''' </summary>
    Private Sub SaveData()
        If Not Perm.AddNew = "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new loan on G.P.F.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Modify = "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify loan on G.P.F.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Delete = "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete loan on G.P.F.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Con As Object
        Dim cmd As OleDbCommand
        Con = New OleDbConnection
        Con.ConnectionString = ConString
        Con.open()
        ' Each early exit closes the connection opened just above it.
        If Trim(txtEmpID.Text) = "" Then
            MsgBox("Employee ID Should Not be Blank.", vbCritical)
            txtEmpID.Focus()
            Con.Close()
            Exit Sub
        End If
        If Trim(txtEmpName.Text) = "" Then
            MsgBox("Employee ID Should Not be Blank.", vbCritical)
            txtEmpID.Focus()
            Con.Close()
            Exit Sub
        End If
        If Trim(txtYear.Text) = "" Then
            MsgBox("Year Should Not be Blank.", vbCritical)
            txtYear.Focus()
            Con.Close()
            Exit Sub
        End If
        ' A delete needs only the employee ID, the name and the year. The month is still used in
        ' the WHERE clause, but it is not checked here.
        If Not ByteOperation = GC__DELETE Then
            If Trim(cmbMonth.Text) = "" Then
                MsgBox("Month Should Not be Blank.", vbCritical)
                cmbMonth.Focus()
                Con.Close()
                Exit Sub
            End If
            If Not IsNumeric(Trim(txtYear.Text)) Then
                MsgBox("Year Should be Numeric.", vbCritical)
                txtYear.Focus()
                Con.Close()
                Exit Sub
            End If
            ' The joining date is compared with the 28th of the chosen month; for March 2023 that
            ' is 28 March 2023. A joining date on or after that only shows a message and the save
            ' goes on.
            Dim dt As New Date(CInt(txtYear.Text), GetMonthNumber(cmbMonth.Text), 28)
            If GetDateOfJoining(txtEmpID.Text) >= dt Then
                MsgBox("Joining date of the employee should not be after the selected month-year, Set it from employee profile.", MsgBoxStyle.Information)
            End If
            If Not isApplicableNPS(txtEmpID.Text) = "Y" Then
                MsgBox("Emplyee is not applicable for NPS, Make it applicable from employee profile.", MsgBoxStyle.Critical)
                txtEmpID.Focus()
                Con.Close()
                Exit Sub
            End If
            If Trim(txtBasicPay.Text) = "" Then
                MsgBox("Basic Pay Should Not be Blank.", vbCritical)
                txtBasicPay.Focus()
                Con.Close()
                Exit Sub
            End If
            If Trim(txtDA.Text) = "" Then
                MsgBox("DA Should Not be Blank.", vbCritical)
                txtDA.Focus()
                Con.Close()
                Exit Sub
            End If
        End If
        ' lblBillRefId is filled by PrintData2 only when the row has a PaidWithBillId, and a row
        ' in that state cannot be changed or removed.
        If ByteOperation = GC__DELETE Or ByteOperation = GC__MODIFY Then
            If Not Trim(lblBillRefId.Text) = "" Then
                MsgBox("NPS has been deducted in pay bill. You can not delete and modify it.", MsgBoxStyle.Critical)
                txtDA.Focus()
                Con.Close()
                Exit Sub
            End If
        End If
        Call ShowQuit(ByteOperation)
        ' Nothing is written unless the confirmation from ShowQuit leaves MYQUIT at YES.
        If MYQUIT = YES Then
            ' Con's transaction is committed first and G__CONNECTIONtmp's second. Any exception
            ' rolls back both and shows the error text, then a failure message.
            Dim TRAN As OleDbTransaction = Con.BeginTransaction
            G__CONNECTIONtmp.Open()
            Dim TRANtmp As OleDbTransaction = G__CONNECTIONtmp.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    cmd = New OleDbCommand("Insert Into NPS_PreDetails (EmpId,BalMon,BalYear,BasicPay,DA,PaidWithBillId) Values(?,?,?,?,?,?)", Con)
                    cmd.Parameters.Add(New OleDbParameter("@EmpId", txtEmpID.Text))
                    cmd.Parameters.Add(New OleDbParameter("@BalMon", GetMonthNumber(cmbMonth.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@BalYear", Trim(txtYear.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@BasicPay", txtBasicPay.Text))
                    cmd.Parameters.Add(New OleDbParameter("@DA", txtDA.Text))
                    ' New rows start with an empty PaidWithBillId, which PrintData2 reads as not
                    ' yet deducted, so the row stays open to changes.
                    cmd.Parameters.Add(New OleDbParameter("@PaidWithBillId", ""))
                    cmd.Transaction = TRAN
                    cmd.ExecuteNonQuery()

                ElseIf ByteOperation = GC__MODIFY Then
                    cmd = New OleDbCommand("Update NPS_PreDetails Set BasicPay=?,DA=? Where EmpId=? And BalMon=? And BalYear=?", Con)
                    cmd.Parameters.Add(New OleDbParameter("@BasicPay", txtBasicPay.Text))
                    cmd.Parameters.Add(New OleDbParameter("@DA", txtDA.Text))
                    cmd.Parameters.Add(New OleDbParameter("@EmpId", txtEmpID.Text))
                    cmd.Parameters.Add(New OleDbParameter("@BalMon", GetMonthNumber(cmbMonth.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@BalYear", Trim(txtYear.Text)))
                    cmd.Transaction = TRAN
                    cmd.ExecuteNonQuery()

                ElseIf ByteOperation = GC__DELETE Then
                    cmd = New OleDbCommand("Delete From NPS_PreDetails Where EmpId=? And BalMon=? And BalYear=?", Con)
                    cmd.Parameters.Add(New OleDbParameter("@EmpId", txtEmpID.Text))
                    cmd.Parameters.Add(New OleDbParameter("@BalMon", GetMonthNumber(cmbMonth.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@BalYear", Trim(txtYear.Text)))
                    cmd.Transaction = TRAN
                    cmd.ExecuteNonQuery()
                End If
                TRAN.Commit()
                TRANtmp.Commit()
                G__CONNECTIONtmp.Close()
                Con.Close()
            Catch Ex As Exception
                MsgBox(Ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                TRAN.Rollback()
                TRANtmp.Rollback()
                Con.Close()
                G__CONNECTIONtmp.Close()
            End Try
            ' Whether the write committed or rolled back, the entry fields are cleared and the
            ' grid is reloaded for the same month and year.
            txtEmpID.Text = "" : txtBasicPay.Text = "" : txtDA.Text = ""
            lblBillRefId.Text = ""
            txtEmpID.Focus()
            If Not Trim(cmbMonth.Text) = "" And Not Trim(txtYear.Text) = "" Then
                Call FillGrid()
            End If
        ElseIf ByteOperation = GC__DELETE Then
            ByteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
        End If
        ' This covers the declined path; on the confirmed path the connection is already closed
        ' above.
        Con.Close()
    End Sub

    ''' <summary>
    ''' When the ID is found, the name and designation are filled and the grid is enabled. When it
    ''' is not, both are blanked, the grid is cut back to one data row, and the blank name later
    ''' stops SaveData.
    ''' </summary>
    Private Sub PrintData(ByVal EmpID As String)
        Dim Con As Object = New OleDb.OleDbConnection
        Con.ConnectionString = DatabaseLibrary.ConString
        Con.open()

        Dim cmd As New OleDb.OleDbCommand("Select Emp_Name,Designation From PS_Employee Where Emp_ID=?", Con)
        cmd.Parameters.Add(New OleDbParameter("@Emp_ID", EmpID))
        Dim G__REPORTER As OleDb.OleDbDataReader = cmd.ExecuteReader
        If G__REPORTER.Read Then
            txtEmpName.Text = Trim(G__REPORTER.GetString(0))
            txtDesignation.Text = Trim(G__REPORTER.GetString(1))
            Grid.Enabled = True
        Else
            txtEmpName.Text = ""
            txtDesignation.Text = ""
            Grid.Rows = 2
            MsgBox("Employee ID does not exists.", MsgBoxStyle.Critical)
        End If
        Con.Close()
    End Sub

    ''' <summary>
    ''' Finding a row by employee, month number and year loads its pay and DA and switches to
    ''' MODIFY. When no row is found the mode becomes NEW, so the next save inserts.
    ''' </summary>
    Private Sub PrintData2()
        Dim Con As Object = New OleDb.OleDbConnection
        Con.ConnectionString = DatabaseLibrary.ConString
        Con.open()
        Dim cmd As New OleDb.OleDbCommand("Select BasicPay,DA,PaidWithBillId From NPS_PreDetails Where EmpId=? And BalMon=? And BalYear=?", Con)
        cmd.Parameters.Add(New OleDbParameter("@EmpId", txtEmpID.Text))
        cmd.Parameters.Add(New OleDbParameter("@BalMon", GetMonthNumber(cmbMonth.Text)))
        cmd.Parameters.Add(New OleDbParameter("@BalYear", Trim(txtYear.Text)))
        Dim G__REPORTER As OleDb.OleDbDataReader = cmd.ExecuteReader
        If G__REPORTER.Read Then
            txtBasicPay.Text = G__REPORTER.GetDouble(0)
            txtDA.Text = G__REPORTER.GetDouble(1)
            ' SaveData only tests whether this label is empty, so the prefix text does not affect
            ' the lock.
            If Trim(G__REPORTER.GetString(2)) = "" Then
                lblBillRefId.Text = ""
            Else
                lblBillRefId.Text = "NPS deducted in pay bill: " & G__REPORTER.GetString(2)
            End If
            ByteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
        Else
            ByteOperation = GC__ADDNEW
            txtOperation.Text = "NEW"
        End If
        Con.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Call ExitPoint()
    End Sub
End Class
