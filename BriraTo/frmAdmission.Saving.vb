' Validates and saves the admission form's student profile in the mode held in byteOperation: add,
' modify or delete. Rights in Perm are checked first, then required fields, then a mode-specific
' guard (a fee-voucher check before delete, a possible-duplicate warning before add). After
' ShowQuit confirmation, one OleDb transaction writes P_Student and P_StudentInPart and rewrites
' the submitted-document list, or, for delete, removes the student's rows from eleven tables.
' Chosen subjects and, for new students, DSS data are saved after the commit. The form then closes
' and opens either a fee receipt or a fresh admission form for the next entry.
Partial Public Class frmAdmission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early exit after the connection opens closes it first, because nothing else releases
    ''' it on these paths.
    ''' </summary>
    Private Sub SaveData()
        ' Each right is compared with exactly "Y", so any other value, including blank, denies
        ' that mode; these checks come before any database work.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new profile of student.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify profile of student.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete profile of student.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Declared As Object, so ConnectionString, Open, BeginTransaction and Close are resolved
        ' at run time rather than checked at compile time.
        Dim objStudCon As Object = New OleDb.OleDbConnection
        Dim objCommand As OleDb.OleDbCommand
        Dim lngNewRegNo As Long
        Dim i As Byte
        Dim bytRegNobytes() As Byte
        Dim bytePartSeqNo As Byte
        Dim reader As OleDb.OleDbDataReader
        Dim OleTrans As OleDb.OleDbTransaction
        Dim bytMaxLen, bytDocCodeSeq As Byte

        objStudCon.ConnectionString = ConString
        objStudCon.Open()

        ' Validation stops at the first failing field and moves focus there, so the user corrects
        ' one field per save attempt in the order below.
        If Trim(cmbSessionCode.Text) = "" Then
            MsgBox("Session Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbSessionCode.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(cmbPart.Text) = "" Then
            MsgBox("Part Of The Course Should Not be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(txtRegNumber.Text) = "" Then
            MsgBox("Registration Number Should Not Be Blank", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(txtStudentName.Text) = "" Then
            MsgBox("Student's Name Should Not be Blank", MsgBoxStyle.Critical)
            txtStudentName.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(txtFatherName.Text) = "" Then
            MsgBox("Father's Name Should Not be Blank", MsgBoxStyle.Critical)
            txtFatherName.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        With dtDOB
            ' The birth year must be at least one year before the year of G__CUR_DATE. If that
            ' year is Y, a birth date in Y is rejected and any date in Y-1 is accepted, whatever
            ' the month.
            If (.Value.Year > (G__CUR_DATE.Year - 1)) Then
                MsgBox("Wrong Date of Birth.", MsgBoxStyle.Critical)
                dtDOB.Focus()
                objStudCon.Close()
                Exit Sub
            End If
        End With

        If Trim(cmbGender.Text) = "" Then
            MsgBox("Gender Should Not be Blank", MsgBoxStyle.Critical)
            cmbGender.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(cmbState.Text) = "" Then
            MsgBox("State Should Not be Blank", MsgBoxStyle.Critical)
            cmbState.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(cmbCitizenship.Text) = "" Then
            MsgBox("Citizenship Should Not be Blank", MsgBoxStyle.Critical)
            cmbCitizenship.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(cmbReligion.Text) = "" Then
            MsgBox("Religion Should Not be Blank", MsgBoxStyle.Critical)
            cmbReligion.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        If Trim(cmbCategory.Text) = "" Then
            MsgBox("Category Should Not be Blank", MsgBoxStyle.Critical)
            cmbCategory.Focus()
            objStudCon.Close()
            Exit Sub
        End If

        ' Only one of the six subject boxes needs a value; blanks in the others are allowed.
        If Trim(CmbSub1.Text) = "" And Trim(CmbSub2.Text) = "" And Trim(CmbSub3.Text) = "" And Trim(CmbSub4.Text) = "" And Trim(CmbSub5.Text) = "" And Trim(CmbSub6.Text) = "" Then
            MsgBox("You Have Not Selected Any Subject.", MsgBoxStyle.Critical)
            objStudCon.Close()
            Exit Sub
        End If

        ' A student with any row in P_FeeVoucher cannot be deleted; the match is on the trimmed
        ' registration text.
        If byteOperation = GC__DELETE Then
            If IsExistStrValue("P_FeeVoucher", "Registration_No", Trim(txtRegNumber.Text)) = True Then
                MsgBox("Deletion Ristricted...! There are some fee transactions regarding this student.", MsgBoxStyle.Critical)
                objStudCon.Close()
                Exit Sub
            End If
        End If

        ' Looks for an existing student with the same upper-cased, trimmed name and a DOB between
        ' the two bounds, both taken from the picker text. This is only a warning: the first
        ' matching registration number is shown and the add still goes on to confirmation.
        If byteOperation = GC__ADDNEW Then
            objCommand = New OleDb.OleDbCommand("Select Registration_no From P_Student Where Upper(StudentName)=? And  DOB>=? And DOB<=?", objStudCon)
            objCommand.Parameters.Add(New OleDb.OleDbParameter("@StudentName", Trim(UCase(txtStudentName.Text))))
            objCommand.Parameters.Add(New OleDb.OleDbParameter("@DOBFrom", dtDOB.Text))
            objCommand.Parameters.Add(New OleDb.OleDbParameter("@DOBTo", dtDOB.Text))
            reader = objCommand.ExecuteReader
            If reader.Read Then
                MsgBox("Same Record Might Be Exist With Registration Number " & reader.GetInt64(0) & ".")
            End If
            reader.Close()
            reader = Nothing
            objCommand = Nothing
        End If

        Call ShowQuit(byteOperation)

        ' Nothing is written unless MYQUIT equals YES after the ShowQuit prompt; the declined
        ' cases are handled in the ElseIf at the end.
        If MYQUIT = YES Then
            ReDim bytRegNobytes(20)

            ' Part sequence is resolved from course and part text before the transaction starts,
            ' and both the insert and the update of P_StudentInPart use it.
            bytePartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

            ' Every command up to Commit is enlisted in this transaction, so one failure inside
            ' the Try undoes the student row, its part row, the document rows or the whole delete
            ' together.
            OleTrans = objStudCon.BeginTransaction
            Try
                'Registration_No
                objCommand = New OleDb.OleDbCommand("Select Registration_No From P_Student WITH(TABLOCKX,HOLDLOCK) Where Registration_No=? ", objStudCon)
                objCommand.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegNumber.Text))
                objCommand.Transaction = OleTrans
                ' TABLOCKX with HOLDLOCK keeps an exclusive table lock until the transaction ends,
                ' so two workstations adding at once cannot both take the same number. If the
                ' typed number already exists and the mode is add, the next free number is used
                ' instead.
                If objCommand.ExecuteScalar = Long.Parse(txtRegNumber.Text) And byteOperation = GC__ADDNEW Then
                    objCommand = Nothing
                    objCommand = New OleDb.OleDbCommand("Select Max(Registration_No) From P_Student WITH(TABLOCKX,HOLDLOCK)", objStudCon)
                    objCommand.Transaction = OleTrans
                    ' Max over an empty table returns DBNull, whose ToString is "", so numbering
                    ' starts at 0 and becomes 1. Otherwise, if the highest number is 1500, the new
                    ' student gets 1501.
                    If objCommand.ExecuteScalar.ToString = "" Then
                        lngNewRegNo = 0
                    Else
                        lngNewRegNo = CLng(objCommand.ExecuteScalar)
                    End If
                    If byteOperation = GC__ADDNEW Then
                        lngNewRegNo = lngNewRegNo + 1
                        ' Writing the new number back into txtRegNumber makes the inserts, the
                        ' document rows and G_LASTREGNO below use it, not the number the user
                        ' typed.
                        txtRegNumber.Text = CStr(lngNewRegNo)
                        objCommand = Nothing
                    End If
                End If

                If byteOperation = GC__ADDNEW Then
                    ' OleDb binds ? placeholders by position, not by the parameter names, so the
                    ' Add calls must follow the column list order exactly; a new column needs both
                    ' a placeholder and a parameter in the matching slot.
                    objCommand = New OleDb.OleDbCommand("Insert Into P_Student (Registration_No,FormNoPrefix,FormNo,Enrollment_No,StudentName,FatherName,MotherName,DOB,DOA,Gender,Address,Location,City,State,PIN,Contact_No1,Contact_No2,email,CourseCode,SessionCode,Status,EnrollmentType,Remark,Citizenship,Religion,Category,FormTypeCode,StudCast,AadhaarNo,NadId) Values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", objStudCon)
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@FormNoPrefix", Trim(FormPrefix)))
                    ' A blank form number is stored as 0; any other text is passed as typed.
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@FormNo", IIf(Trim(txtFormNo.Text) = "", 0, txtFormNo.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Enrollment_No", Trim(txtEnrollmentNumber.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@StudentName", Trim(txtStudentName.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@MotherName", Trim(txtMotherName.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@DOB", dtDOB.Text))
                    ' Admission date comes from G__CUR_DATE, not from a control on the form.
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@DOA", G__CUR_DATE))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Address", Trim(txtAddress.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Location", cmbLocation.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@City", cmbCity.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@State", cmbState.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@PIN", Trim(txtPIN.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Contact_No1", Trim(txtContact1.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Contact_No2", Trim(txtContact2.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@email", Trim(txtEmail.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", cmbCourseCode.Text))
                    ' Byte.Parse throws for a session code that is not a number from 0 to 255; the
                    ' Catch then rolls back the student row already inserted.
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Byte.Parse(cmbSessionCode.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Status", cmbStatus.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@EnrollmentType", cmbEnrollmentType.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Remark", Trim(txtRemark.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Citizenship", Trim(cmbCitizenship.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Religion", Trim(cmbReligion.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@FormTypeCode", Trim(FormTypeCode)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@StudCast", Trim(txtStudCast.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@AadhaarNo", Trim(txtAadhaarNo.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@NadId", Trim(txtNAD.Text)))
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()
                    objCommand = Nothing

                    ' Each new student also gets a row linking the registration number to the
                    ' chosen part and session; DOU is set the same way as DOA.
                    objCommand = New OleDb.OleDbCommand("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection,DOU,IsExStudent) Values(?,?,?,?,?,?)", objStudCon)
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", bytePartSeqNo))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Byte.Parse(cmbSessionCode.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@PartSection", Trim(txtSection.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@DOU", G__CUR_DATE))
                    ' Only the exact text "Yes" stores "Y"; anything else, including blank, stores
                    ' "N".
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@IsExStudent", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    ' SavePhoto runs before Commit, and only when an image location has been set
                    ' on the picture box.
                    If picStudentPhoto.ImageLocation <> Nothing Then
                        SavePhoto()
                    End If
                ElseIf byteOperation = GC__MODIFY Then
                    ' The row is found by lngRegistrationNumber, not by the text box.
                    ' Registration_No, DOA and FormTypeCode are not in the Set list and keep their
                    ' stored values. Parameter order must again match the placeholders, with the
                    ' key last.
                    objCommand = New OleDb.OleDbCommand("Update P_Student Set Enrollment_No=?, FormNoPrefix=?, FormNo=?, StudentName=?, FatherName=?, MotherName=?, DOB=?, Gender=?, Address=?, Location=?, City=?, State=?, PIN=?, Contact_No1=?, Contact_No2=?, email=?, CourseCode=?, SessionCode=?, Status=?, EnrollmentType=?, Remark=?, Citizenship=?, Religion=?, Category=?, StudCast=?,AadhaarNo=?,NadId=? Where Registration_No=? ", objStudCon)
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Enrollment_No", Trim(txtEnrollmentNumber.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@FormNoPrefix", Trim(FormPrefix)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@FormNo", IIf(Trim(txtFormNo.Text) = "", 0, txtFormNo.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@StudentName", Trim(txtStudentName.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@MotherName", Trim(txtMotherName.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@DOB", dtDOB.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Address", Trim(txtAddress.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Location", cmbLocation.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@City", cmbCity.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@State", cmbState.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@PIN", Trim(txtPIN.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Contact_No1", Trim(txtContact1.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Contact_No2", Trim(txtContact2.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@email", Trim(txtEmail.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", cmbCourseCode.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Byte.Parse(cmbSessionCode.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Status", cmbStatus.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@EnrollmentType", cmbEnrollmentType.Text))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Remark", Trim(txtRemark.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Citizenship", Trim(cmbCitizenship.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Religion", Trim(cmbReligion.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@StudCast", Trim(txtStudCast.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@AadhaarNo", Trim(txtAadhaarNo.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@NadId", Trim(txtNAD.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", lngRegistrationNumber))
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()
                    objCommand = Nothing

                    ' Only the part row for the session now shown in cmbSessionCode is updated;
                    ' rows for other sessions of the same student stay as they are.
                    objCommand = New OleDb.OleDbCommand("Update P_StudentInPart Set Part_Seq_No=?, PartSection=?, IsExStudent=? Where Registration_No=? And SessionCode=?", objStudCon)
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", bytePartSeqNo))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@PartSection", Trim(txtSection.Text)))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@IsExStudent", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", lngRegistrationNumber))
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Byte.Parse(cmbSessionCode.Text)))
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()
                ElseIf byteOperation = GC__DELETE Then
                    ' The student row and its dependent rows in ten more tables are deleted inside
                    ' the same transaction, so either all of the student's data goes or, on any
                    ' error, none of it does.
                    objCommand = New OleDb.OleDbCommand("Delete From P_Student Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_StudentInPart Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_DSSInfoOfStudent Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_AcademicBackground Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_Concession Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_DocumentsSubmitted Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_AdditionalCharges Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_FeeAdjustment Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_TransportAllowance Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_SubjectsChoosen Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    objCommand = New OleDb.OleDbCommand("Delete From P_BankChalan Where Registration_No=" & lngRegistrationNumber & " ", objStudCon)
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()
                End If

                ' The document list is rebuilt rather than merged: all rows for the registration
                ' number are removed, then one row is added per checked item.
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                    objCommand = New OleDb.OleDbCommand("Delete From P_DocumentsSubmitted Where Registration_No=? ", objStudCon)
                    objCommand.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegNumber.Text))
                    objCommand.Transaction = OleTrans
                    objCommand.ExecuteNonQuery()

                    ' The counter and the limit are Bytes, so CByte raises an overflow when the
                    ' list has more than 255 items, and the Catch turns that into a rollback.
                    bytMaxLen = CByte(lstDocuments.Items.Count)
                    i = 0
                    Do While i < bytMaxLen

                        If lstDocuments.GetItemChecked(i) = True Then
                            ' Item text and course code are mapped to the code stored in
                            ' P_DocumentsSubmitted; unchecked items are skipped.
                            bytDocCodeSeq = GetDocCodeSeqToDesc(cmbCourseCode.Text, lstDocuments.Items(i))

                            objCommand = New OleDb.OleDbCommand("Insert Into P_DocumentsSubmitted (Registration_No,DocCodeSeq) Values(?,?) ", objStudCon)
                            objCommand.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegNumber.Text))
                            objCommand.Parameters.Add(New OleDb.OleDbParameter("@DocCodeSeq", bytDocCodeSeq))
                            objCommand.Transaction = OleTrans
                            objCommand.ExecuteNonQuery()

                        End If

                        ' The increment is converted back to Byte so the loop keeps one type; the
                        ' loop ends once i reaches the item count.
                        i = CByte(i + 1)
                    Loop
                End If

                ' The connection is closed right after Commit, so SaveChoosenSubjects and
                ' SaveDataInDSS work outside this transaction and their changes are not undone
                ' with it.
                OleTrans.Commit()
                objStudCon.Close()

                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                    SaveChoosenSubjects()
                    If byteOperation = GC__ADDNEW Then
                        SaveDataInDSS()
                    End If
                End If
            Catch ex As Exception
                ' The driver's message is shown first, then a generic failure notice; the method
                ' exits without closing the form, so the user can correct the entry and save
                ' again.
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                OleTrans.Rollback()
                objStudCon.Close()
                Exit Sub
            End Try

            ' Parsing and reformatting drops leading zeros and spaces, so " 0042" is stored in
            ' G_LASTREGNO as "42".
            G_LASTREGNO = CStr(Long.Parse(txtRegNumber.Text))

            'This is for receipt:
            tmpCCode = Trim(cmbCourseCode.Text)
            ' Course and enrollment type are copied before Me.Close, so the receipt choice below
            ' does not read controls of a form that is closing.
            tmpEnrollType = Trim(cmbEnrollmentType.Text)

            Me.Close()

            ' With the linked option checked, voucher code 101 for this course and enrollment type
            ' opens ShowFeeReceipt, and any other code opens ShowFeeReceipt_Gen, both for the
            ' saved registration number. Without it, a new blank admission form opens for the next
            ' entry.
            If chkLinked.Checked = True Then
                If getVoucherCodeForCourse(tmpCCode, tmpEnrollType) = 101 Then
                    Call ShowFeeReceipt(GC__ADDNEW, 0, G_LASTREGNO)
                Else
                    Call ShowFeeReceipt_Gen(GC__ADDNEW, 0, G_LASTREGNO)
                End If
            Else
                Call ShowAdmissionForm(GC__ADDNEW, 0)
            End If


        ElseIf byteOperation = GC__DELETE Then
            ' If a delete is not confirmed, the form drops back to modify mode and keeps the
            ' loaded profile open for editing; declined adds and modifies leave the mode
            ' unchanged.
            byteOperation = GC__MODIFY
        End If


    End Sub

End Class
