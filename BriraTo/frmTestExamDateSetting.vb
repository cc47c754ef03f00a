' Lets a user pick an active course, then view and store whether it has a counseling date and a
' test exam date, plus the test length in minutes. Choosing a course looks up its description and
' calls PrintData. PrintData fills the controls from P_TestCounselingSetting and sets
' ByteOperation to modify or add-new, depending on whether a row exists. SaveData runs from the
' Save button or Alt+S: it checks the permission for that mode, validates the inputs, asks
' ShowQuit for confirmation and replaces the course's row inside one transaction. Each checkbox
' enables or disables its own date and minutes controls.
Imports DatabaseLibrary
Imports CommonLibrary
Imports System.Data.OleDb
Public Class frmTestExamDateSetting
    ''' <summary>
    ''' Current mode, set to ADDNEW or MODIFY by the shown code; PrintData switches it per course,
    ''' and SaveData uses it both for the permission check and when calling ShowQuit.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Permission flags read by SaveData; AddNew, Modify or Delete must equal "Y" for that mode to
    ''' proceed.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(633)
    Private Sub frmTestExamDateSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mycon = New OleDbConnection
        With mycon
            .ConnectionString = ConString
            .Open()
        End With
        Me.MdiParent = MDIParent1

        ByteOperation = GC__ADDNEW

        ' Setting each box True and then False forces a CheckedChanged event, because the event
        ' fires only on a real change, so the handlers disable the date pickers and minutes box at
        ' startup.
        chkIsCouseling.Checked = True
        chkIsTestExam.Checked = True
        chkIsCouseling.Checked = False
        chkIsTestExam.Checked = False

        ' Only courses flagged Active='Y' are offered for selection.
        Dim cmd As New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", mycon)
        Dim READERA As OleDbDataReader = cmd.ExecuteReader
        While READERA.Read
            cmbCourseCode.Items.Add(READERA.GetString(0))
        End While
        mycon.Close()
    End Sub
    Private Sub frmTestExamDateSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Character codes 27 and 13 equal Keys.Escape and Keys.Enter, so comparing the typed
        ' character to Keys values works; Enter moves focus as Tab would.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmTestExamDateSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Modifier bits sit above bit 16 in KeyData (Shift &H10000, Control &H20000, Alt &H40000),
        ' so integer division leaves 4 only for Alt alone; Alt+S gives &H40053 \ &H10000 = 4 and
        ' triggers a save.
        Dim Shift As Short = e.KeyData \ &H10000

        If KeyCode = Keys.S And Shift = 4 Then
            SaveData()
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim mycon = New OleDbConnection
        With mycon
            .ConnectionString = ConString
            .Open()
        End With

        ' Runs on every selection change, so switching courses reloads both the description and
        ' the saved settings.
        Dim cmd As New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", mycon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' ExecuteScalar gives Nothing when no course matches; VB's Trim turns that into an empty
        ' description.
        txtCourseDescription.Text = Trim(cmd.ExecuteScalar())
        cmd = Nothing
        mycon.Close()
        PrintData()
    End Sub

    Private Sub txtMinutes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinutes.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Digit filtering is left to GetDigit; if KeyAscii comes back as 0, the keystroke is
        ' swallowed.
        GetDigit(txtMinutes.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    Private Sub SaveData()
        ' The mode checked here comes from PrintData: MODIFY when the course already has a row,
        ' ADDNEW when it does not.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new exam. date setting.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify exam. date setting.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete exam. date setting.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim mycon = New OleDbConnection
        With mycon
            .ConnectionString = ConString
            .Open()
        End With

        ' Each validation exit closes the connection opened just above before returning.
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            mycon.Close()
            Exit Sub
        End If
        If chkIsTestExam.Checked = True Then
            ' Only blank text is rejected here, since Val of an empty string is 0, and the check
            ' applies only when a test exam is ticked.
            If Trim(txtMinutes.Text) = "" And Val(txtMinutes.Text) = 0 Then
                MsgBox("Number of Hours Should Not be Blank", MsgBoxStyle.Critical)
                txtMinutes.Focus()
                mycon.Close()
                Exit Sub
            End If
        End If

        If chkIsTestExam.Checked = True And chkIsCouseling.Checked = True Then
            ' The comparison uses full DateTime values, so on the same day a counseling time
            ' earlier than the test time still fails.
            If dtCounselingDate.Value < dtTestExam.Value Then
                MsgBox("Counseling Date Should Not be Before Test Date.", MsgBoxStyle.Critical)
                dtCounselingDate.Focus()
                mycon.Close()
                Exit Sub
            End If
        End If
        Call ShowQuit(ByteOperation)
        Dim cmd As OleDbCommand
        ' Saving goes ahead only when ShowQuit leaves MYQUIT at YES.
        If MYQUIT = YES Then
            Dim myTrans As OleDbTransaction = mycon.BeginTransaction

            Try
                ' Deleting and then inserting in one transaction replaces any existing row for the
                ' course; if the insert fails, the rollback restores the deleted row.
                cmd = New OleDbCommand("Delete From P_TestCounselingSetting Where CourseCode=?", mycon)
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                cmd.Transaction = myTrans
                cmd.ExecuteNonQuery()

                ' OleDb binds ? placeholders by position, not by name, so parameters must be added
                ' in this column order.
                cmd = New OleDbCommand("Insert Into P_TestCounselingSetting (CourseCode,IsCounseling,CounselingDate,IsTestExam,TestExamDate,NoOfMinutes) Values(?,?,?,?,?,?)", mycon)
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                cmd.Parameters.Add(New OleDbParameter("@IsCounseling", IIf(chkIsCouseling.Checked = True, "Y", "N")))
                ' Both dates are stored even when their box is unchecked; the Y/N flags tell
                ' readers which ones apply.
                cmd.Parameters.Add(New OleDbParameter("@CounselingDate", dtCounselingDate.Value))
                cmd.Parameters.Add(New OleDbParameter("@IsTestExam", IIf(chkIsTestExam.Checked = True, "Y", "N")))
                cmd.Parameters.Add(New OleDbParameter("@TestExamDate", dtTestExam.Value))
                ' Blank minutes are stored as 0.
                cmd.Parameters.Add(New OleDbParameter("@NoOfMinutes", IIf(Trim(txtMinutes.Text) = "", 0, txtMinutes.Text)))
                cmd.Transaction = myTrans
                cmd.ExecuteNonQuery()

                myTrans.Commit()
                mycon.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                myTrans.Rollback()
                mycon.Close()
            End Try
        Else
            mycon.Close()
        End If
    End Sub
    Private Sub PrintData()
        Dim mycon = New OleDbConnection
        With mycon
            .ConnectionString = ConString
            .Open()
        End With

        ' The reader positions 0 to 4 below follow this column list, so reordering it means
        ' updating the Get calls.
        Dim cmd As New OleDbCommand("Select IsCounseling,CounselingDate,IsTestExam,TestExamDate,NoOfMinutes From P_TestCounselingSetting Where CourseCode=?", mycon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dim READER As OleDbDataReader = cmd.ExecuteReader
        If READER.Read Then
            ByteOperation = GC__MODIFY
            If Trim(READER.GetString(0)) = "Y" Then
                chkIsCouseling.Checked = True
            Else
                chkIsCouseling.Checked = False
            End If
            dtCounselingDate.Value = READER.GetDateTime(1)

            If Trim(READER.GetString(2)) = "Y" Then
                chkIsTestExam.Checked = True
            Else
                chkIsTestExam.Checked = False
            End If
            dtTestExam.Value = READER.GetDateTime(3)

            ' GetInt16 expects NoOfMinutes to be a 16-bit integer; the Short is converted to text
            ' for the box.
            txtMinutes.Text = READER.GetInt16(4)
        Else
            ' With no saved row, both boxes are cleared, leaving their inputs disabled, and the
            ' next save counts as an add.
            chkIsCouseling.Checked = False
            chkIsTestExam.Checked = False
            ByteOperation = GC__ADDNEW
        End If
        mycon.Close()
    End Sub

    Private Sub chkIsCouseling_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsCouseling.CheckedChanged
        If chkIsCouseling.Checked = True Then
            dtCounselingDate.Enabled = True
        Else
            dtCounselingDate.Enabled = False
        End If
    End Sub

    Private Sub chkIsTestExam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsTestExam.CheckedChanged
        If chkIsTestExam.Checked = True Then
            dtTestExam.Enabled = True
            txtMinutes.Enabled = True
        Else
            dtTestExam.Enabled = False
            txtMinutes.Enabled = False
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
End Class
