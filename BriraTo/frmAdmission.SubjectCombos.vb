' Saves and reloads a student's admission details and fills the subject combo boxes, all through
' OleDb against the database named by BriraTo.DatabaseLibrary.ConString. SaveDataInDSS inserts one
' detail row and up to three academic-background rows inside a single transaction, reading
' form-level v-prefixed variables that setDDVarBlank resets. FillSubjectsInCmb builds a list of
' "code~name" entries from the sources enabled in a settings row, then preselects the student's
' stored choice. SetChoosenSubjects and isBeforeNEPChoosenSubjects read stored choices for a part
' back into CmbSub1 to CmbSub6 or into a yes/no answer. The database methods open their own
' connections rather than sharing one.
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports System.Windows.Forms.DialogResult

Partial Public Class frmAdmission
    Inherits System.Windows.Forms.Form

    'Declaration for DSS

    Private Sub SaveDataInDSS()

        Dim cmdDSSInsert As OleDbCommand
        Dim cnDSSInsert As New OleDbConnection
        Dim trnDSSInsert As OleDbTransaction

        ' The connection is opened before the Try, so if Open fails the exception goes straight to
        ' the caller and the Catch with its Rollback is never reached.
        cnDSSInsert.ConnectionString = BriraTo.DatabaseLibrary.ConString
        cnDSSInsert.Open()

        'Initialise transaction object
        trnDSSInsert = cnDSSInsert.BeginTransaction()

        'Save records
        Try

            'DSS Details
            If byteOperation = GC__ADDNEW Then  'ADD MODE
                ' Rows are written only in add mode; in any other mode the transaction is begun
                ' and committed with nothing in it. OleDb binds "?" placeholders by position, so
                ' the parameter names are ignored and the Add calls must stay in the same order as
                ' the column list.
                cmdDSSInsert = New OleDbCommand("Insert Into P_DSSInfoOfStudent (Registration_No,P_Occupation,P_Designation,P_Address,P_Location,P_City,P_State,PIN,P_ContactNo1,P_ContactNo2,MediaToLearn,PreviousSchool,AnnualIncome) Values(?,?,?,?,?,?,?,?,?,?,?,?,?)", cnDSSInsert)
                ' Long.Parse throws on blank or non-numeric text, which lands in the Catch and
                ' rolls back before anything is written.
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@P_Occupation", Trim(vP_Occupation)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@P_Designation", Trim(vP_Designation)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@P_Address", Trim(vP_Addressas)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@P_Location", Trim(vP_Location)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@P_City", vP_City))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@P_State", Trim(vP_State)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@PIN", Trim(vPIN)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@P_ContactNo1", Trim(vP_ContactNo1)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@P_ContactNo2", Trim(vP_ContactNo2)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@MediaToLearn", Trim(vMediaToLearn)))
                ' PreviousSchool is taken from the combo box text as it stands, not from a
                ' v-prefixed variable like the other columns.
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@PreviousSchool", Trim(cmbPreSchool.Text)))
                cmdDSSInsert.Parameters.Add(New OleDbParameter("@AnnualIncome", Trim(vAnnualIncome)))
                ' A command on a connection with a pending transaction must be enlisted in it, or
                ' ExecuteNonQuery throws; every insert here shares trnDSSInsert so they commit or
                ' roll back together.
                cmdDSSInsert.Transaction = trnDSSInsert
                cmdDSSInsert.ExecuteNonQuery()

                'Academic background for 10th(SrNo=1)
                If Trim(vExamination10) <> "" Then
                    ' Academic rows are keyed by registration number plus SrNo 1, 2 or 3 for 10th,
                    ' 12th and UG, and a row is written only when its examination name is
                    ' non-blank after trimming. For example, a student with only 10th and 12th
                    ' filled in gets rows SrNo 1 and 2 and no row 3, while blank board or marks on
                    ' a written row are inserted as they are.
                    cmdDSSInsert = New OleDbCommand("Insert Into P_AcademicBackground (Registration_No,SrNo,Examination,InYear,Board,Subject,RollNumber,TotMarks,ObtMarks ) Values(?,?,?,?,?,?,?,?,?)", cnDSSInsert)
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@SrNo", 1))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Examination", Trim(vExamination10)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@InYear", vInYear10))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Board", Trim(vBoard10)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Subject", Trim(vSubject10)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@RollNumber", Trim(vRollNumber10)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@TotMarks", vTotMarks10))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@ObtMarks", vObtMarks10))
                    cmdDSSInsert.Transaction = trnDSSInsert
                    cmdDSSInsert.ExecuteNonQuery()
                End If

                'Academic background for 12th(SrNo=2)
                If Trim(vExamination12) <> "" Then
                    ' Same insert as the 10th row with SrNo 2 and the 12th variables.
                    cmdDSSInsert = New OleDbCommand("Insert Into P_AcademicBackground (Registration_No,SrNo,Examination,InYear,Board,Subject,RollNumber,TotMarks,ObtMarks ) Values(?,?,?,?,?,?,?,?,?)", cnDSSInsert)
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@SrNo", 2))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Examination", Trim(vExamination12)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@InYear", vInYear12))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Board", Trim(vBoard12)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Subject", Trim(vSubject12)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@RollNumber", Trim(vRollNumber12)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@TotMarks", vTotMarks12))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@ObtMarks", vObtMarks12))
                    cmdDSSInsert.Transaction = trnDSSInsert
                    cmdDSSInsert.ExecuteNonQuery()
                End If

                'Academic background for UG(SrNo=3)
                If Trim(vExaminationUG) <> "" Then
                    ' Same insert again with SrNo 3 and the UG variables.
                    cmdDSSInsert = New OleDbCommand("Insert Into P_AcademicBackground (Registration_No,SrNo,Examination,InYear,Board,Subject,RollNumber,TotMarks,ObtMarks ) Values(?,?,?,?,?,?,?,?,?)", cnDSSInsert)
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@SrNo", 3))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Examination", Trim(vExaminationUG)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@InYear", vInYearUG))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Board", Trim(vBoardUG)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@Subject", Trim(vSubjectUG)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@RollNumber", Trim(vRollNumberUG)))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@TotMarks", vTotMarksUG))
                    cmdDSSInsert.Parameters.Add(New OleDbParameter("@ObtMarks", vObtMarksUG))
                    cmdDSSInsert.Transaction = trnDSSInsert
                    cmdDSSInsert.ExecuteNonQuery()
                End If

            End If



            ' Reached only when every ExecuteNonQuery above succeeded; any exception skips this
            ' and goes to the Rollback.
            trnDSSInsert.Commit()

            cnDSSInsert.Close()

        Catch ex As Exception
            ' Any failure undoes the student row and every exam row together, so they are saved
            ' all or none. The student's own rows are committed by then, so the user is told
            ' that these details were not saved.
            trnDSSInsert.Rollback()
            cnDSSInsert.Close()
            ' The raw exception text is shown first, then the fixed message for the user.
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Details and academic background of the student are not saved.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Puts every value SaveDataInDSS reads back to empty: text fields to "" and the year and marks
    ''' values to Nothing, the default of their type. Calling it before collecting a new student's
    ''' details keeps the previous student's values out of the next insert. vPreviousSchool is reset
    ''' too, although the insert takes the previous school from cmbPreSchool instead.
    ''' </summary>
    Private Sub setDDVarBlank()

        vP_Occupation = ""
        vP_Designation = ""
        vP_Addressas = ""
        vP_Location = ""
        vP_City = ""
        vP_State = ""
        vPIN = ""
        vP_ContactNo1 = ""
        vP_ContactNo2 = ""
        vMediaToLearn = ""
        vPreviousSchool = ""
        vAnnualIncome = Nothing
        vExamination10 = ""
        vInYear10 = Nothing
        vBoard10 = ""
        vSubject10 = ""
        vRollNumber10 = ""
        vTotMarks10 = Nothing
        vObtMarks10 = Nothing
        vExamination12 = ""
        vInYear12 = Nothing
        vBoard12 = ""
        vSubject12 = ""
        vRollNumber12 = ""
        vTotMarks12 = Nothing
        vObtMarks12 = Nothing
        vExaminationUG = ""
        vInYearUG = Nothing
        vBoardUG = ""
        vSubjectUG = ""
        vRollNumberUG = ""
        vTotMarksUG = Nothing
        vObtMarksUG = Nothing

    End Sub

    ''' <summary>
    ''' Only the previous-school combo is loaded here, and only outside add mode; the registration
    ''' number is a Long, so it is formatted as a plain number in the SQL text. With no matching row
    ''' the combo keeps whatever text it had, and GetString would throw if the stored value were
    ''' null.
    ''' </summary>
    Private Sub PrintdssData(ByVal lngRegistrationNo As Long)
        Dim cnPrint As New OleDbConnection()
        Dim cmdPrint As OleDbCommand
        Dim drnPrint As OleDbDataReader

        cnPrint.ConnectionString = BriraTo.DatabaseLibrary.ConString
        cnPrint.Open()

        If byteOperation <> GC__ADDNEW Then


            'Load DSS
            cmdPrint = New OleDbCommand("Select PreviousSchool From P_DSSInfoOfStudent Where Registration_no=" & lngRegistrationNo & " ", cnPrint)
            drnPrint = cmdPrint.ExecuteReader
            If drnPrint.Read = True Then
                ' Only the first matching row is used.
                cmbPreSchool.Text = Trim(drnPrint.GetString(0))
            End If
            cmdPrint = Nothing
            drnPrint = Nothing


        End If

        cnPrint.Close()
    End Sub

    ''' <summary>
    ''' Every entry has the form "code~name", for example "PHY01~Physics", after a leading blank
    ''' entry that lets the user choose nothing. The settings row for the course, part, semester and
    ''' subject number decides which sources are listed; with no settings row only the course's own
    ''' active subjects appear. cmbBox is cleared first, so calling this again rebuilds the list
    ''' instead of appending to it.
    ''' </summary>
    Private Sub FillSubjectsInCmb(ByRef cmbBox As ComboBox, ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemNo As Byte, ByVal SubjectNo As Byte)
        Dim cnCmb As New OleDbConnection
        Dim cmdCmb As OleDbCommand
        Dim cmdCmbS As OleDbCommand
        Dim drnCmb As OleDbDataReader
        Dim drnCmbS As OleDbDataReader

        cnCmb.ConnectionString = BriraTo.DatabaseLibrary.ConString
        cnCmb.open()
        Try

        cmbBox.Items.Clear()
        cmbBox.Items.Add("")

        ' Only the first settings row that matches all four keys is read; its four columns are
        ' flags for own-course, other-course, vocational and co-curricular subjects.
        cmdCmbS = New OleDbCommand("Select SameC,OtherC,VocationalS,CoCurrS From P_SubjectSelectionSetting Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectNo=?", cnCmb)
        cmdCmbS.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmdCmbS.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmdCmbS.Parameters.Add(New OleDbParameter("@SemesterNo", SemNo))
        cmdCmbS.Parameters.Add(New OleDbParameter("@SubjectNo", SubjectNo))

        drnCmbS = cmdCmbS.ExecuteReader

        If drnCmbS.Read = True Then
            ' The comparison is exact after trimming, so a flag such as "yes" or "Y" does not
            ' enable its source. With SameC and VocationalS both "Yes", the list holds the
            ' course's own active subjects followed by the ##Voca## subjects, in the order the
            ' readers return them.
            If Trim(drnCmbS.GetString(0)) = "Yes" Then 'Same Course Subjects
                cmdCmb = New OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? And SemesterNo=?", cnCmb)
                cmdCmb.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
                cmdCmb.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
                cmdCmb.Parameters.Add(New OleDbParameter("@SemesterNo", SemNo))

                drnCmb = cmdCmb.ExecuteReader

                While drnCmb.Read
                    cmbBox.Items.Add(Trim(drnCmb.GetString(1)) & "~" & Trim(drnCmb.GetString(0)))
                End While
                cmdCmb = Nothing
                drnCmb = Nothing
            End If

            ' Other-course subjects exclude the student's own course and any course code starting
            ' with "##", so the ##Voca## and ##CoCu## groups appear only when their own flags are
            ' set.
            If Trim(drnCmbS.GetString(1)) = "Yes" Then 'Other Course Subjects
                cmdCmb = New OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode<>? And Left(CourseCode,2)<>'##'And Part_Seq_No=? And SemesterNo=?", cnCmb)
                cmdCmb.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
                cmdCmb.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
                cmdCmb.Parameters.Add(New OleDbParameter("@SemesterNo", SemNo))

                drnCmb = cmdCmb.ExecuteReader

                While drnCmb.Read
                    cmbBox.Items.Add(Trim(drnCmb.GetString(1)) & "~" & Trim(drnCmb.GetString(0)))
                End While
                cmdCmb = Nothing
                drnCmb = Nothing
            End If

            ' Vocational subjects are stored under the pseudo course code ##Voca##, filtered by
            ' the same part and semester.
            If Trim(drnCmbS.GetString(2)) = "Yes" Then 'Voca Subjects
                cmdCmb = New OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? And SemesterNo=?", cnCmb)
                cmdCmb.Parameters.Add(New OleDbParameter("@CourseCode", "##Voca##"))
                cmdCmb.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
                cmdCmb.Parameters.Add(New OleDbParameter("@SemesterNo", SemNo))

                drnCmb = cmdCmb.ExecuteReader

                While drnCmb.Read
                    cmbBox.Items.Add(Trim(drnCmb.GetString(1)) & "~" & Trim(drnCmb.GetString(0)))
                End While
                cmdCmb = Nothing
                drnCmb = Nothing
            End If

            ' Co-curricular subjects use the pseudo course code ##CoCu## in the same way.
            If Trim(drnCmbS.GetString(3)) = "Yes" Then 'CoCurri
                cmdCmb = New OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? And SemesterNo=?", cnCmb)
                cmdCmb.Parameters.Add(New OleDbParameter("@CourseCode", "##CoCu##"))
                cmdCmb.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
                cmdCmb.Parameters.Add(New OleDbParameter("@SemesterNo", SemNo))

                drnCmb = cmdCmb.ExecuteReader

                While drnCmb.Read
                    cmbBox.Items.Add(Trim(drnCmb.GetString(1)) & "~" & Trim(drnCmb.GetString(0)))
                End While
                cmdCmb = Nothing
                drnCmb = Nothing
            End If

        Else
            ' Without a settings row the list falls back to the course's own active subjects for
            ' the part and semester.
            cmdCmb = New OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? And SemesterNo=?", cnCmb)
            cmdCmb.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
            cmdCmb.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
            cmdCmb.Parameters.Add(New OleDbParameter("@SemesterNo", SemNo))

            drnCmb = cmdCmb.ExecuteReader

            While drnCmb.Read
                cmbBox.Items.Add(Trim(drnCmb.GetString(1)) & "~" & Trim(drnCmb.GetString(0)))
            End While
            cmdCmb = Nothing
            drnCmb = Nothing
        End If

        'Select Subjects
        If Trim(txtRegNumber.Text) <> "" Then
            ' When a registration number is present, the stored choice for this subject number is
            ' shown as the combo text in the same "code~name" form, with the name looked up
            ' through GetSubjectNameToCode. A non-numeric number makes Long.Parse throw; the
            ' Finally still closes the connection and the exception goes to the caller.
            cmdCmb = New OleDbCommand("Select SubjectCode From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=? And SemesterNo=? And SubNo =?", cnCmb)
            cmdCmb.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
            cmdCmb.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
            cmdCmb.Parameters.Add(New OleDbParameter("@SemesterNo", SemNo))
            cmdCmb.Parameters.Add(New OleDbParameter("@SubjectNo", SubjectNo))

            drnCmb = cmdCmb.ExecuteReader

            If drnCmb.Read = True Then
                cmbBox.Text = Trim(drnCmb.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnCmb.GetString(0)))
            End If

            cmdCmb = Nothing
            drnCmb = Nothing
        End If

        cmdCmbS = Nothing
        drnCmbS = Nothing
        Finally
        ' Runs on success and on any exception, so the connection is closed whichever query fails.
        cnCmb.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Stored choices for the part are handed out to CmbSub1 to CmbSub6 in the order the reader
    ''' returns them, by a counter rather than by the SubNo value, which is selected but not used.
    ''' Each combo gets its entry added and shown as text without being cleared, so calling this
    ''' twice leaves duplicate entries.
    ''' </summary>
    Private Sub SetChoosenSubjects(ByVal RegNo As Long, ByVal PartSeqNo As Byte)
        Dim cnPart As New OleDbConnection
        Dim cmdPart As OleDbCommand
        Dim drnPart As OleDbDataReader
        Dim cntSubject As Byte

        cnPart.ConnectionString = BriraTo.DatabaseLibrary.ConString
        cnPart.Open()

        ' Starts at 1 so the first row read goes to CmbSub1.
        cntSubject = 1 'This is used for flexGrid CmbBox

        'Subject are selected
        cmdPart = New OleDbCommand("Select SubjectCode,SubNo From P_SubjectsChoosen Where Registration_No=" & RegNo & " And Part_Seq_No=" & PartSeqNo & "", cnPart)
        drnPart = cmdPart.ExecuteReader

        While drnPart.Read
            If cntSubject = 1 Then
                ' The entry is added before the text is set, so the shown "code~name" value is
                ' also one of the combo's items.
                CmbSub1.Items.Add(Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0))))
                CmbSub1.Text = Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0)))
            ElseIf cntSubject = 2 Then
                CmbSub2.Items.Add(Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0))))
                CmbSub2.Text = Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0)))
            ElseIf cntSubject = 3 Then
                CmbSub3.Items.Add(Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0))))
                CmbSub3.Text = Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0)))
            ElseIf cntSubject = 4 Then
                CmbSub4.Items.Add(Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0))))
                CmbSub4.Text = Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0)))
            ElseIf cntSubject = 5 Then
                CmbSub5.Items.Add(Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0))))
                CmbSub5.Text = Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0)))
            ElseIf cntSubject = 6 Then
                CmbSub6.Items.Add(Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0))))
                CmbSub6.Text = Trim(drnPart.GetString(0)) & "~" & Trim(GetSubjectNameToCode(drnPart.GetString(0)))
            End If

            ' The counter rises for every row, so a seventh or later row matches no branch and is
            ' skipped.
            cntSubject += 1
        End While

        cmdPart = Nothing
        drnPart = Nothing
        cnPart.Close()
    End Sub

    ''' <summary>
    ''' Returns True as soon as any stored choice for the registration number and part has SubNo =
    ''' 0, and False otherwise, including when the student has no stored choices at all. For
    ''' example, rows with SubNo 0 and 1 give True, and rows with SubNo 1 to 6 give False.
    ''' </summary>
    Private Function isBeforeNEPChoosenSubjects(ByVal RegNo As Long, ByVal PartSeqNo As Byte) As Boolean

        Dim cnPart As New OleDbConnection
        Dim cmdPart As OleDbCommand
        Dim drnPart As OleDbDataReader

        cnPart.ConnectionString = BriraTo.DatabaseLibrary.ConString
        cnPart.Open()

        'Subject are selected
        cmdPart = New OleDbCommand("Select SubNo From P_SubjectsChoosen Where Registration_No=" & RegNo & " And Part_Seq_No=" & PartSeqNo & " And SubNo=0", cnPart)
        drnPart = cmdPart.ExecuteReader

        ' Only whether a row exists matters; its value is never read.
        If drnPart.Read Then
            isBeforeNEPChoosenSubjects = True
        Else
            isBeforeNEPChoosenSubjects = False
        End If

        cmdPart = Nothing
        drnPart = Nothing
        ' The connection is closed before returning, and the return value was already set in both
        ' branches above.
        cnPart.Close()
    End Function

End Class
