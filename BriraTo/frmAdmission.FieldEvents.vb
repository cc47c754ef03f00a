' Event handlers and helpers for the admission form that look up related records over OleDb, fill
' form controls from them, limit keystrokes in numeric boxes and save the subjects chosen for a
' registration. Each lookup opens its own connection from ConString, runs queries with positional
' ? markers, writes the results into controls and closes the connection. Choosing a course decides
' which parts, documents and semester options appear, and the part list it fills into lstSubInPart
' is what SaveChoosenSubjects later reads to find the part sequence number. Form-level values such
' as byteOperation, FormPrefix, FormTypeCode and tmpFirstItem are shared across these methods.
Imports System.Data.OleDb
Imports SelvoRix
Partial Public Class frmAdmission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies a sold form's candidate details into the form, but only in add-new mode with both
    ''' form number and form type filled in. The form type description shown in cmbFormType is
    ''' turned into a code first, because P_FormSale is keyed by code, number and session. The
    ''' connection is opened and closed even when the guard fails.
    ''' </summary>
    Private Sub getAdmissionFormDetails()
        Dim cmdAdmissionFormDetails As OleDbCommand
        Dim drAdmissionFormDetails As OleDbDataReader

        Dim ConAdmissionFormDetails As Object = New OleDbConnection
        With ConAdmissionFormDetails
            .ConnectionString = ConString
            .Open()
        End With

        If byteOperation = GC__ADDNEW And Trim(txtFormNo.Text) <> "" And Trim(cmbFormType.Text) <> "" Then
            FormTypeCode = GetFormTypeCodeToDesc(cmbFormType.Text)
            ' OleDb binds ? markers by position and ignores parameter names, so the three
            ' Parameters.Add calls must stay in the order FormTypeCode, Form_No, SessionCode.
            cmdAdmissionFormDetails = New OleDbCommand("Select CandidateName,FatherName,CourseCode,Part_Seq_No,Gender,Category,FormNoPrefix,EnrollType,ContactNos,AadhaarNo,MotherName,DOB From P_FormSale Where FormTypeCode=? And Form_No=? And SessionCode=? And Flag<>'C'", ConAdmissionFormDetails)
            cmdAdmissionFormDetails.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(FormTypeCode)))
            cmdAdmissionFormDetails.Parameters.Add(New OleDbParameter("@Form_No", txtFormNo.Text))
            cmdAdmissionFormDetails.Parameters.Add(New OleDbParameter("@SessionCode", cmbSessionCode.Text))
            drAdmissionFormDetails = cmdAdmissionFormDetails.ExecuteReader()

            ' Only the first matching row is used. Columns are read by their position in the
            ' SELECT list, so reordering that list means renumbering every Get call; each column
            ' must also hold a value of the type read here.
            If drAdmissionFormDetails.Read Then
                txtStudentName.Text = Trim(drAdmissionFormDetails.GetString(0))
                txtFatherName.Text = Trim(drAdmissionFormDetails.GetString(1))
                cmbCourseCode.Text = Trim(drAdmissionFormDetails.GetString(2))
                ' The part name shown is derived from the course code and the byte Part_Seq_No
                ' through GetPart rather than stored in the sale record.
                cmbPart.Text = Trim(GetPart(Trim(drAdmissionFormDetails.GetString(2)), drAdmissionFormDetails.GetByte(3)))
                cmbGender.Text = Trim(drAdmissionFormDetails.GetString(4))
                cmbCategory.Text = Trim(drAdmissionFormDetails.GetString(5))
                FormPrefix = Trim(drAdmissionFormDetails.GetString(6))
                cmbEnrollmentType.Text = Trim(drAdmissionFormDetails.GetString(7))
                txtContact1.Text = Trim(drAdmissionFormDetails.GetString(8))
                txtAadhaarNo.Text = Trim(drAdmissionFormDetails.GetString(9))
                txtMotherName.Text = Trim(drAdmissionFormDetails.GetString(10))
                dtDOB.Value = drAdmissionFormDetails.GetDateTime(11)
            Else
                ' With no matching sale, FormPrefix is reset so a prefix from an earlier lookup is
                ' not carried over; the other controls keep whatever they held.
                FormPrefix = ""
            End If
        End If

        ConAdmissionFormDetails.Close()
    End Sub

    ''' <summary>
    ''' On leaving the location box, the location is normalised with ProperText and a PIN is
    ''' borrowed from the first student record at that location that has a non-empty PIN. If none is
    ''' found, txtPIN keeps its current text.
    ''' </summary>
    Private Sub cmbLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation.LostFocus
        Dim cmdLocation As OleDbCommand
        Dim drLocation As OleDbDataReader

        Dim ConLocation As Object = New OleDbConnection
        With ConLocation
            .ConnectionString = ConString
            .Open()
        End With

        ' Normalising before the query means the lookup and the box both use the same cased text.
        cmbLocation.Text = ProperText(cmbLocation.Text)

        cmdLocation = New OleDbCommand("Select PIN From P_Student Where Location=? And PIN <>''", ConLocation)
        cmdLocation.Parameters.Add(New OleDbParameter("@Location", Trim(cmbLocation.Text)))
        drLocation = cmdLocation.ExecuteReader()

        If drLocation.Read Then
            txtPIN.Text = drLocation.GetString(0)
        End If

        cmdLocation = Nothing
        drLocation = Nothing

        ConLocation.Close()
    End Sub

    ''' <summary>
    ''' GetDigit is given the current text and the key code; a key code of 0 after the call is
    ''' treated as rejection, and setting e.Handled keeps that character out of the box.
    ''' </summary>
    Private Sub txtPIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPIN.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtPIN.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as the PIN box, applied to the first contact number.
    ''' </summary>
    Private Sub txtContact1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContact1.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtContact1.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter, applied to the second contact number.
    ''' </summary>
    Private Sub txtContact2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContact2.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtContact2.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds everything that depends on the course: description, part lists, required documents
    ''' and semester options, all from one connection.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cmdCourse As OleDbCommand
        Dim drCourse As OleDbDataReader

        Dim ConCourse As Object = New OleDbConnection
        With ConCourse
            .ConnectionString = ConString
            .Open()
        End With

        cmdCourse = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", ConCourse)
        cmdCourse.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' With no matching course, ExecuteScalar returns Nothing, and CStr then Trim leave the
        ' description empty.
        txtCourseDescription.Text = Trim(CStr(cmdCourse.ExecuteScalar()))

        cmdCourse = Nothing

        ' Parts are ordered by Part_Seq_No so the first item added is always the lowest part in
        ' sequence.
        cmdCourse = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=? Order By Part_Seq_No", ConCourse)
        cmdCourse.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        drCourse = cmdCourse.ExecuteReader

        ' Both part lists are cleared before refilling so parts from the previously selected
        ' course do not linger.
        cmbPart.Items.Clear()
        lstSubInPart.Items.Clear()
        tmpFirstItem = ""

        Do While drCourse.Read
            cmbPart.Items.Add(Trim(drCourse.GetString(0)))
            lstSubInPart.Items.Add(Trim(drCourse.GetString(0)))

            If AdmissionRestrict And Trim(cmbYesNo.Text) = "No" And byteOperation = GC__ADDNEW Then
                Exit Do
            End If

        Loop

        ' Only documents flagged ShowLock=1 for this course are listed.
        cmdCourse = New OleDbCommand("Select DocDesc From P_RequiredDocument Where ShowLock=1 And CourseCode=?", ConCourse)
        cmdCourse.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        drCourse = cmdCourse.ExecuteReader

        lstDocuments.Items.Clear()
        Do While drCourse.Read
            lstDocuments.Items.Add(Trim(drCourse.GetString(0)))
        Loop

        cmdCourse = Nothing

        ConCourse.Close()

        ' A semester course enables an empty semester list for the user to fill; otherwise the
        ' semester is pinned to "0", the value SaveChoosenSubjects also clears when it replaces
        ' saved subjects.
        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Fills the session description when focus leaves the session box; a blank session skips the
    ''' query and leaves the old description in place.
    ''' </summary>
    Private Sub cmbSessionCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.LostFocus
        Dim cmdSession As OleDbCommand

        Dim ConSession As Object = New OleDbConnection
        With ConSession
            .ConnectionString = ConString
            .Open()
        End With

        cmdSession = New OleDbCommand("Select SessionDesc From P_Session Where SessionCode=?", ConSession)
        cmdSession.Parameters.Add(New OleDbParameter("@SessionCode", Trim(cmbSessionCode.Text)))
        If Trim(cmbSessionCode.Text) <> "" Then
            txtSessionDescription.Text = Trim(CStr(cmdSession.ExecuteScalar()))
        End If
        cmdSession = Nothing

        ConSession.Close()
    End Sub

    ''' <summary>
    ''' Pressing Enter (code 13) in the enrollment number box saves the form; every other key passes
    ''' through unchanged.
    ''' </summary>
    Private Sub txtEnrollmentNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnrollmentNumber.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = vbKeyReturn Then
            SaveData()
        End If
    End Sub

    Private Sub cmdAddSubjects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSubjects.Click
        SaveChoosenSubjects()
    End Sub

    ''' <summary>
    ''' The part sequence number comes from the arguments, but the guard checks the course and part
    ''' controls, so nothing is filled while either control is blank.
    ''' </summary>
    Private Sub FillSujectList(ByVal CourseCode As String, ByVal Part As String, ByVal RegNo As Long)
        Dim bytPartSeqNo As Byte = GetPartSeqNo(CourseCode, Part)

        If Trim(cmbCourseCode.Text) <> "" And Trim(cmbPart.Text) <> "" Then
            ' Each subject combo is filled for its own slot number 1 to 6, the same slot number
            ' SaveChoosenSubjects stores as SubNo.
            FillSubjectsInCmb(CmbSub1, CourseCode, bytPartSeqNo, cmbSemester.Text, 1)
            FillSubjectsInCmb(CmbSub2, CourseCode, bytPartSeqNo, cmbSemester.Text, 2)
            FillSubjectsInCmb(CmbSub3, CourseCode, bytPartSeqNo, cmbSemester.Text, 3)
            FillSubjectsInCmb(CmbSub4, CourseCode, bytPartSeqNo, cmbSemester.Text, 4)
            FillSubjectsInCmb(CmbSub5, CourseCode, bytPartSeqNo, cmbSemester.Text, 5)
            FillSubjectsInCmb(CmbSub6, CourseCode, bytPartSeqNo, cmbSemester.Text, 6)

            ' Saved choices are put back into the combos only when isBeforeNEPChoosenSubjects says
            ' they exist in that form for this registration and part.
            If isBeforeNEPChoosenSubjects(RegNo, bytPartSeqNo) Then
                SetChoosenSubjects(RegNo, bytPartSeqNo)
            End If
        End If
    End Sub

    Private Sub ExitPoint()
        ' The registration number is cleared before the form closes.
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the stored subject choices for the current registration, part and semester with the
    ''' six combo selections, as one transaction.
    ''' </summary>
    Private Sub SaveChoosenSubjects()
        Dim ConSubjectChoosen As Object = New OleDbConnection
        Dim cmdSubjectChoosen As OleDbCommand

        Dim subjectscode As String
        Dim trans As OleDbTransaction
        Dim bytOldPart_Seq_No As Byte = 0
        Dim bytPartSeqNo As Byte

        ' With every slot blank the user is warned and nothing is opened or deleted.
        If Trim(CmbSub1.Text) = "" And Trim(CmbSub2.Text) = "" And Trim(CmbSub3.Text) = "" And Trim(CmbSub4.Text) = "" And Trim(CmbSub5.Text) = "" And Trim(CmbSub6.Text) = "" Then
            MsgBox("You Have Not Selected Any Subject.", MsgBoxStyle.Critical)
            Exit Sub
        Else
            ' The part sequence comes from the item selected in lstSubInPart, not from cmbPart.
            bytPartSeqNo = GetPartSeqNo(cmbCourseCode.Text, lstSubInPart.Text)
        End If

        With ConSubjectChoosen
            .ConnectionString = ConString
            .Open()

            ' Running the delete and all inserts in one transaction means either the full new set
            ' is stored or the old rows stay.
            trans = .BeginTransaction

            Try
                ' Deletes the rows for this registration and part in the chosen semester and in
                ' semester 0. For registration 1024, part 2 and semester "3", rows with SemesterNo
                ' 3 or 0 are removed. A non-numeric registration number makes Long.Parse throw,
                ' which the Catch turns into a rollback.
                cmdSubjectChoosen = New OleDbCommand("Delete From P_SubjectsChoosen Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytPartSeqNo & " And (SemesterNo=? or SemesterNo=0)", ConSubjectChoosen)
                cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                cmdSubjectChoosen.Transaction = trans
                cmdSubjectChoosen.ExecuteNonQuery()

                If Trim(CmbSub1.Text) <> "" Then
                    ' The subject code is the text before the first "~"; "PHY101~Physics" gives
                    ' "PHY101". An entry without "~" makes InStr return 0 and Mid fail with a
                    ' negative length, rolling back the save.
                    subjectscode = Mid(CmbSub1.Text, 1, InStr(1, CmbSub1.Text, "~") - 1)
                    cmdSubjectChoosen = New OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", ConSubjectChoosen)
                    cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                    cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubjectCode", subjectscode))
                    ' SubNo records the slot number, so a subject in slot 3 keeps SubNo 3 even
                    ' when slots 1 and 2 are blank.
                    cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubNo", 1))
                    cmdSubjectChoosen.Transaction = trans
                    cmdSubjectChoosen.ExecuteNonQuery()
                    cmdSubjectChoosen = Nothing
                End If

                ' Slots 2 to 6 repeat the slot 1 insert with their own SubNo; blank slots add no
                ' row.
                If Trim(CmbSub2.Text) <> "" Then subjectscode = Mid(CmbSub2.Text, 1, InStr(1, CmbSub2.Text, "~") - 1) : cmdSubjectChoosen = New OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", ConSubjectChoosen) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubjectCode", subjectscode)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubNo", 2)) : cmdSubjectChoosen.Transaction = trans : cmdSubjectChoosen.ExecuteNonQuery() : cmdSubjectChoosen = Nothing
                If Trim(CmbSub3.Text) <> "" Then subjectscode = Mid(CmbSub3.Text, 1, InStr(1, CmbSub3.Text, "~") - 1) : cmdSubjectChoosen = New OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", ConSubjectChoosen) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubjectCode", subjectscode)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubNo", 3)) : cmdSubjectChoosen.Transaction = trans : cmdSubjectChoosen.ExecuteNonQuery() : cmdSubjectChoosen = Nothing
                If Trim(CmbSub4.Text) <> "" Then subjectscode = Mid(CmbSub4.Text, 1, InStr(1, CmbSub4.Text, "~") - 1) : cmdSubjectChoosen = New OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", ConSubjectChoosen) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubjectCode", subjectscode)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubNo", 4)) : cmdSubjectChoosen.Transaction = trans : cmdSubjectChoosen.ExecuteNonQuery() : cmdSubjectChoosen = Nothing
                If Trim(CmbSub5.Text) <> "" Then subjectscode = Mid(CmbSub5.Text, 1, InStr(1, CmbSub5.Text, "~") - 1) : cmdSubjectChoosen = New OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", ConSubjectChoosen) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubjectCode", subjectscode)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubNo", 5)) : cmdSubjectChoosen.Transaction = trans : cmdSubjectChoosen.ExecuteNonQuery() : cmdSubjectChoosen = Nothing
                If Trim(CmbSub6.Text) <> "" Then subjectscode = Mid(CmbSub6.Text, 1, InStr(1, CmbSub6.Text, "~") - 1) : cmdSubjectChoosen = New OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", ConSubjectChoosen) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubjectCode", subjectscode)) : cmdSubjectChoosen.Parameters.Add(New OleDbParameter("@SubNo", 6)) : cmdSubjectChoosen.Transaction = trans : cmdSubjectChoosen.ExecuteNonQuery() : cmdSubjectChoosen = Nothing
                ' Commit comes only after every insert has succeeded.
                trans.Commit()
                .Close()
            Catch MyException As Exception
                MsgBox(MyException.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trans.Rollback()
                .Close()
            End Try
        End With
    End Sub
End Class
