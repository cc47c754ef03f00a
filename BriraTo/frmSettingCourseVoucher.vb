' Maps a course and enrollment type to a receipt voucher type, stored as rows of P_Course_Voucher.
' On load the form fills the voucher and course lists, keeps byteV_Type in step with the chosen
' voucher, and calls FillGrid to list the mappings already saved. Ctrl+S saves in the current
' ByteOperation mode, and Ctrl+D switches to delete mode first. SaveData checks the permission for
' that mode, validates the three fields, asks for confirmation, and writes in one transaction. It
' then closes the form and opens a fresh one in add mode.
Imports System.Data
Imports System.Data.OleDb
Imports DatabaseLibrary
Public Class frmSettingCourseVoucher
    ''' <summary>
    ''' Chooses the branch SaveData takes by comparison with GC__ADDNEW, GC__MODIFY and GC__DELETE.
    ''' </summary>
    Public ByteOperation As Byte
    Private Perm As New PermissionOnCCC(430)
    ''' <summary>
    ''' Code of the voucher currently shown in cmbVoucher, written as V_Type on insert.
    ''' </summary>
    Private byteV_Type As Byte
    Private Sub frmSettingCourseVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim OleCon As Object = New OleDbConnection
        OleCon.ConnectionString = ConString
        OleCon.Open()
        Me.MdiParent = MDIParent1
        'Voucher
        Dim OleCmd As OleDbCommand = New OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", OleCon)
        Dim OleRead As OleDbDataReader
        OleRead = OleCmd.ExecuteReader
        cmbVoucher.Items.Clear()
        While OleRead.Read
            cmbVoucher.Items.Add(Trim(OleRead.GetString(0)))
        End While
        OleCmd = Nothing
        OleRead = Nothing
        ' Preselects the first voucher so byteV_Type has a value even if the user never touches
        ' the list.
        If cmbVoucher.Items.Count > 0 Then
            cmbVoucher.Text = cmbVoucher.Items(0)
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        End If
        'Course
        OleCmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", OleCon)
        OleRead = OleCmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        While OleRead.Read
            cmbCourseCode.Items.Add(Trim(OleRead.GetString(0)))
        End While
        cmbCourseCode.Focus()
        OleCmd = Nothing
        OleRead = Nothing
        ' The connection is closed before FillGrid, which opens its own.
        OleCon.Close()
        FillGrid()
    End Sub
    Private Sub frmSettingCourseVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim MyNum As Short
        MyNum = Asc(e.KeyChar)
        ' Escape closes the form, and Enter is turned into Tab to move to the next control.
        If MyNum = Keys.Escape Then
            ExitPoint()
        ElseIf MyNum = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(MyNum)
        If MyNum = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmSettingCourseVoucher_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim MyNum As Short = e.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so this division gives Shift=1,
        ' Ctrl=2 and Alt=4, added together for combinations. A value of 2 therefore means Ctrl
        ' alone.
        Dim ShiftCtrl As Short = e.KeyData \ &H10000
        If MyNum = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If
        If MyNum = Asc("S") And ShiftCtrl = 2 Then
            SaveData()
        ElseIf MyNum = Asc("D") And ShiftCtrl = 2 Then
            ' Ctrl+D forces delete mode for the course and enrollment type currently entered.
            ByteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            SaveData()
        End If
    End Sub
    Private Sub cmbVoucher_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucher.SelectedValueChanged
        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
    End Sub
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        ' Skips the description lookup when the course text is blank.
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
        End If
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    Private Sub FillGrid()
        Dim OleCon As Object = New OleDbConnection
        OleCon.ConnectionString = ConString
        OleCon.Open()
        Dim OleCmd As OleDbCommand = New OleDbCommand("Select CourseCode,EnrollmentType,V_Type From P_Course_Voucher Order by CourseCode", OleCon)
        Dim OleRead As OleDbDataReader
        OleRead = OleCmd.ExecuteReader
        ' Row 0 is the header, so data starts at row 1.
        Dim I As Integer = 1
        Grid.Clear()
        ' Defines eight columns: the first five have no header and are hidden with width 0,
        ' leaving columns 5 to 7 visible.
        Grid.FormatString = "|||||Course Code|Enrollment Type|Receipt Voucher"
        Grid.Rows = 2
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 1800)
        Grid.set_ColWidth(6, 2500)
        Grid.set_ColWidth(7, 2800)

        While OleRead.Read
            Grid.Col = 5
            Grid.Row = I
            Grid.Text = OleRead.GetString(0)
            Grid.Col = 6
            Grid.Row = I
            Grid.Text = OleRead.GetString(1)
            Grid.Col = 7
            Grid.Row = I
            Grid.Text = GetVoucherTypeNameToCode(OleRead.GetByte(2))
            Grid.Rows = Grid.Rows + 1
            I = I + 1
        End While
        ' Worked example: with three records, Rows goes from 2 to 5 and then back to 4, which is
        ' the header plus three rows. With no records it ends at 1, the header only.
        Grid.Rows = Grid.Rows - 1
        ' Selects the whole first data row when there is one.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        OleCon.Close()
    End Sub
    Private Sub SaveData()
        ' Each operation needs its own permission flag to equal "Y", and this check happens before
        ' any connection is opened.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to set voucher for the course.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify voucher for the course.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete voucher setting for the course.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim OleCon As Object = New OleDbConnection
        OleCon.ConnectionString = ConString
        OleCon.Open()
        ' Every validation exit closes the connection it opened.
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            OleCon.Close()
            Exit Sub
        End If
        If Trim(cmbEnrollmentType.Text) = "" Then
            MsgBox("Enrollment Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbEnrollmentType.Focus()
            OleCon.Close()
            Exit Sub
        End If

        If Trim(cmbVoucher.Text) = "" Then
            MsgBox("Receipt Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbVoucher.Focus()
            OleCon.Close()
            Exit Sub
        End If
        ShowQuit(ByteOperation)
        ' ShowQuit sets MYQUIT, and only YES goes on to write.
        If MYQUIT = YES Then

            Dim OleCmd As OleDbCommand
            Dim Oletrans As OleDbTransaction
            Oletrans = OleCon.BeginTransaction
            Try
                ' Add and modify use the same path: any existing row for the course and enrollment
                ' type is deleted, then one row is inserted. Adding a pair that already exists
                ' therefore replaces its voucher.
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    OleCmd = New OleDbCommand("Delete From P_Course_Voucher Where CourseCode=? And EnrollmentType=?", OleCon)

                    OleCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    OleCmd.Parameters.Add(New OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))

                    ' A command on a connection with an open transaction must be given that
                    ' transaction before it runs.
                    OleCmd.Transaction = Oletrans
                    OleCmd.ExecuteNonQuery()
                    OleCmd = Nothing
                    OleCmd = New OleDbCommand("Insert Into P_Course_Voucher (CourseCode,EnrollmentType,V_Type) Values(?,?,?)", OleCon)
                    OleCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    OleCmd.Parameters.Add(New OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))
                    OleCmd.Parameters.Add(New OleDbParameter("@V_Type", byteV_Type))

                    OleCmd.Transaction = Oletrans
                    OleCmd.ExecuteNonQuery()
                    OleCmd = Nothing
                ElseIf ByteOperation = GC__DELETE Then
                    OleCmd = New OleDbCommand("Delete From P_Course_Voucher Where CourseCode=? And EnrollmentType=?", OleCon)

                    OleCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    OleCmd.Parameters.Add(New OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))

                    OleCmd.Transaction = Oletrans
                    OleCmd.ExecuteNonQuery()
                    OleCmd = Nothing
                End If

                ' Commits only after every command has succeeded. Any exception jumps to the
                ' Catch, where the delete and insert are rolled back together.
                Oletrans.Commit()
                OleCon.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Oletrans.Rollback()
                OleCon.Close()

            End Try
            ' Runs whether the save succeeded or failed, and reopens the screen in add mode.
            Me.Close()
            ShowCourseVoucherSetting(GC__ADDNEW)
        Else
            ' When a delete is declined, the mode goes back to add so a later Ctrl+S does not
            ' delete.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__ADDNEW
        End If
    End Sub

End Class
