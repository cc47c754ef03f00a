' Runs a form that adds, changes and deletes rows of P_Course. On load it fills the university
' list and control defaults, then lists every course in the grid. Leaving the code box with an
' existing code, or pressing 1 on a grid row, switches ByteOperation to modify mode and loads that
' course through PrintData. SaveData checks permissions and input, then writes inside a
' transaction, closes this form and opens a new one in add mode. ByteOperation is the shared mode
' that decides which branch each handler takes.
Imports BriraTo.CommonLibrary
Imports System.Data.OleDb
Imports DatabaseLibrary
Imports ModuleLinkLibrary

Public Class frmCourse
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Current mode, set by the caller and compared with GC__ADDNEW, GC__MODIFY, GC__DELETE and
    ''' GC__DISPLAY. The code-box lookup, the grid key and Ctrl+D change it while the form is open.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display flags are compared with "Y" to gate SaveData and
    ''' PrintData.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(410)

    Private Sub frmCourse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opened only to load the university list; the connection closes before FillGrid, which
        ' opens its own.
        Dim cn As New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim rdr As OleDbDataReader
        Dim cmd As OleDbCommand
        Me.MdiParent = MDIParent1
        ' Only add mode sets the heading here; PrintData sets it for modify.
        If ByteOperation = GC__ADDNEW Then lblHeading.Text = "Add New Course"
        cmbYesNo.Text = "Yes"
        cmbIsSemesterSys.Text = "No"
        cmbSelfFin.Text = "Yes"
        cmd = New OleDbCommand("Select UniversityCode From P_Universities", cn)
        rdr = cmd.ExecuteReader
        cmbUniversityCode.Items.Clear()
        Do While rdr.Read
            cmbUniversityCode.Items.Add(Trim(rdr.GetString(0)))
        Loop
        cmd = Nothing : rdr = Nothing
        ' If P_Universities has no rows, the combo text stays as designed.
        If cmbUniversityCode.Items.Count > 0 Then cmbUniversityCode.Text = cmbUniversityCode.Items(0)
        cmbConductionType.Text = "Regular"
        cn.Close()
        FillGrid()
    End Sub

    Private Sub frmCourse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape closes the form. Enter acts like Tab except in the description box, where its own
        ' KeyPress handler treats Enter as save.
        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn And Me.ActiveControl.Name <> txtCourseDescription.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub
    Private Sub frmCourse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' The modifier bits sit above the low 16 bits of KeyData. For Ctrl+S, KeyData is &H20053,
        ' and dividing by &H10000 gives 2. Ctrl+Shift gives 3, so Ctrl+Shift+S does not save.
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.Down Then Grid.Col = 0 : Grid.Focus()
        If KeyCode = Keys.S And Shift = 2 Then SaveData()
        ' Everything after the second Then belongs to the inner If, so in add mode Ctrl+D does
        ' nothing. If SaveData returns with the mode still delete (permission denied, check
        ' failed, or not confirmed), the form falls back to modify so a later save cannot delete.
        If KeyCode = Keys.D And Shift = 2 Then If ByteOperation <> GC__ADDNEW Then ByteOperation = GC__DELETE : SaveData() : If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
    End Sub

    Private Sub txtCourseCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCourseCode.KeyDown
        ' Skipped in display mode and while the form is not yet visible, for example during load.
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then MoveUpDown(Grid, e.KeyCode)
    End Sub


    Private Sub txtCourseCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCourseCode.LostFocus
        Dim cn As New OleDbConnection
        cn.ConnectionString = ConString
        cn.open()
        ' The parameter is bound before the blank test, but the query runs only for a non-blank
        ' code.
        Dim cmd As New OleDbCommand("Select CourseCode From P_Course Where CourseCode=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(txtCourseCode.Text)))
        If Trim(txtCourseCode.Text) <> "" Then
            ' With no matching row, ExecuteScalar returns Nothing and Trim gives "", which cannot
            ' equal the non-blank code, so the mode stays unchanged.
            If Trim(cmd.ExecuteScalar) = Trim(txtCourseCode.Text) Then ByteOperation = GC__MODIFY : PrintData(Trim(txtCourseCode.Text))
        End If
        cn.Close()
    End Sub


    Private Sub txtCourseCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCourseCode.TextChanged
        ' Searches grid column 5, where FillGrid puts the course code, on every change.
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then MSHGridFind(Grid, txtCourseCode.Text, 5)
    End Sub
    Private Sub txtCourseDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCourseDescription.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter in the description box saves.
        If KeyAscii = vbKeyReturn Then SaveData()
    End Sub
    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii
        ' Keys.D1 is 49, the character '1', so typing 1 on a row loads that row's column-5 code in
        ' modify mode.
        If KeyAscii = Keys.D1 Then ByteOperation = GC__MODIFY : PrintData(Grid.TextMatrix(Grid.Row, 5)) : Exit Sub
    End Sub
    Private Sub ExitPoint()
        ' A blank code makes txtCourseCode_LostFocus skip its lookup if it fires during the close.
        txtCourseCode.Text = ""
        Me.Close()
    End Sub
    Private Sub FillGrid()
        Dim cn As New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim cmd As New OleDbCommand("Select CourseCode,Course_Desc,SelfFinanced,Active From P_Course Order by CourseCode", cn)
        Dim rdr As OleDbDataReader = cmd.ExecuteReader
        Dim u As Integer = 1
        Grid.Clear()
        ' Five empty headers before the four titled ones give nine columns. Columns 0–4 get zero
        ' width below, so only columns 5–8 show.
        Grid.FormatString = "|||||<Course Code|<Course Description|<Self Financed|<Active"
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1400
        Grid.ColWidth(6) = 3500
        Grid.ColWidth(7) = 1200
        Grid.ColWidth(8) = 1000
        ' Rows starts at 2, and each record fills row u and then adds a row. For three courses,
        ' Rows goes 2→5 and the trim below leaves 4: the header plus three rows. With no courses
        ' it leaves only the header.
        Do While rdr.Read
            Grid.Col = 5 : Grid.Row = u : Grid.Text = rdr.GetString(0)
            Grid.Col = 6 : Grid.Row = u : Grid.Text = rdr.GetString(1)
            ' Only a trimmed "Y" shows as Yes; any other stored flag shows No.
            Grid.Col = 7 : Grid.Row = u : Grid.Text = IIf(Trim(rdr.GetString(2)) = "Y", "Yes", "No")
            Grid.Col = 8 : Grid.Row = u : Grid.Text = IIf(Trim(rdr.GetString(3)) = "Y", "Yes", "No")
            Grid.Rows = Grid.Rows + 1
            u = u + 1

        Loop
        Grid.Rows = Grid.Rows - 1
        ' Selects the whole first data row; with no data rows the selection is left alone.
        If Grid.Rows > 1 Then Grid.Row = 1 : Grid.Col = 0 : Grid.ColSel = Grid.Cols - 1
        cn.Close()

    End Sub
    Private Sub SaveData()
        ' The order is: permission for the current mode, blank code, duplicate code in add mode,
        ' blank description, delete references, confirmation, then the write.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then MsgBox("You are not authorised to add new course.", MsgBoxStyle.Information) : Exit Sub
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then MsgBox("You are not authorised to modify course.", MsgBoxStyle.Information) : Exit Sub
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then MsgBox("You are not authorised to delete course.", MsgBoxStyle.Information) : Exit Sub

        Dim cn As New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim cmd As OleDbCommand
        If Trim(txtCourseCode.Text) = "" Then MsgBox("Course Code Should Not Be Blank", MsgBoxStyle.Critical) : txtCourseCode.Focus() : cn.Close() : Exit Sub
        cmd = New OleDbCommand("Select CourseCode From P_Course Where CourseCode=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(txtCourseCode.Text)))
        ' ExecuteScalar gives the matching code or Nothing. Only add mode rejects a match; modify
        ' and delete expect the row to exist.
        If cmd.ExecuteScalar = Trim(txtCourseCode.Text) And ByteOperation = GC__ADDNEW Then
            MsgBox("Course Code Already Exists.") : txtCourseCode.Focus() : cmd = Nothing : cn.Close() : Exit Sub
        End If
        cmd = Nothing
        ' The description is required even when deleting.
        If Trim(txtCourseDescription.Text) = "" Then MsgBox("Course Description Should Not be Blank", MsgBoxStyle.Critical) : txtCourseDescription.Focus() : cn.Close() : Exit Sub
        ' The delete is refused if IsExistStrValue finds the code in any of these five tables.
        If ByteOperation = GC__DELETE Then
            If IsExistStrValue("P_Course_Part", "CourseCode", Trim(txtCourseCode.Text)) Then MsgBox("Deletion Ristricted...! First remove the parts in this course.", MsgBoxStyle.Critical) : cn.Close() : Exit Sub
            If IsExistStrValue("P_Student", "CourseCode", Trim(txtCourseCode.Text)) Then MsgBox("Deletion Ristricted...! There are some enrollment of students in this course.", MsgBoxStyle.Critical) : cn.Close() : Exit Sub
            If IsExistStrValue("P_Installment", "CourseCode", Trim(txtCourseCode.Text)) Then MsgBox("Deletion Ristricted...! There are some transactions in this course.", MsgBoxStyle.Critical) : cn.Close() : Exit Sub
            If IsExistStrValue("P_AmountInFH", "CourseCode", Trim(txtCourseCode.Text)) Then MsgBox("Deletion Ristricted...! There are some transactions in this course.", MsgBoxStyle.Critical) : cn.Close() : Exit Sub
            If IsExistStrValue("P_FeeVoucher", "CourseCode", Trim(txtCourseCode.Text)) Then MsgBox("Deletion Ristricted...! There are some transactions in this course.", MsgBoxStyle.Critical) : cn.Close() : Exit Sub
        End If
        ShowQuit(ByteOperation)
        ' The write runs only when MYQUIT equals YES after ShowQuit.
        If (MYQUIT = YES) Then
            ' Each command gets cmd.Transaction, because OleDb refuses to run a command without it
            ' while the connection has a pending transaction.
            Dim trans As OleDbTransaction = cn.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then '--------------------- To insert new Item
                    cmd = New OleDbCommand("Insert Into P_Course (CourseCode,Course_Desc,Active,SelfFinanced,UniversityCode,ConductType,IsSemesterSys) Values(?,?,?,?,?,?,?)", cn)
                    cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(txtCourseCode.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@Course_Desc", Trim(txtCourseDescription.Text)))
                    ' Only the exact combo text "Yes" stores Y; any other text stores N.
                    cmd.Parameters.Add(New OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    cmd.Parameters.Add(New OleDbParameter("@SelfFinanced", IIf(cmbSelfFin.Text = "Yes", "Y", "N")))
                    cmd.Parameters.Add(New OleDbParameter("@UniversityCode", Trim(cmbUniversityCode.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@ConductType", Trim(cmbConductionType.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@IsSemesterSys", IIf(cmbIsSemesterSys.Text = "Yes", "Y", "N")))
                    cmd.Transaction = trans
                    cmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then '--------------------------------------- To Update Existing Item
                    ' OleDb binds ? markers by position, not by name, so CourseCode is added last
                    ' to match the WHERE marker.
                    cmd = New OleDbCommand("Update P_Course Set Course_Desc=?, Active=?, SelfFinanced=?, UniversityCode=?, ConductType=?, IsSemesterSys=? Where CourseCode=?", cn)
                    cmd.Parameters.Add(New OleDbParameter("@Course_Desc", Trim(txtCourseDescription.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    cmd.Parameters.Add(New OleDbParameter("@SelfFinanced", IIf(cmbSelfFin.Text = "Yes", "Y", "N")))
                    cmd.Parameters.Add(New OleDbParameter("@UniversityCode", Trim(cmbUniversityCode.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@ConductType", Trim(cmbConductionType.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@IsSemesterSys", IIf(cmbIsSemesterSys.Text = "Yes", "Y", "N")))
                    cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(txtCourseCode.Text)))
                    cmd.Transaction = trans
                    cmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then '----------------------------- To Delete Existing Item
                    cmd = New OleDbCommand("Delete From P_Course Where CourseCode=?", cn)
                    cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(txtCourseCode.Text)))
                    cmd.Transaction = trans
                    cmd.ExecuteNonQuery()
                End If
                trans.Commit()
                cn.Close()
            Catch ex As Exception
                ' On any failure, both messages show and the transaction is rolled back, so
                ' nothing is written.
                MsgBox(ex.Message)

                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trans.Rollback()
                cn.Close()
            End Try
            ' Whether the write succeeds or fails, the form closes and a new course form opens in
            ' add mode.
            Me.Close()
            ShowCourseForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' Declining the prompt returns a delete to modify mode.
            ByteOperation = GC__MODIFY
        End If
        ' This covers the declined path; closing an already closed OleDbConnection raises no
        ' error.
        cn.Close()
    End Sub

    Private Sub PrintData(ByVal strCourseCode As String)
        ' Without Display permission nothing is loaded and the mode already set stays as it is.
        If Perm.Display <> "Y" Then MsgBox("You are not authorised to display the course details.", MsgBoxStyle.Information) : Exit Sub
        Dim cn As New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim rdr As OleDbDataReader
        Dim cmd As OleDbCommand
        ' Add mode loads nothing.
        If ByteOperation <> GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then lblHeading.Text = "Course Alteration"
            cmd = New OleDbCommand("Select CourseCode, Course_Desc,Active,SelfFinanced,UniversityCode,ConductType,IsSemesterSys From P_Course Where CourseCode=?", cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            rdr = cmd.ExecuteReader()
            If rdr.Read() Then
                txtCourseCode.Text = rdr.GetString(0)
                txtCourseDescription.Text = Trim(rdr.GetString(1))
                ' Stored Y maps back to Yes, matching how SaveData converts the combo text.
                cmbYesNo.Text = IIf(Trim(rdr.GetString(2)) = "Y", "Yes", "No")
                cmbSelfFin.Text = IIf(Trim(rdr.GetString(3)) = "Y", "Yes", "No")
                cmbUniversityCode.Text = Trim(rdr.GetString(4))
                cmbConductionType.Text = Trim(rdr.GetString(5))
                cmbIsSemesterSys.Text = IIf(Trim(rdr.GetString(6)) = "Y", "Yes", "No")

            End If
            ' Keeps the key fixed, since the update and delete find the row by the code in this
            ' box.
            txtCourseCode.Enabled = False
        End If
        cn.Close()
    End Sub
End Class
