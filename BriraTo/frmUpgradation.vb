' Runs the form that upgrades a registered student into a course part for the current session,
' records the section and upgrade type, and keeps the subjects chosen for that part. Leaving the
' registration box checks that the student exists and then calls PrintData. PrintData loads the
' student, decides between NEW and MODIFY from any P_StudentInPart row for this session, works out
' the part to offer, and fills the semester and subject combos through FillSujectList and
' FillSubjectsInCmb. The Add Subjects button must save the subject choices before SaveData will
' accept an upgrade, because SaveData refuses a part with no P_SubjectsChoosen rows. The opener
' sets ByteOperation, PrintData and the keyboard handlers change it, and SaveData decides which
' statements to run from it.
Option Explicit On

Imports BriraTo.CommonLibrary
Imports BriraTo.DatabaseLibrary
Imports BriraTo.ModuleLinkLibrary
Public Class frmUpgradation
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Current mode of the form: GC__ADDNEW, GC__MODIFY or GC__DELETE. The caller sets it,
    ''' PrintData overwrites it from the database, and Ctrl+D switches it to delete only for the
    ''' length of one save.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Permission flags for this screen. SaveData and PrintData allow an action only when its flag
    ''' is exactly "Y".
    ''' </summary>
    Private Perm As New PermissionOnCCC(120)

    ''' <summary>
    ''' In add mode the session boxes take the current session from globals, and PrintData later
    ''' reads txtSessionCode for its lookups. The upgrade type defaults to Next-Part, which makes
    ''' PrintData offer the part after the highest one already recorded.
    ''' </summary>
    Private Sub frmUpgradation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        If ByteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
            txtSessionCode.Text = G__CUR_SESSIONCODE
            txtSessionDescription.Text = G__CUR_SESSIONDESC
        End If
        cmbUpgradeType.Text = "Next-Part"
    End Sub

    ''' <summary>
    ''' Escape closes the form through ExitPoint. Enter acts like Tab everywhere except the section
    ''' box, where txtSection_KeyPress saves instead. A character code of zero is marked handled so
    ''' that nothing is typed.
    ''' </summary>
    Private Sub frmUpgradation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAsciiCode As Short
        KeyAsciiCode = Asc(e.KeyChar)
        If KeyAsciiCode = System.Windows.Forms.Keys.Escape Then
            ExitPoint()
        ElseIf KeyAsciiCode = System.Windows.Forms.Keys.Enter And Not Me.ActiveControl.Name = txtSection.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAsciiCode)
        If KeyAsciiCode = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' KeyData holds the modifier bits above the key code, so dividing by &amp;H10000 leaves them
    ''' alone. Ctrl+S gives &amp;H20053, which divides to 2, while Ctrl+Shift+S divides to 3 and is
    ''' ignored. Shift = 2 therefore means Ctrl with no other modifier.
    ''' </summary>
    Private Sub frmUpgradation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Ctrl+S saves unless focus is in the registration box, so a half-typed number is never
        ' saved before its lookup runs.
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 And Not Me.ActiveControl.Name = txtRegNumber.Name Then
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And (ByteOperation <> GC__ADDNEW) And Not Me.ActiveControl.Name = txtRegNumber.Name Then
            ByteOperation = GC__DELETE
            SaveData()
            ' If SaveData returned early (no permission, a failed check or the restricted-session
            ' case) the mode is still delete. It reverts to modify so a later Ctrl+S does not
            ' delete.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        ElseIf KeyCode = System.Windows.Forms.Keys.F And Shift = 2 And ByteOperation = GC__ADDNEW Then
            ' Ctrl+F, in add mode only, hands the registration box to
            ' ShowFindAndSetRegistrationNo.
            Call ShowFindAndSetRegistrationNo(txtRegNumber)
        End If
    End Sub

    ''' <summary>
    ''' GetDigit filters the key with Mode.Unsignedint. A code it leaves as zero is marked handled,
    ''' so the character never reaches the box.
    ''' </summary>
    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim KeyAsciiCode As Short
        KeyAsciiCode = Asc(e.KeyChar)
        Call GetDigit(txtRegNumber.Text, KeyAsciiCode, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAsciiCode)
        If KeyAsciiCode = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim cmdchek As System.Data.OleDb.OleDbCommand

        ' A separate connection is opened just for this existence check and is closed at the end
        ' of the handler.
        Dim oconCheck As Object = New System.Data.OleDb.OleDbConnection
        oconCheck.ConnectionString = ConString
        oconCheck.Open()
        ' Val turns a blank box into 0, so the command can still be built. It only runs when the
        ' box is not blank.
        cmdchek = New System.Data.OleDb.OleDbCommand("Select Registration_No From P_Student Where Registration_No=" & CLng(Val(Trim(txtRegNumber.Text))) & " ", oconCheck)
        If Trim(txtRegNumber.Text) <> "" Then
            ' The scalar is the matching registration number, or nothing when no row exists. In
            ' that case it does not equal the typed number, the message is shown and focus goes
            ' back to the box.
            If cmdchek.ExecuteScalar = Long.Parse(txtRegNumber.Text) Then
                PrintData(Long.Parse(Trim(txtRegNumber.Text)))
            Else
                MsgBox("Registration Number Does Not Exists.", MsgBoxStyle.Critical)
                txtRegNumber.Focus()
            End If
        End If
        oconCheck.Close()
    End Sub

    ''' <summary>
    ''' Reloads the student when the upgrade type changes, because PrintData picks the offered part
    ''' differently for Next-Part than for Ex-Student and Left-Exam. PrintData disables this combo
    ''' in modify mode, so this happens only for a new upgrade.
    ''' </summary>
    Private Sub cmbYesNo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUpgradeType.SelectedValueChanged
        If Trim(txtRegNumber.Text) <> "" Then
            Call PrintData(Long.Parse(Trim(txtRegNumber.Text)))
        End If
    End Sub

    ''' <summary>
    ''' Enter in the section box, the last entry field, saves at once. This is why the form-level
    ''' Enter-to-Tab rule skips this box.
    ''' </summary>
    Private Sub txtSection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection.KeyPress
        Dim KeyAsciiCode As Short
        KeyAsciiCode = Asc(e.KeyChar)
        If KeyAsciiCode = Keys.Enter Then
            SaveData()
        End If
    End Sub

    Private Sub txtSection_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection.LostFocus
        ' The section is stored in upper case once focus leaves the box.
        txtSection.Text = UCase(txtSection.Text)
    End Sub

    ''' <summary>
    ''' Blanking the registration number first means a LostFocus raised while the form closes skips
    ''' the lookup and its message.
    ''' </summary>
    Private Sub ExitPoint()
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves in this order: a permission check for the current mode, then the part and registration
    ''' number, then a check that subjects exist for the part, then the delete restriction, then
    ''' user confirmation, and last the writes in one transaction. Every early exit after the
    ''' connection opens closes it again.
    ''' </summary>
    Private Sub SaveData()

        ' Each mode has its own permission flag. Any value other than "Y" stops the save before a
        ' connection is opened.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to upgrade the student.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify the upgraded record.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete upgraded record.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim oconStudent As Object = New System.Data.OleDb.OleDbConnection
        oconStudent.ConnectionString = ConString
        oconStudent.Open()

        ' Part and registration number are checked after the connection opens, so each of these
        ' exits has to close it.
        If Trim(txtPart.Text) = "" Then
            MsgBox("Part Of The Course Should Not be Blank", MsgBoxStyle.Critical)
            txtPart.Focus()
            oconStudent.Close()
            Exit Sub
        End If

        If Trim(txtRegNumber.Text) = "" Then
            MsgBox("Registration Number Should Not Be Blank", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            oconStudent.Close()
            Exit Sub
        End If

        Dim bytPartSeqNo As Byte
        ' GetPartSeqNo turns the course code and the part name shown on the form into the numeric
        ' part sequence that the tables use as a key.
        bytPartSeqNo = GetPartSeqNo(txtCourse.Text, txtPart.Text)

        ' Subjects must already be saved for this registration and part, through the Add Subjects
        ' button. Otherwise the upgrade is refused and focus goes to the subject part list.
        If Not IsAnyRecord("P_SubjectsChoosen", " Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytPartSeqNo & " ") Then
            MsgBox("Subjects have not been choosen for the " & txtPart.Text, MsgBoxStyle.Critical)
            lstSubInPart.Focus()
            oconStudent.Close()
            Exit Sub
        End If

        ' When the student's admission session in P_Student equals the session on this form, the
        ' part row belongs to the admission and is not deleted here. Only rows added in a later
        ' session can be deleted.
        If ByteOperation = GC__DELETE Then
            cmd = New System.Data.OleDb.OleDbCommand("Select SessionCode From P_Student Where Registration_No=" & Long.Parse(Trim(txtRegNumber.Text)) & " ", oconStudent)
            ' Byte.Parse means the session code in the box must be a number from 0 to 255.
            If cmd.ExecuteScalar = Byte.Parse(txtSessionCode.Text) Then
                MsgBox("Deletion restricted...! This record only be deleted from Admission Form.", MsgBoxStyle.Critical)
                txtRegNumber.Focus()
                cmd = Nothing
                oconStudent.Close()
                Exit Sub
            End If
            cmd = Nothing
        End If

        ' Maps the upgrade type to the stored flag: Ex-Student to Y, Left-Exam to L, and anything
        ' else, including Next-Part, to N. PrintData maps these flags back to combo text.
        Dim strIsExStudent As String
        If Trim(cmbUpgradeType.Text) = "Ex-Student" Then
            strIsExStudent = "Y"
        ElseIf Trim(cmbUpgradeType.Text) = "Left-Exam" Then
            strIsExStudent = "L"
        Else
            strIsExStudent = "N"
        End If

        ' MYQUIT is YES only when the user confirms the operation.
        Call ShowQuit(ByteOperation)
        If MYQUIT = YES Then
            bytPartSeqNo = GetPartSeqNo(txtCourse.Text, txtPart.Text)

            ' All statements of the chosen branch run in this one transaction, so the part row and
            ' the student status, or the part row and its chalan rows, are committed or rolled
            ' back together.
            Dim transPSI As System.Data.OleDb.OleDbTransaction = oconStudent.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    ' OleDb binds the ? markers by position, not by name. The section parameter
                    ' must be added before the upgrade-type parameter to match their order in the
                    ' Values list. The upgrade date comes from MakeDateConstForUpdt, using the
                    ' current date and the database environment.
                    cmd = New System.Data.OleDb.OleDbCommand("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection,DOU,IsExStudent) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & "," & Byte.Parse(txtSessionCode.Text) & ",?," & MakeDateConstForUpdt(G__CUR_DATE, G__DATABASE_ENV) & ",? )", oconStudent)
                    cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@PartSection", Trim(txtSection.Text)))
                    cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@IsExStudent", Trim(strIsExStudent)))
                    cmd.Transaction = transPSI
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    ' A new upgrade also marks the student as Continue in P_Student.
                    cmd = New System.Data.OleDb.OleDbCommand("Update P_Student Set Status='Continue' Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " ", oconStudent)
                    cmd.Transaction = transPSI
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                ElseIf ByteOperation = GC__MODIFY Then
                    ' Rows are matched by registration number and session code, so a modify
                    ' rewrites the one part row of this session. That row's part, section and type
                    ' can all change.
                    cmd = New System.Data.OleDb.OleDbCommand("Update P_StudentInPart Set Part_Seq_No=" & bytPartSeqNo & ", PartSection=?,IsExStudent=? Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And SessionCode=" & txtSessionCode.Text & " ", oconStudent)
                    cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@PartSection", Trim(txtSection.Text)))
                    cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@IsExStudent", Trim(strIsExStudent)))
                    cmd.Transaction = transPSI
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                ElseIf ByteOperation = GC__DELETE Then
                    ' Deleting the part row also removes the P_BankChalan rows for the same
                    ' registration, session and part sequence.
                    cmd = New System.Data.OleDb.OleDbCommand("Delete From P_StudentInPart Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And SessionCode=" & txtSessionCode.Text & " ", oconStudent)
                    cmd.Transaction = transPSI
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                    cmd = New System.Data.OleDb.OleDbCommand("Delete From P_BankChalan Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And SessionCode=" & txtSessionCode.Text & " And Part_Seq_No=" & bytPartSeqNo & "", oconStudent)
                    cmd.Transaction = transPSI
                    cmd.ExecuteNonQuery()
                End If

                transPSI.Commit()
                ' G_LASTREGNO is set only after a successful commit.
                G_LASTREGNO = txtRegNumber.Text
                oconStudent.Close()
            Catch excP As Exception
                Call MsgBox(excP.Message)
                Call MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                transPSI.Rollback()
                oconStudent.Close()
            End Try

            ' Whether the writes committed or rolled back, this form closes and
            ' ShowUpgradationForm is called with GC__ADDNEW for the next entry.
            Me.Close()
            Call ShowUpgradationForm(GC__ADDNEW)

        Else
            ' The user declined. A pending delete returns to modify so the form stays in its
            ' earlier state.
            If ByteOperation = GC__DELETE Then
                ByteOperation = GC__MODIFY
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the form for one registration number and sets the mode. NEW or MODIFY depends on
    ''' whether a P_StudentInPart row exists for the session in txtSessionCode. It then loads the
    ''' photo, the semester choices and the subject combos. Nothing changes when the Display
    ''' permission is not "Y" or no student row is found.
    ''' </summary>
    Private Sub PrintData(ByVal lngRegistrationNo As Long)
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the upgradation details.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cmdSearchStudent As System.Data.OleDb.OleDbCommand
        Dim oconStudent As Object = New System.Data.OleDb.OleDbConnection
        oconStudent.ConnectionString = ConString
        oconStudent.Open()
        ' The reader fields below are read by position, so the column order in this select must
        ' stay as written.
        cmdSearchStudent = New System.Data.OleDb.OleDbCommand("Select Registration_No,StudentName,FatherName,Address,Location,City,State,PIN,CourseCode,SessionCode From P_Student Where Registration_no=" & lngRegistrationNo & " ", oconStudent)
        Dim r1 As System.Data.OleDb.OleDbDataReader = cmdSearchStudent.ExecuteReader
        If r1.Read Then
            txtRegNumber.Text = r1.GetInt64(0)
            txtStudentName.Text = Trim(r1.GetString(1))
            txtFatherName.Text = Trim(r1.GetString(2))
            ' The five address fields are joined with commas and end with a full stop, for example
            ' "A, B, C, D, E.".
            txtAddress.Text = Trim(r1.GetString(3)) & ", " & Trim(r1.GetString(4)) + ", " & Trim(r1.GetString(5)) & ", " & Trim(r1.GetString(6)) & ", " & Trim(r1.GetString(7)) & "."

            txtCourse.Text = Trim(r1.GetString(8))

            Dim cmd As System.Data.OleDb.OleDbCommand
            cmd = New System.Data.OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", oconStudent)
            cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(r1.GetString(8))))
            ' Course description is looked up by the same course code, on the same connection,
            ' while the student reader is still open.
            txtCourseDesc.Text = Trim(cmd.ExecuteScalar)

            cmd = Nothing

            ' A part row for this registration and the form's session means the upgrade already
            ' exists. The form switches to MODIFY and shows the stored part, section and type.
            cmd = New System.Data.OleDb.OleDbCommand("Select Part_Seq_No,PartSection,IsExStudent From P_StudentInPart Where Registration_no=" & lngRegistrationNo & " And SessionCode=" & txtSessionCode.Text & " ", oconStudent)

            Dim r3 As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
            Dim freePartSeqNo As Byte
            If r3.Read Then
                txtOperation.Text = "MODIFY"
                ByteOperation = GC__MODIFY
                ' GetPart turns the stored part sequence back into the part name shown in txtPart.
                txtPart.Text = GetPart(Trim(r1.GetString(8)), r3.GetByte(0))
                txtSection.Text = Trim(r3.GetString(1))
                If Trim(r3.GetString(2)) = "Y" Then
                    cmbUpgradeType.Text = "Ex-Student"
                ElseIf Trim(r3.GetString(2)) = "L" Then
                    cmbUpgradeType.Text = "Left-Exam"

                Else
                    cmbUpgradeType.Text = "Next-Part"
                End If
                ' In modify mode the upgrade type is fixed to the stored value, so changing it
                ' cannot reload the form.
                cmbUpgradeType.Enabled = False
            Else
                ' No part row in this session means a new upgrade. The part to offer is worked out
                ' from the highest part sequence ever recorded for the student, in any session.
                txtOperation.Text = "NEW"
                ByteOperation = GC__ADDNEW
                cmbUpgradeType.Enabled = True


                cmd = Nothing
                cmd = New System.Data.OleDb.OleDbCommand("Select Max(Part_Seq_No) From P_StudentInPart Where Registration_no=" & lngRegistrationNo & " ", oconStudent)
                freePartSeqNo = cmd.ExecuteScalar
                cmd = Nothing
                If Trim(cmbUpgradeType.Text) = "Ex-Student" Or Trim(cmbUpgradeType.Text) = "Left-Exam" Then
                    cmd = New System.Data.OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=? And Part_Seq_No >= " & freePartSeqNo & " Order By Part_Seq_No ", oconStudent)
                Else
                    cmd = New System.Data.OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=? And Part_Seq_No > " & freePartSeqNo & " Order By Part_Seq_No ", oconStudent)
                End If
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(r1.GetString(8))))
                Dim r2 As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
                ' Only the first row is used, which is the lowest qualifying part. If the highest
                ' recorded part is 2, Next-Part offers part 3, while Ex-Student and Left-Exam
                ' offer part 2 again. When no row qualifies, txtPart is left blank.
                txtPart.Text = ""
                While r2.Read
                    txtPart.Text = Trim(r2.GetString(0))
                    Exit While
                End While
            End If
            ' The photo is loaded for both new and existing upgrades.
            Call setPhotoInPictureBox(lngRegistrationNo)

            ' The subject part list follows the part just shown. SaveChoosenSubjects and
            ' FillSujectList take the part from this list.
            lstSubInPart.Text = txtPart.Text
            Dim bytPartSeqNo As Byte
            bytPartSeqNo = GetPartSeqNo(txtCourse.Text, txtPart.Text)

            ' For a semester course, part n covers semesters 2n-1 and 2n, and the first is
            ' preselected. For example, part sequence 2 offers semesters 3 and 4 and starts on 3.
            ' Other courses get the single semester 0.
            If Trim(IsSemesterSystem(txtCourse.Text)) = "Y" Then
                lblSemester.Enabled = True
                cmbSemester.Enabled = True
                cmbSemester.Items.Clear()
                cmbSemester.Items.Add(bytPartSeqNo * 2 - 1)
                cmbSemester.Items.Add(bytPartSeqNo * 2)
                cmbSemester.Text = bytPartSeqNo * 2 - 1
            Else
                lblSemester.Enabled = False
                cmbSemester.Enabled = False
                cmbSemester.Items.Clear()
                cmbSemester.Items.Add("0")
                cmbSemester.Text = "0"
            End If

            ' The subject combos are refilled for the selected part and semester.
            If Trim(txtRegNumber.Text) <> "" Then
                Call FillSujectList(txtCourse.Text, lstSubInPart.Text, txtRegNumber.Text)
            End If
        End If
        oconStudent.Close()
    End Sub

    ''' <summary>
    ''' Changing the semester refills all six subject combos for that semester.
    ''' </summary>
    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        If Trim(txtRegNumber.Text) <> "" Then
            Call FillSujectList(txtCourse.Text, lstSubInPart.Text, txtRegNumber.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the six subject slots for a part, one call per slot number, and only when txtPart is
    ''' not blank. The RegNo parameter receives the registration text converted to Long. After
    ''' filling, rows saved with slot number 0 are laid over the combos by SetChoosenSubjects.
    ''' </summary>
    Private Sub FillSujectList(ByVal CourseCode As String, ByVal Part As String, ByVal RegNo As Long)
        Dim bytPartSeqNo As Byte
        bytPartSeqNo = GetPartSeqNo(CourseCode, Part)

        If Trim(txtPart.Text) <> "" Then
            ' The semester text is converted to the Byte semester parameter, so it is "0" for
            ' courses without semesters.
            Call FillSubjectsInCmb(CmbSub1, CourseCode, bytPartSeqNo, cmbSemester.Text, 1)
            Call FillSubjectsInCmb(CmbSub2, CourseCode, bytPartSeqNo, cmbSemester.Text, 2)
            Call FillSubjectsInCmb(CmbSub3, CourseCode, bytPartSeqNo, cmbSemester.Text, 3)
            Call FillSubjectsInCmb(CmbSub4, CourseCode, bytPartSeqNo, cmbSemester.Text, 4)
            Call FillSubjectsInCmb(CmbSub5, CourseCode, bytPartSeqNo, cmbSemester.Text, 5)
            Call FillSubjectsInCmb(CmbSub6, CourseCode, bytPartSeqNo, cmbSemester.Text, 6)

            ' When rows with slot number 0 exist, the per-slot preselection in FillSubjectsInCmb
            ' cannot find them. SetChoosenSubjects places them in the combos instead.
            If isBeforeNEPChoosenSubjects(RegNo, bytPartSeqNo) Then
                Call SetChoosenSubjects(RegNo, bytPartSeqNo)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Shows the student's passport photo from the image database, which uses its own connection
    ''' string. The picture box's error image is shown when no photo row exists or the stored bytes
    ''' cannot be turned into an image.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal RegNo As Long)
        Dim oconIT As Object = New System.Data.OleDb.OleDbConnection
        oconIT.ConnectionString = OfficeSysImageConString
        oconIT.Open()

        Dim cmdSI As System.Data.OleDb.OleDbCommand
        cmdSI = New System.Data.OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where Registration_No=" & RegNo & " ", oconIT)
        Dim rsta As System.Data.OleDb.OleDbDataReader
        rsta = cmdSI.ExecuteReader
        If rsta.Read Then
            Try
                picStudentPhoto.Image = GetImageFromRawdata(rsta("PassportPhoto"))
            Catch ex As Exception
                picStudentPhoto.Image = picStudentPhoto.ErrorImage
            End Try
        Else
            picStudentPhoto.Image = picStudentPhoto.ErrorImage
        End If

        cmdSI = Nothing
        oconIT.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdAddSubjects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSubjects.Click
        Call SaveChoosenSubjects()
    End Sub

    ''' <summary>
    ''' Replaces the student's subject choices for one part and semester. First it deletes the
    ''' existing rows, then it inserts one row per non-blank combo, with SubNo equal to the slot
    ''' number 1 to 6. Everything happens in one transaction. At least one combo must hold a
    ''' subject.
    ''' </summary>
    Private Sub SaveChoosenSubjects()
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim oconSS As Object = New System.Data.OleDb.OleDbConnection

        Dim SubCount As Byte = 0
        If Trim(CmbSub1.Text) = "" And Trim(CmbSub2.Text) = "" And Trim(CmbSub3.Text) = "" And Trim(CmbSub4.Text) = "" And Trim(CmbSub5.Text) = "" And Trim(CmbSub6.Text) = "" Then
            MsgBox("You Have Not Selected Any Subject.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim bytPartSeqNo As Byte
        ' The part comes from lstSubInPart, which PrintData sets to the part shown on the form.
        bytPartSeqNo = GetPartSeqNo(txtCourse.Text, lstSubInPart.Text)

        oconSS.ConnectionString = ConString
        oconSS.Open()
        Dim transObj As System.Data.OleDb.OleDbTransaction = oconSS.BeginTransaction
        Try
            ' The delete also clears rows saved under semester 0, so non-semester choices for this
            ' part are replaced along with the chosen semester's rows.
            cmd = New System.Data.OleDb.OleDbCommand("Delete From P_SubjectsChoosen Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytPartSeqNo & " And (SemesterNo=? or SemesterNo=0)", oconSS)
            cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
            cmd.Transaction = transObj
            cmd.ExecuteNonQuery()


            Dim MySubject As String
            If Trim(CmbSub1.Text) <> "" Then
                ' Combo entries have the form "code~name", and the code is the text before the
                ' first "~". For "PHY01~Physics", InStr returns 6 and Mid keeps 5 characters,
                ' giving "PHY01". Text with no "~" makes Mid fail, and the Catch rolls everything
                ' back.
                MySubject = Mid(CmbSub1.Text, 1, InStr(1, CmbSub1.Text, "~") - 1)
                cmd = New System.Data.OleDb.OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", oconSS)
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubjectCode", MySubject))
                ' The slot number, 1 here, is stored as SubNo. FillSubjectsInCmb uses it to put
                ' this choice back in the same combo.
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubNo", 1))
                cmd.Transaction = transObj
                cmd.ExecuteNonQuery()
                cmd = Nothing
            End If

            If Trim(CmbSub2.Text) <> "" Then
                MySubject = Mid(CmbSub2.Text, 1, InStr(1, CmbSub2.Text, "~") - 1)
                cmd = New System.Data.OleDb.OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", oconSS)
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubjectCode", MySubject))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubNo", 2))
                cmd.Transaction = transObj
                cmd.ExecuteNonQuery()
                cmd = Nothing
            End If

            If Trim(CmbSub3.Text) <> "" Then
                MySubject = Mid(CmbSub3.Text, 1, InStr(1, CmbSub3.Text, "~") - 1)
                cmd = New System.Data.OleDb.OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", oconSS)
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubjectCode", MySubject))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubNo", 3))
                cmd.Transaction = transObj
                cmd.ExecuteNonQuery()
                cmd = Nothing
            End If

            If Trim(CmbSub4.Text) <> "" Then
                MySubject = Mid(CmbSub4.Text, 1, InStr(1, CmbSub4.Text, "~") - 1)
                cmd = New System.Data.OleDb.OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", oconSS)
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubjectCode", MySubject))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubNo", 4))
                cmd.Transaction = transObj
                cmd.ExecuteNonQuery()
                cmd = Nothing
            End If

            If Trim(CmbSub5.Text) <> "" Then
                MySubject = Mid(CmbSub5.Text, 1, InStr(1, CmbSub5.Text, "~") - 1)
                cmd = New System.Data.OleDb.OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", oconSS)
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubjectCode", MySubject))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubNo", 5))
                cmd.Transaction = transObj
                cmd.ExecuteNonQuery()
                cmd = Nothing
            End If

            If Trim(CmbSub6.Text) <> "" Then
                MySubject = Mid(CmbSub6.Text, 1, InStr(1, CmbSub6.Text, "~") - 1)
                cmd = New System.Data.OleDb.OleDbCommand("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode,SubNo) Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & ",?,?,?) ", oconSS)
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubjectCode", MySubject))
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubNo", 6))
                cmd.Transaction = transObj
                cmd.ExecuteNonQuery()
                cmd = Nothing
            End If

            ' On success nothing is shown. Any failure above shows the error and rolls back both
            ' the delete and the inserts.
            transObj.Commit()
            oconSS.Close()
        Catch excP As Exception
            Call MsgBox(excP.Message)
            Call MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            transObj.Rollback()
            oconSS.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills one subject slot. The list starts with a blank entry so the slot can be left empty.
    ''' P_SubjectSelectionSetting for the course, part, semester and slot decides which subject
    ''' sources are offered. Without a setting row, only the course's own active subjects are
    ''' listed. Each entry is "code~name", and the subject saved for this slot is preselected.
    ''' </summary>
    Private Sub FillSubjectsInCmb(ByRef cmbBox As System.Windows.Forms.ComboBox, ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemNo As Byte, ByVal SubjectNo As Byte)
        Dim cmdFill As System.Data.OleDb.OleDbCommand
        Dim oconSub As Object = New System.Data.OleDb.OleDbConnection
        oconSub.ConnectionString = ConString
        oconSub.Open()

        cmbBox.Items.Clear()

        cmbBox.Items.Add("")

        ' The four setting columns are read by position: same course, other courses, vocational
        ' and co-curricular. Each one turns on its source only when it is exactly "Yes".
        cmdFill = New System.Data.OleDb.OleDbCommand("Select SameC,OtherC,VocationalS,CoCurrS From P_SubjectSelectionSetting Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectNo=?", oconSub)
        cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", SemNo))
        cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubjectNo", SubjectNo))
        Dim r1 As System.Data.OleDb.OleDbDataReader = cmdFill.ExecuteReader

        Dim R2 As System.Data.OleDb.OleDbDataReader
        If r1.Read Then
            If Trim(r1.GetString(0)) = "Yes" Then
                cmdFill = New System.Data.OleDb.OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? And SemesterNo=?", oconSub)
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", SemNo))
                R2 = cmdFill.ExecuteReader

                While R2.Read
                    cmbBox.Items.Add(Trim(R2.GetString(1)) & "~" & Trim(R2.GetString(0)))
                End While
                cmdFill = Nothing
                R2 = Nothing
            End If

            If Trim(r1.GetString(1)) = "Yes" Then
                ' Other-course subjects leave out this course and every course code starting with
                ' "##", so the vocational and co-curricular groups appear only through their own
                ' flags.
                cmdFill = New System.Data.OleDb.OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode<>? And Left(CourseCode,2)<>'##'And Part_Seq_No=? And SemesterNo=?", oconSub)
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", SemNo))
                R2 = cmdFill.ExecuteReader

                While R2.Read
                    cmbBox.Items.Add(Trim(R2.GetString(1)) & "~" & Trim(R2.GetString(0)))
                End While
                cmdFill = Nothing
                R2 = Nothing
            End If

            If Trim(r1.GetString(2)) = "Yes" Then
                cmdFill = New System.Data.OleDb.OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? And SemesterNo=?", oconSub)
                ' Vocational subjects are stored under the fixed course code "##Voca##" and are
                ' filtered by part and semester like the others.
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", "##Voca##"))
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", SemNo))
                R2 = cmdFill.ExecuteReader

                While R2.Read
                    cmbBox.Items.Add(Trim(R2.GetString(1)) & "~" & Trim(R2.GetString(0)))
                End While
                cmdFill = Nothing
                R2 = Nothing
            End If

            If Trim(r1.GetString(3)) = "Yes" Then
                cmdFill = New System.Data.OleDb.OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? And SemesterNo=?", oconSub)
                ' Co-curricular subjects are stored under the fixed course code "##CoCu##".
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", "##CoCu##"))
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", SemNo))
                R2 = cmdFill.ExecuteReader

                While R2.Read
                    cmbBox.Items.Add(Trim(R2.GetString(1)) & "~" & Trim(R2.GetString(0)))
                End While
                cmdFill = Nothing
                R2 = Nothing
            End If
        Else
            ' With no setting row for this slot, the combo offers the course's own active
            ' subjects, the same list as the same-course flag.
            cmdFill = New System.Data.OleDb.OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? And SemesterNo=?", oconSub)
            cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
            cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
            cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", SemNo))
            R2 = cmdFill.ExecuteReader

            While R2.Read
                cmbBox.Items.Add(Trim(R2.GetString(1)) & "~" & Trim(R2.GetString(0)))
            End While
            cmdFill = Nothing
            R2 = Nothing
        End If

        If Trim(txtRegNumber.Text) <> "" Then
            ' Parameters bind by position, so the third one fills SubNo whatever its name. The
            ' saved subject for this slot is set as the combo text, built as code, "~", then the
            ' name from GetSubjectNameToCode.
            cmdFill = New System.Data.OleDb.OleDbCommand("Select SubjectCode From P_SubjectsChoosen Where Registration_No=" & Long.Parse(Trim(txtRegNumber.Text)) & " And Part_Seq_No=? And SemesterNo=? And SubNo =?", oconSub)
            cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
            cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", SemNo))
            cmdFill.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SubjectNo", SubjectNo))
            R2 = cmdFill.ExecuteReader
            If R2.Read Then
                cmbBox.Text = Trim(R2.GetString(0)) & "~" & Trim(GetSubjectNameToCode(R2.GetString(0)))
            End If
            cmdFill = Nothing
            R2 = Nothing
        End If

        cmdFill = Nothing
        r1 = Nothing
        oconSub.Close()
    End Sub

    ''' <summary>
    ''' Places the saved choices for a registration and part into the combos in the order the reader
    ''' returns them. It ignores the stored SubNo and the semester: the first row goes to CmbSub1,
    ''' the second to CmbSub2, and so on. Rows after the sixth are read but not shown. Each entry is
    ''' added to the combo's items as well as set as its text.
    ''' </summary>
    Private Sub SetChoosenSubjects(ByVal RegNo As Long, ByVal PartSeqNo As Byte)
        Dim cmdSCS As System.Data.OleDb.OleDbCommand
        Dim oconSCS As Object = New System.Data.OleDb.OleDbConnection
        oconSCS.ConnectionString = ConString
        oconSCS.Open()
        Dim SubNo As Byte
        SubNo = 1
        cmdSCS = New System.Data.OleDb.OleDbCommand("Select SubjectCode,SubNo From P_SubjectsChoosen Where Registration_No=" & RegNo & " And Part_Seq_No=" & PartSeqNo & "", oconSCS)
        Dim r1 As System.Data.OleDb.OleDbDataReader
        r1 = cmdSCS.ExecuteReader
        While r1.Read
            If SubNo = 1 Then
                CmbSub1.Items.Add(Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0))))
                CmbSub1.Text = Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0)))
            ElseIf SubNo = 2 Then
                CmbSub2.Items.Add(Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0))))
                CmbSub2.Text = Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0)))
            ElseIf SubNo = 3 Then
                CmbSub3.Items.Add(Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0))))
                CmbSub3.Text = Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0)))
            ElseIf SubNo = 4 Then
                CmbSub4.Items.Add(Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0))))
                CmbSub4.Text = Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0)))
            ElseIf SubNo = 5 Then
                CmbSub5.Items.Add(Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0))))
                CmbSub5.Text = Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0)))
            ElseIf SubNo = 6 Then
                CmbSub6.Items.Add(Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0))))
                CmbSub6.Text = Trim(r1.GetString(0)) & "~" & Trim(GetSubjectNameToCode(r1.GetString(0)))
            End If

            SubNo = SubNo + 1
        End While
        cmdSCS = Nothing
        r1 = Nothing
        oconSCS.Close()
    End Sub

    ''' <summary>
    ''' True when any saved choice for this registration and part has SubNo 0. SaveChoosenSubjects
    ''' always writes slot numbers 1 to 6, so such rows were not written by this form's save.
    ''' </summary>
    Private Function isBeforeNEPChoosenSubjects(ByVal RegNo As Long, ByVal PartSeqNo As Byte) As Boolean
        Dim cmdSCS As System.Data.OleDb.OleDbCommand
        Dim oconSCS As Object = New System.Data.OleDb.OleDbConnection
        oconSCS.ConnectionString = ConString
        oconSCS.Open()

        cmdSCS = New System.Data.OleDb.OleDbCommand("Select SubNo From P_SubjectsChoosen Where Registration_No=" & RegNo & " And Part_Seq_No=" & PartSeqNo & " And SubNo=0", oconSCS)
        Dim r1 As System.Data.OleDb.OleDbDataReader
        r1 = cmdSCS.ExecuteReader
        If r1.Read Then
            isBeforeNEPChoosenSubjects = True
        Else
            isBeforeNEPChoosenSubjects = False
        End If

        cmdSCS = Nothing
        r1 = Nothing
        oconSCS.Close()

    End Function

End Class
