' Loads a saved student admission record from the database into the form, and links the form's
' buttons, check boxes and fields to helper routines. PrintData is the main load path. It checks
' display permission, reads the joined student and part row, and fills the course, part and
' session descriptions. It then loads the photo from a separate image database, ticks the
' submitted documents and finally calls PrintdssData. PrintOldData reuses the same query, reached
' through RetriveOldRec, to copy personal details from an earlier registration into the current
' form. Changing the part rebuilds the semester choices, and changing the semester refills the
' subject list; several routines share form-level state such as byteOperation,
' lngRegistrationNumber, FormPrefix and FormTypeCode.
Partial Public Class frmAdmission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the semester choices for the selected part, but only once a registration number is
    ''' present; otherwise the semester combo is left as it was.
    ''' </summary>
    Private Sub lstSubInPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSubInPart.SelectedValueChanged
        Dim byteSemesterNo As Byte

        If Trim(txtRegNumber.Text) <> "" Then
            byteSemesterNo = GetPartSeqNo(cmbCourseCode.Text, lstSubInPart.Text)

            ' In a semester system each part covers two semesters; otherwise a single placeholder
            ' semester "0" is offered and the combo is disabled.
            If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
                lblSemester.Enabled = True
                cmbSemester.Enabled = True
                cmbSemester.Items.Clear()

                ' The semesters come from the part sequence number: part 2 gives 2*2-1 = 3 and 2*2
                ' = 4, and the first of the pair (3) becomes the default.
                cmbSemester.Items.Add(byteSemesterNo * 2 - 1)
                cmbSemester.Items.Add(byteSemesterNo * 2)

                cmbSemester.Text = byteSemesterNo * 2 - 1
            Else
                lblSemester.Enabled = False
                cmbSemester.Enabled = False
                cmbSemester.Items.Clear()

                cmbSemester.Items.Add("0")
                cmbSemester.Text = "0"
            End If
        End If
    End Sub


    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        ' Refills the subject list from the current course, part and registration text each time
        ' the semester selection changes.
        FillSujectList(Me.cmbCourseCode.Text, Me.lstSubInPart.Text, Me.txtRegNumber.Text)
    End Sub

    ''' <summary>
    ''' Fills the form from one registration number unless the form is in add-new mode, then shows
    ''' the additional DSS data in every case where permission allows.
    ''' </summary>
    Private Sub PrintData(ByVal lngRegistrationNo As Long)
        Dim byteLoop As Byte
        Dim myConn As Object = New OleDb.OleDbConnection
        Dim myCmd As OleDb.OleDbCommand
        Dim myDr As OleDb.OleDbDataReader

        Dim byteDocSeq As Byte
        Dim strPart As String
        Dim byteLstDocCount As Byte

        ' The permission check runs before any connection is opened, so a denied user sees only
        ' the message.
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the profile of student.", MsgBoxStyle.Information)
            Exit Sub
        End If


        myConn.ConnectionString = ConString
        myConn.Open()


        ' In add-new mode nothing is read; the connection is just opened and closed, and
        ' PrintdssData still runs.
        If byteOperation <> GC__ADDNEW Then


            ' Stores the number in the form-level field that other routines of the form read.
            lngRegistrationNumber = lngRegistrationNo

            ' In modify mode course, part and pre-school are locked, while the follow-up buttons
            ' that work on a saved registration are enabled.
            If byteOperation = GC__MODIFY Then
                txtOperation.Text = "MODIFY"
                cmbCourseCode.Enabled = False
                cmbPart.Enabled = False

                cmdDSSInfo.Enabled = True

                cmdFeeRecipt1.Enabled = True


                cmdFeeRecipt2.Enabled = True

                cmdTransportation.Enabled = True
                cmdConcession.Enabled = True
                cmdMarksSheetInfo.Enabled = True
                lstSubInPart.Enabled = True
                cmdAddSubjects.Enabled = True
                cmbPreSchool.Enabled = False


            End If


            '******* Fetch Field values ************
            myCmd = New OleDb.OleDbCommand("Select P_Student.Registration_No,Enrollment_No,StudentName,FatherName," & _
                                           "Address,Location,City,State,PIN,Contact_No1,Contact_No2,email,CourseCode," & _
                                           "P_Student.SessionCode,Part_Seq_No,PartSection,HostelAlloted,FormNoPrefix,FormNo,MotherName,DOB," & _
                                           "Status,Remark,Gender,Citizenship,Religion,Category,EnrollmentType,FormTypeCode,IsExStudent,StudCast,AadhaarNo,NadId From P_Student,P_StudentInPart Where " & _
                                           "P_Student.Registration_no=? And P_Student.SessionCode=P_StudentInPart.SessionCode And P_Student.Registration_No=P_StudentInPart.Registration_No", myConn)
            ' OleDb binds ? placeholders by position, so the order of added parameters matters and
            ' their names do not.
            myCmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", lngRegistrationNo))

            myDr = myCmd.ExecuteReader
            ' Only the first joined row is read; if none matches, the fields keep their previous
            ' values but the document ticks below are still refreshed.
            If myDr.Read Then
                ' Reader ordinals must follow the select list exactly, so adding or removing a
                ' column shifts every index after it.
                txtRegNumber.Text = myDr.GetInt64(0)
                txtEnrollmentNumber.Text = Trim(myDr.GetString(1))
                txtStudentName.Text = Trim(myDr.GetString(2))
                txtFatherName.Text = Trim(myDr.GetString(3))
                txtAddress.Text = Trim(myDr.GetString(4))
                cmbLocation.Text = Trim(myDr.GetString(5))
                cmbCity.Text = Trim(myDr.GetString(6))
                cmbState.Text = Trim(myDr.GetString(7))
                txtPIN.Text = Trim(myDr.GetString(8))
                txtContact1.Text = Trim(myDr.GetString(9))
                txtContact2.Text = Trim(myDr.GetString(10))
                txtEmail.Text = Trim(myDr.GetString(11))
                cmbCourseCode.Text = Trim(myDr.GetString(12))
                ' Session code is read as a byte and shown as text; the session lookup below reads
                ' it back from this combo.
                cmbSessionCode.Text = myDr.GetByte(13)
                ' The part description is derived from the course code and the stored part
                ' sequence number, and is applied to cmbPart only after its items are loaded.
                strPart = GetPart(Trim(myDr.GetString(12)), myDr.GetByte(14))
                txtSection.Text = Trim(myDr.GetString(15))
                ' Hostel allotment is stored as the text "1"; any other value leaves the box
                ' unchecked.
                chkHostel.Checked = IIf(Trim(myDr.GetString(16)) = "1", True, False)

                ' FormPrefix and FormTypeCode are kept in form-level fields rather than controls,
                ' for use elsewhere in the form.
                FormPrefix = Trim(myDr.GetString(17))
                txtFormNo.Text = myDr.GetInt64(18)

                txtMotherName.Text = Trim(myDr.GetString(19))
                dtDOB.Value = myDr.GetDateTime(20)
                cmbStatus.Text = Trim(myDr.GetString(21))
                txtRemark.Text = Trim(myDr.GetString(22))
                cmbGender.Text = Trim(myDr.GetString(23))
                cmbCitizenship.Text = Trim(myDr.GetString(24))
                cmbReligion.Text = Trim(myDr.GetString(25))
                cmbCategory.Text = Trim(myDr.GetString(26))
                cmbEnrollmentType.Text = Trim(myDr.GetString(27))
                FormTypeCode = Trim(myDr.GetString(28))
                ' IsExStudent "Y" maps to "Yes"; every other value maps to "No".
                cmbYesNo.Text = IIf(Trim(myDr.GetString(29)) = "Y", "Yes", "No")

                ' The form type combo shows the description looked up from the stored form type
                ' code.
                cmbFormType.Text = Trim(GetFormTypeDescToCode(FormTypeCode))

                txtStudCast.Text = Trim(myDr.GetString(30))
                txtAadhaarNo.Text = Trim(myDr.GetString(31))
                txtNAD.Text = Trim(myDr.GetString(32))

                ' Subjects are filled with the untrimmed course code from the reader and the part
                ' derived above.
                FillSujectList(myDr.GetString(12), strPart, lngRegistrationNo)

                'To Add Part Description
                myCmd = Nothing
                myCmd = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", myConn)
                myCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))

                myDr = myCmd.ExecuteReader
                ' Cleared first so that loading another record does not repeat part entries.
                cmbPart.Items.Clear()

                Do While myDr.Read
                    cmbPart.Items.Add(Trim(myDr.GetString(0)))
                Loop

                ' Set after the items are loaded so the text can match an entry; the change can
                ' then cascade through cmbPart_SelectedValueChanged to lstSubInPart and the
                ' semester list.
                cmbPart.Text = Trim(strPart)

                myCmd = Nothing
                myCmd = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", myConn)
                myCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))

                ' ExecuteScalar returns the first column of the first row; when no course matches,
                ' Trim turns the Nothing result into an empty description.
                txtCourseDescription.Text = Trim(myCmd.ExecuteScalar)


                myCmd = Nothing
                myCmd = New OleDb.OleDbCommand("Select SessionDesc From P_Session Where SessionCode=?", myConn)

                ' Uses the session code just written to the combo, so it depends on the assignment
                ' from the reader above.
                myCmd.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Trim(cmbSessionCode.Text)))
                txtSessionDescription.Text = Trim(myCmd.ExecuteScalar)
                myCmd = Nothing


                '*********** setting picture ***************
                setPhotoInPictureBox(lngRegistrationNo)


            End If
            '******** Set Document Options On ************

            byteLstDocCount = lstDocuments.Items.Count

            ' Each listed document is ticked only if a submitted-document row exists for this
            ' registration and that document's sequence for the course.
            If byteLstDocCount > 0 Then
            For byteLoop = 0 To byteLstDocCount - 1
                ' Maps the document description shown in the list to its sequence number within
                ' the current course.
                byteDocSeq = GetDocCodeSeqToDesc(cmbCourseCode.Text, lstDocuments.Items(byteLoop))

                myCmd = Nothing
                myCmd = New OleDb.OleDbCommand("Select DocCodeSeq From " & _
                                           "P_DocumentsSubmitted Where " & _
                                           "Registration_No=?" & _
                                           " And DocCodeSeq=?" & _
                                           " ", myConn)
                myCmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", lngRegistrationNo))
                myCmd.Parameters.Add(New OleDb.OleDbParameter("@DocCodeSeq", byteDocSeq))


                myDr = myCmd.ExecuteReader
                ' Any returned row is enough to tick the item; the row's contents are not read.
                If myDr.Read Then
                    lstDocuments.SetItemChecked(byteLoop, True)
                Else
                    lstDocuments.SetItemChecked(byteLoop, False)
                End If

                myCmd = Nothing
                myDr = Nothing
            Next byteLoop
            End If
        End If

        ' The connection is closed before PrintdssData, which is given only the registration
        ' number.
        myConn.Close()

        ' *******Printing dss data ************
        PrintdssData(lngRegistrationNo)

    End Sub

    ''' <summary>
    ''' Loads the passport photo from the separate image database, which has its own connection
    ''' string.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal RegNo As Long)
        Dim myConn As Object = New OleDb.OleDbConnection
        Dim myCmd As OleDb.OleDbCommand
        Dim myDR As OleDb.OleDbDataReader

        myConn.ConnectionString = OfficeSysImageConString
        myConn.Open()

        ' *********** Retriving photo relating to rollnumber from P_Photograph table of OfficeSysImage database. ******* 
        myCmd = New OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where Registration_No=? ", myConn)
        myCmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", RegNo))

        myDR = myCmd.ExecuteReader
        ' A missing photo row and a photo that fails to convert both show the picture box's error
        ' image.
        If myDR.Read Then
            Try
                picStudentPhoto.Image = GetImageFromRawdata(myDR("PassportPhoto"))
            Catch ex As Exception
                picStudentPhoto.Image = picStudentPhoto.ErrorImage
            End Try
        Else
            picStudentPhoto.Image = picStudentPhoto.ErrorImage
        End If

        myCmd = Nothing
        myConn.Close()
    End Sub

    Private Sub cmdDSSInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDSSInfo.Click
        ' The follow-up buttons pass the registration number as displayed text; the fee receipt
        ' routines are opened in add-new mode with 0 as their second argument.
        ShowStudentAdditionalInfoForm(txtRegNumber.Text)
    End Sub

    Private Sub cmdFeeRecipt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFeeRecipt1.Click
        ShowFeeReceipt(GC__ADDNEW, 0, txtRegNumber.Text)
    End Sub

    Private Sub cmdFeeRecipt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFeeRecipt2.Click
        ShowFeeReceipt_Gen(GC__ADDNEW, 0, txtRegNumber.Text)
    End Sub

    Private Sub cmdTranspotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransportation.Click
        ShowTransportAllowance(GC__ADDNEW, txtRegNumber.Text)
    End Sub

    Private Sub cmdConcession_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConcession.Click
        ShowConcessionAllowance(txtRegNumber.Text)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()


    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Checked stretches the photo to the box; unchecked lets the box resize to the image.
    ''' </summary>
    Private Sub chkImagePreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImagePreview.CheckedChanged
        If chkImagePreview.Checked = True Then
            picStudentPhoto.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            picStudentPhoto.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub

    ''' <summary>
    ''' Applies one checked state to every document, replacing whatever PrintData or PrintOldData
    ''' ticked.
    ''' </summary>
    Private Sub chkAllDocuments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllDocuments.CheckedChanged
        Dim blnCheckAll As Boolean
        Dim byteLoop As Byte

        If chkAllDocuments.Checked = True Then
            blnCheckAll = True
        Else
            blnCheckAll = False
        End If

        If lstDocuments.Items.Count > 0 Then
        For byteLoop = 0 To lstDocuments.Items.Count - 1
            lstDocuments.SetItemChecked(byteLoop, blnCheckAll)
        Next byteLoop
        End If
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        ' Mirrors the part choice into lstSubInPart by text, which in turn rebuilds the semester
        ' choices.
        lstSubInPart.Text = cmbPart.Text
    End Sub

    Private Sub txtStudentName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStudentName.LostFocus
        ' Name and place fields are rewritten through ProperText when focus leaves them.
        txtStudentName.Text = ProperText(txtStudentName.Text)
    End Sub

    Private Sub txtFatherName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFatherName.LostFocus
        txtFatherName.Text = ProperText(txtFatherName.Text)
    End Sub

    Private Sub txtMotherName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMotherName.LostFocus
        txtMotherName.Text = ProperText(txtMotherName.Text)
    End Sub

    Private Sub cmbCity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCity.LostFocus
        cmbCity.Text = ProperText(cmbCity.Text)
    End Sub

    Private Sub cmbState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.LostFocus
        cmbState.Text = ProperText(cmbState.Text)
    End Sub

    Private Sub cmdMarksSheetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMarksSheetInfo.Click
        ShowMarksSheetInfo(txtRegNumber.Text)
    End Sub

    ''' <summary>
    ''' Asks for a previous course's registration number and copies that student's personal details
    ''' into the current form.
    ''' </summary>
    Private Sub RetriveOldRec()
        Dim RegNumber As String
        Dim lngOldRegistrationNumber As Long

        RegNumber = InputBox("Registration Number of Previous Course", "Upgrade In New Course")

        ' InputBox returns an empty string on cancel, so cancel and blank input both do nothing.
        If Trim(RegNumber) <> "" Then
            Try
                ' Long.Parse throws on non-digit input; because PrintOldData is inside the same
                ' Try, any exception it raises also shows this message.
                lngOldRegistrationNumber = Long.Parse(RegNumber)


                PrintOldData(lngOldRegistrationNumber)

            Catch ex As Exception
                MsgBox("It is must to enter digits!", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies personal details of an old registration without touching course, session, part,
    ''' status or form type, and without the display permission check.
    ''' </summary>
    Private Sub PrintOldData(ByVal lngRegistrationNo As Long)
        Dim byteLoop As Byte
        Dim myConn As Object = New OleDb.OleDbConnection
        Dim myCmd As OleDb.OleDbCommand
        Dim myDr As OleDb.OleDbDataReader

        Dim byteDocSeq As Byte
        Dim byteLstDocCount As Byte


        myConn.ConnectionString = ConString
        myConn.Open()

        ' The form-level registration number now holds the old number.
        lngRegistrationNumber = lngRegistrationNo


        '******* Fetch Field values ************
        myCmd = New OleDb.OleDbCommand("Select P_Student.Registration_No,Enrollment_No,StudentName,FatherName," & _
                                       "Address,Location,City,State,PIN,Contact_No1,Contact_No2,email,CourseCode," & _
                                       "P_Student.SessionCode,Part_Seq_No,PartSection,HostelAlloted,FormNoPrefix,FormNo,MotherName,DOB," & _
                                       "Status,Remark,Gender,Citizenship,Religion,Category,EnrollmentType,StudCast,AadhaarNo,NadId From P_Student,P_StudentInPart Where " & _
                                       "P_Student.Registration_no=? And P_Student.SessionCode=P_StudentInPart.SessionCode And P_Student.Registration_No=P_StudentInPart.Registration_No", myConn)
        myCmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", lngRegistrationNo))

        myDr = myCmd.ExecuteReader
        If myDr.Read Then
            ' The old registration number itself is not copied into txtRegNumber, but the
            ' enrollment number is.
            txtEnrollmentNumber.Text = Trim(myDr.GetString(1))
            txtStudentName.Text = Trim(myDr.GetString(2))
            txtFatherName.Text = Trim(myDr.GetString(3))
            txtAddress.Text = Trim(myDr.GetString(4))
            cmbLocation.Text = Trim(myDr.GetString(5))
            cmbCity.Text = Trim(myDr.GetString(6))
            cmbState.Text = Trim(myDr.GetString(7))
            txtPIN.Text = Trim(myDr.GetString(8))
            txtContact1.Text = Trim(myDr.GetString(9))
            txtContact2.Text = Trim(myDr.GetString(10))
            txtEmail.Text = Trim(myDr.GetString(11))
            chkHostel.Checked = IIf(Trim(myDr.GetString(16)) = "1", True, False)

            txtMotherName.Text = Trim(myDr.GetString(19))
            dtDOB.Value = myDr.GetDateTime(20)

            cmbGender.Text = Trim(myDr.GetString(23))
            cmbCitizenship.Text = Trim(myDr.GetString(24))
            cmbReligion.Text = Trim(myDr.GetString(25))
            cmbCategory.Text = Trim(myDr.GetString(26))
            txtStudCast.Text = Trim(myDr.GetString(28))
            txtAadhaarNo.Text = Trim(myDr.GetString(29))
            txtNAD.Text = Trim(myDr.GetString(30))

        End If

        '******** Set Document Options On ************

        byteLstDocCount = lstDocuments.Items.Count

        If byteLstDocCount > 0 Then
        For byteLoop = 0 To byteLstDocCount - 1
            ' Document sequences are resolved against the course currently in the form, while the
            ' submitted rows are looked up under the old registration number.
            byteDocSeq = GetDocCodeSeqToDesc(cmbCourseCode.Text, lstDocuments.Items(byteLoop))

            myCmd = Nothing
            myCmd = New OleDb.OleDbCommand("Select DocCodeSeq From " & _
                                       "P_DocumentsSubmitted Where " & _
                                       "Registration_No=?" & _
                                       " And DocCodeSeq=?" & _
                                       " ", myConn)
            myCmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", lngRegistrationNo))
            myCmd.Parameters.Add(New OleDb.OleDbParameter("@DocCodeSeq", byteDocSeq))


            myDr = myCmd.ExecuteReader
            If myDr.Read Then
                lstDocuments.SetItemChecked(byteLoop, True)
            Else
                lstDocuments.SetItemChecked(byteLoop, False)
            End If

            myCmd = Nothing
            myDr = Nothing
        Next byteLoop
        End If

        myConn.Close()
    End Sub

    Private Sub chkLinked_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLinked.CheckedChanged
        ' Mirrors the check box into the global fee-voucher link flag read elsewhere.
        If chkLinked.Checked = True Then
            G_LINK_FEEVOUCHER = True
        Else
            G_LINK_FEEVOUCHER = False
        End If
    End Sub

    ''' <summary>
    ''' Looks for a photo file whose name contains the entered key, then loads the remaining data
    ''' for that key through RetriveFromExcel.
    ''' </summary>
    Private Sub RetriveDataFromExcel()
        Dim Reply As String

        Reply = InputBox("Enter Key Value ", "Retrieve Data From Excel")
        If Trim(Reply) <> "" Then
            ' The key is used as a wildcard fragment: key 123 searches the folder with the pattern
            ' *123*.
            Dim filePaths() As String = System.IO.Directory.GetFiles("C:\NewPhoto\", "*" & Trim(Reply) & "*")

            If filePaths.Length > 0 Then
                ' When several files match, only the first one returned is used.
                SetPic(filePaths(0))
            Else
                picStudentPhoto.ImageLocation = Nothing
            End If

            ' Runs whether or not a photo file was found.
            Call RetriveFromExcel(Reply)
        End If
    End Sub


End Class
