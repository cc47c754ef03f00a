' Windows form that moves a student to another course for the current session. Loading fills the
' course list with active course codes and records the session. Leaving the registration box
' checks that the student exists, then PrintData shows their details and part sequence for that
' session. Choosing a course shows its description and the part label for that stored sequence.
' SaveData updates the course code in one transaction, then closes the form.
Imports System.Data.OleDb
Imports DatabaseLibrary
Imports CommonLibrary
Imports ModuleLinkLibrary
Public Class frmCourseChange
    ''' <summary>
    ''' Permission object whose Display and Modify flags must equal "Y" before PrintData and
    ''' SaveData will proceed.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(122)
    ''' <summary>
    ''' Session code taken at load time; PrintData uses it to pick the student's part row.
    ''' </summary>
    Dim byteSessionCode As Byte
    ''' <summary>
    ''' Part sequence read by PrintData and reused by the course list handler and the fee voucher
    ''' query; it stays 0 until a student has been loaded.
    ''' </summary>
    Dim bytePartSeqNo As Byte
    Private Sub frmCourseChange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so Ctrl+F gives &H20046 \ &H10000 =
        ' 2, while Ctrl+Shift+F gives 3 and does not match.
        Dim Shift As Short = e.KeyData \ &H10000 'This line get shift key state

        If KeyCode = Keys.F And Shift = 2 Then 'find key
            ShowFindAndSetRegistrationNo(txtRegNumber)
        End If

    End Sub

    Private Sub frmCourseChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Conn_Class As Object = New OleDbConnection
        With Conn_Class
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        MdiParent = MDIParent1
        Dim CourseCodeCommand As New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Conn_Class)
        Dim CourseCodeReader As OleDbDataReader = CourseCodeCommand.ExecuteReader()
        cmbCourseCode.Items.Clear()
        While CourseCodeReader.Read
            ' Codes are trimmed so that the text saved later carries no padding.
            cmbCourseCode.Items.Add(Trim(CourseCodeReader.GetString(0)))
        End While
        ' Read once here, so a session change made elsewhere while the form is open is not picked
        ' up.
        byteSessionCode = G__CUR_SESSIONCODE
        lblSession.Text = Trim(G__CUR_SESSIONDESC)
        txtRegNumber.Focus()
        Conn_Class.Close()
    End Sub

    Private Sub frmCourseChange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim ASCII As Short = Asc(e.KeyChar)
        If ASCII = vbKeyEscape Then    'Esc
            ExitPoint()
        ElseIf ASCII = vbKeyReturn Then    'carrage return
            ' Enter moves focus to the next control, as Tab would.
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(ASCII)
        ' A zero code marks the keystroke as handled so it is discarded.
        If ASCII = 0 Then e.Handled = True

    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim ASCII As Short = Asc(e.KeyChar)
        ' GetDigit receives the typed code for this unsigned integer mode, and a zero left in
        ' ASCII afterwards means the key is dropped.
        GetDigit(txtRegNumber.Text, ASCII, Mode.Unsignedint)
        e.KeyChar = Chr(ASCII)
        If ASCII = 0 Then e.Handled = True

    End Sub

    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim Conn_Class As Object = New OleDbConnection
        Dim RegNoCommand As OleDbCommand
        With Conn_Class
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Try
        If Trim(txtRegNumber.Text) <> "" Then
            RegNoCommand = New OleDbCommand("Select Registration_No From P_Student Where Registration_No=? ", Conn_Class)
            ' Digits beyond the Long range make Long.Parse throw; the Finally block still closes
            ' the connection.
            RegNoCommand.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(Trim(txtRegNumber.Text))))
            ' A matching scalar means the student row exists; anything else clears the shown
            ' details and returns focus so the number can be corrected.
            If RegNoCommand.ExecuteScalar = Long.Parse(txtRegNumber.Text) Then
                PrintData(Long.Parse(Trim(txtRegNumber.Text)))
            Else
                lblName.Text = ""
                lblFatherName.Text = ""
                lblCourse.Text = ""
                lblPart.Text = ""
                MsgBox("Registration Number Dose Not Exists.", MsgBoxStyle.Critical)
                txtRegNumber.Focus()
            End If
            RegNoCommand = Nothing
        End If
        Finally
            Conn_Class.Close()
        End Try
    End Sub

    Private Sub ExitPoint()
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            ' The new part label combines the chosen course with the part sequence loaded for the
            ' current student.
            lblNewPart.Text = GetPart(cmbCourseCode.Text, bytePartSeqNo)
        End If
    End Sub

    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub SaveData()
        ' The permission check runs before any connection is opened.
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to change the course of student.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Conn_Class As Object = New OleDbConnection
        Dim CourseCodeCommand As OleDbCommand
        With Conn_Class
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        ' Each validation failure closes the connection itself, because these exits come before
        ' the Try block.
        If Trim(txtRegNumber.Text) = "" Then
            MsgBox("Registration Number Should Not Be Blank", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            Conn_Class.Close()
            Exit Sub
        End If
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not Be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Conn_Class.Close()
            Exit Sub
        End If
        Dim oledbTran As OleDbTransaction
        ' The update runs inside this transaction, so a failure is rolled back and the student's
        ' course stays unchanged.
        oledbTran = Conn_Class.BeginTransaction
        Try
            CourseCodeCommand = New OleDbCommand("Update P_Student Set CourseCode=? Where Registration_No=? ", Conn_Class)
            CourseCodeCommand.Parameters.Add(New OleDbParameter("@CourseCode", cmbCourseCode.Text))
            CourseCodeCommand.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(Trim(txtRegNumber.Text))))
            ' OleDb requires a command on a connection with a pending transaction to be enlisted
            ' in it, or execution fails.
            CourseCodeCommand.Transaction = oledbTran
            CourseCodeCommand.ExecuteNonQuery()
            CourseCodeCommand = Nothing
            oledbTran.Commit()
            Conn_Class.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            oledbTran.Rollback()
            Conn_Class.Close()
        End Try
        ' The form closes whether the update committed or was rolled back.
        Me.Close()
    End Sub

    Private Sub PrintData(ByVal lngRegistrationNo As Long)
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the course change information.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim CourseCodeCommand As OleDbCommand
        Dim CourseCodeReader As OleDbDataReader
        Dim Conn_Class As Object = New OleDbConnection
        With Conn_Class
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Try
        ' Joins the student with their part row for the stored session; only the first matching
        ' row is read.
        CourseCodeCommand = New OleDbCommand("Select StudentName,CourseCode,Part_Seq_No,FatherName From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=" & lngRegistrationNo & " And P_Student.Registration_No=P_StudentInPart.Registration_No " & _
        "And P_StudentInPart.SessionCode=" & byteSessionCode & " ", Conn_Class)
        CourseCodeReader = CourseCodeCommand.ExecuteReader()
        If CourseCodeReader.Read Then
            lblName.Text = CourseCodeReader.GetString(0)
            lblFatherName.Text = CourseCodeReader.GetString(3)
            ' Kept in the field so later course choices and the fee check below use the same part.
            bytePartSeqNo = CourseCodeReader.GetByte(2)
            lblCourse.Text = GetCourseDescToCourseCode(CourseCodeReader.GetString(1))
            lblPart.Text = GetPart(CourseCodeReader.GetString(1), CourseCodeReader.GetByte(2))
        Else
            MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            Conn_Class.Close()
            Exit Sub
        End If
        CourseCodeCommand = Nothing
        CourseCodeReader = Nothing
        'Check Installment of the student.
        CourseCodeCommand = New OleDbCommand("Select Installment_no,Installment_noTo From P_FeeVoucher Where Registration_No=" & lngRegistrationNo & " And Part_Seq_No=" & bytePartSeqNo & " ", Conn_Class)
        CourseCodeReader = CourseCodeCommand.ExecuteReader
        If CourseCodeReader.Read Then
            lblCheckPaid.Visible = True
        Else
            lblCheckPaid.Visible = False
        End If
        CourseCodeCommand = Nothing
        CourseCodeReader = Nothing
        Finally
            Conn_Class.Close()
        End Try
    End Sub

End Class
