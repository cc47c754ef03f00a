Imports System.Data.OleDb
Public Class frmMistakeCorrection
    Dim byteSessionCode As Byte
    ''' <summary>
    ''' Both correction buttons check Perm.Modify and refuse to change anything unless it equals
    ''' "Y"; the data updater button does not check it.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(1050)
    ''' <summary>
    ''' Part sequence the student currently holds, set only by the txtOfRegNumber lookup;
    ''' cmdChangeCoursePart uses it to find the rows to move, so it is only valid for the number
    ''' last looked up.
    ''' </summary>
    Dim bytePartSeqNo As Byte
    ''' <summary>
    ''' Course code from the same txtOfRegNumber lookup; it chooses which parts fill cmbCoursePart
    ''' and is passed to GetPartSeqNo when the new part is resolved.
    ''' </summary>
    Dim strCourseCode As String

    ''' <summary>
    ''' The form reads the current session once at load, so every lookup made while it is open
    ''' filters on that session even if the global changes later.
    ''' </summary>
    Private Sub frmMistakeCorrection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        byteSessionCode = G__CUR_SESSIONCODE
        lblSession.Text = Trim(G__CUR_SESSIONDESC)
        txtOldRegNumber.Focus()
    End Sub

    ''' <summary>
    ''' Form-level key handling: Escape (27) closes the form through ExitPoint, and Enter (13) is
    ''' turned into a Tab so the user moves field to field with Enter.
    ''' </summary>
    Private Sub frmMistakeCorrection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf keyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' The key is written back and suppressed when its code is 0, the same pattern the text box
        ' handlers use after GetDigit.
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' GetDigit gets the current text and the key code; if the code comes back as 0, the key is
    ''' marked handled and never reaches the box.
    ''' </summary>
    Private Sub txtOldRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOldRegNumber.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtOldRegNumber.Text, keyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same filtering as the old number box, applied to the new number.
    ''' </summary>
    Private Sub txtNewRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNewRegNumber.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtNewRegNumber.Text, keyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same filtering for the number whose course part is to be changed.
    ''' </summary>
    Private Sub txtOfRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOfRegNumber.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtOfRegNumber.Text, keyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' When focus leaves the old number box, the student's name, course and part for the current
    ''' session are shown. lblName1 is later read by cmdChangeReg as the sign that this lookup found
    ''' a student.
    ''' </summary>
    Private Sub txtOldRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOldRegNumber.LostFocus
        Dim cmdTemp As OleDbCommand
        Dim readerTemp As OleDbDataReader
        Dim ConTemp As New OleDbConnection
        ConTemp.ConnectionString = ConString
        ConTemp.Open()
        Try
        ' A blank box clears the labels without a query or a message, so cmdChangeReg will refuse
        ' it.
        If Trim(txtOldRegNumber.Text) <> "" Then
            cmdTemp = New OleDbCommand("Select StudentName,CourseCode,Part_Seq_No,FatherName From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=? And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & byteSessionCode & " ", ConTemp)
            ' Long.Parse throws on text too long for a Long; the Finally still closes the
            ' connection.
            cmdTemp.Parameters.AddWithValue("@RegNo", Long.Parse(txtOldRegNumber.Text))
            readerTemp = cmdTemp.ExecuteReader
            ' Only the first matching row is shown; the part label is built from the course code
            ' and part sequence of that row.
            If readerTemp.Read Then
                lblName1.Text = readerTemp.GetString(0)
                lblCourse1.Text = GetCourseDescToCourseCode(readerTemp.GetString(1))
                lblPart1.Text = GetPart(readerTemp.GetString(1), readerTemp.GetByte(2))
            Else
                lblName1.Text = ""
                lblCourse1.Text = ""
                lblPart1.Text = ""
                MsgBox("Registration Number Dose Not Exists.", MsgBoxStyle.Critical)
                txtOldRegNumber.Focus()
            End If
        Else
            lblName1.Text = ""
            lblCourse1.Text = ""
            lblPart1.Text = ""
        End If
        cmdTemp = Nothing
        readerTemp = Nothing
        Finally
            ConTemp.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Does the same lookup as the old number box for the course part section, and also keeps the
    ''' course code and current part sequence in fields and loads that course's parts into
    ''' cmbCoursePart.
    ''' </summary>
    Private Sub txtOfRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOfRegNumber.LostFocus
        Dim cmdTemp As OleDbCommand
        Dim readerTemp As OleDbDataReader
        Dim ConTemp As New OleDbConnection
        ConTemp.ConnectionString = ConString
        ConTemp.Open()
        If Trim(txtOfRegNumber.Text) <> "" Then
            cmdTemp = New OleDbCommand("Select StudentName,CourseCode,Part_Seq_No,FatherName From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=? And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & byteSessionCode & " ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@RegNo", Long.Parse(txtOfRegNumber.Text))
            readerTemp = cmdTemp.ExecuteReader
            If readerTemp.Read Then
                lblName2.Text = readerTemp.GetString(0)
                ' These two fields are the state cmdChangeCoursePart depends on; they stay at
                ' their last values when a later lookup fails or the box is blank.
                bytePartSeqNo = readerTemp.GetByte(2)
                strCourseCode = readerTemp.GetString(1)
                lblCourse2.Text = GetCourseDescToCourseCode(readerTemp.GetString(1))
                lblPart2.Text = GetPart(readerTemp.GetString(1), readerTemp.GetByte(2))
                cmdTemp = Nothing
                readerTemp = Nothing
                'Populate CoursePart ComboBox
                cmdTemp = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", ConTemp)
                cmdTemp.Parameters.AddWithValue("@CourseCode", Trim(strCourseCode))
                readerTemp = cmdTemp.ExecuteReader
                ' The list is cleared only when a student is found, so after a failed lookup the
                ' earlier course's parts remain.
                cmbCoursePart.Items.Clear()
                Do While readerTemp.Read
                    cmbCoursePart.Items.Add(Trim(readerTemp.GetString(0)))
                Loop
            Else
                lblName2.Text = ""
                lblCourse2.Text = ""
                lblPart2.Text = ""
                MsgBox("Registration Number Dose Not Exists.", MsgBoxStyle.Critical)
                txtOfRegNumber.Focus()
            End If
        Else
            lblName2.Text = ""
            lblCourse2.Text = ""
            lblPart2.Text = ""

        End If
        cmdTemp = Nothing
        readerTemp = Nothing
        ConTemp.Close()
    End Sub

    ''' <summary>
    ''' Clears the old number before closing; both the Exit button and the Escape key come through
    ''' here.
    ''' </summary>
    Private Sub ExitPoint()
        txtOldRegNumber.Text = ""
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub


    ''' <summary>
    ''' Renames a student's registration number in every table that stores it, inside one
    ''' transaction, so either all tables change or none do.
    ''' </summary>
    Private Sub cmdChangeReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeReg.Click
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to make mistake correction.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim cmdTemp As OleDbCommand
        Dim ConTemp As New OleDbConnection
        Dim TranTemp As OleDbTransaction
        ConTemp.ConnectionString = ConString
        ConTemp.Open()
        ' An empty name label means the LostFocus lookup did not find the old number in this
        ' session.
        If Trim(lblName1.Text) = "" Then
            MsgBox("Worng Old Registration Number.", MsgBoxStyle.Critical)
            txtOldRegNumber.Focus()
            ConTemp.Close()
            Exit Sub
        End If
        If Trim(txtNewRegNumber.Text) = "" Then
            MsgBox("Worng New Registration Number.", MsgBoxStyle.Critical)
            txtNewRegNumber.Focus()
            ConTemp.Close()
            Exit Sub
        End If
        ' The new number must not already be in P_Student. ExecuteScalar gives Nothing when no row
        ' matches, and only a matching number counts as a clash.
        cmdTemp = New OleDbCommand("Select Registration_no From P_Student Where Registration_No=? ", ConTemp)
        cmdTemp.Parameters.AddWithValue("@NewRegNo", Long.Parse(txtNewRegNumber.Text))
        If cmdTemp.ExecuteScalar = Long.Parse(txtNewRegNumber.Text) Then
            MsgBox("New Registration Number Already Exists.")
            txtNewRegNumber.Focus()
            cmdTemp = Nothing
            ConTemp.Close()
            Exit Sub
        End If
        cmdTemp = Nothing
        ' The transaction starts only after all checks pass; every command below must be enlisted
        ' in it through its Transaction property, or OleDb rejects it.
        TranTemp = ConTemp.BeginTransaction
        Try
            Dim lngNewRegNumber As Long = Long.Parse(txtNewRegNumber.Text)
            Dim lngOldRegNumber As Long = Long.Parse(txtOldRegNumber.Text)
            ' No update filters on SessionCode, so the student's rows in every session get the new
            ' number, not only rows in the session shown.
            cmdTemp = New OleDbCommand("Update P_AcademicBackground Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_AdditionalCharges Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing

            cmdTemp = New OleDbCommand("Update P_Concession Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_DocumentsSubmitted Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_DSSInfoOfStudent Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_FeeAdjustment Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_FeeVoucher Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            ' P_ReceiptVoucher stores the number in a column named Reg_No rather than
            ' Registration_No.
            cmdTemp = New OleDbCommand("Update P_ReceiptVoucher Set Reg_No=? Where Reg_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_RefundVoucher Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            ' P_Student and P_StudentInPart are updated after most of the tables that hold the
            ' same number, and P_TransportAllowance last.
            cmdTemp = New OleDbCommand("Update P_Student Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing

            cmdTemp = New OleDbCommand("Update P_StudentInPart Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_TransportAllowance Set Registration_No=? Where Registration_No=? ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@NewRegNo", lngNewRegNumber)
            cmdTemp.Parameters.AddWithValue("@OldRegNo", lngOldRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            ' Commit happens only if all twelve updates ran without an exception; the number of
            ' rows each update touched is not checked, so a table with no rows for the student is
            ' fine.
            TranTemp.Commit()
            ConTemp.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            TranTemp.Rollback()
            ConTemp.Close()
        End Try
        ' The form closes whether the change was saved or rolled back.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves one student from the part found by the lookup to the part chosen in cmbCoursePart,
    ''' rewriting Part_Seq_No in four tables under one transaction.
    ''' </summary>
    Private Sub cmdChangeCoursePart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeCoursePart.Click
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to make mistake correction.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim cmdTemp As OleDbCommand
        Dim ConTemp As New OleDbConnection
        Dim TranTemp As OleDbTransaction
        Dim bytePartSeq As Byte
        ConTemp.ConnectionString = ConString
        ConTemp.Open()
        ' An empty lblName2 means the txtOfRegNumber lookup did not find a student.
        If Trim(lblName2.Text) = "" Then
            MsgBox("Worng Registration Number.", MsgBoxStyle.Critical)
            txtOfRegNumber.Focus()
            ConTemp.Close()
            Exit Sub
        End If
        If Trim(cmbCoursePart.Text) = "" Then
            MsgBox("Course Part Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbCoursePart.Focus()
            ConTemp.Close()
            Exit Sub
        End If
        ' The chosen part name is turned into a sequence number for the course kept by the lookup.
        bytePartSeq = GetPartSeqNo(strCourseCode, cmbCoursePart.Text)
        cmdTemp = New OleDbCommand("Select Part_Seq_No From P_StudentInPart Where Registration_No=? And Part_Seq_No=" & bytePartSeq & " ", ConTemp)
        cmdTemp.Parameters.AddWithValue("@RegNo", Long.Parse(txtOfRegNumber.Text))
        ' If the student already has a P_StudentInPart row with the target sequence, the change is
        ' refused; this check is not limited to the current session.
        If cmdTemp.ExecuteScalar = bytePartSeq Then
            MsgBox("Course Part Already Exists for This Student.")
            cmbCoursePart.Focus()
            cmdTemp = Nothing
            ConTemp.Close()
            Exit Sub
        End If
        cmdTemp = Nothing
        ' Example: a student looked up in part sequence 1 who is moved to a part with sequence 2
        ' has every row with sequence 1 in these tables set to 2.
        TranTemp = ConTemp.BeginTransaction
        Try
            Dim lngRegNumber As Long = Long.Parse(txtOfRegNumber.Text)
            ' Both sequence values are written into the SQL text; only the registration number is
            ' passed as a parameter.
            cmdTemp = New OleDbCommand("Update P_AdditionalCharges Set Part_Seq_No=" & bytePartSeq & " Where Registration_No=? And Part_Seq_No=" & bytePartSeqNo & " ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@RegNo", lngRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_Concession Set Part_Seq_No=" & bytePartSeq & " Where Registration_No=? And Part_Seq_No=" & bytePartSeqNo & " ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@RegNo", lngRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing
            cmdTemp = New OleDbCommand("Update P_FeeVoucher Set Part_Seq_No=" & bytePartSeq & " Where Registration_No=? And Part_Seq_No=" & bytePartSeqNo & " ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@RegNo", lngRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing

            ' P_StudentInPart is changed last, after the charge, concession and voucher rows for
            ' the same part.
            cmdTemp = New OleDbCommand("Update P_StudentInPart Set Part_Seq_No=" & bytePartSeq & " Where Registration_No=? And Part_Seq_No=" & bytePartSeqNo & " ", ConTemp)
            cmdTemp.Parameters.AddWithValue("@RegNo", lngRegNumber)
            cmdTemp.Transaction = TranTemp
            cmdTemp.ExecuteNonQuery()
            cmdTemp = Nothing

            TranTemp.Commit()
            ConTemp.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            TranTemp.Rollback()
            ConTemp.Close()
        End Try
        ' As with the number change, the form closes after either outcome.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs SQL statements read from DataUpdater.int in the application folder as one transaction,
    ''' then empties the file so the same statements are not run again.
    ''' </summary>
    Private Sub cmdDataUpdater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataUpdater.Click
        Dim cmdTemp As OleDbCommand
        Dim ConTemp As New OleDbConnection
        Dim TranTemp As OleDbTransaction
        Dim strText As String
        Dim DataUpdatFile As Short
        Dim blnUpdated As Boolean = False
        ConTemp.ConnectionString = ConString
        ConTemp.Open()
        ' The transaction is opened before the file is read, so all statements in the file are
        ' committed together or not at all.
        TranTemp = ConTemp.BeginTransaction
        Try
            strText = "                                      "
            DataUpdatFile = FreeFile()
            ' If the file cannot be opened, for example when it is missing, the outer Catch is
            ' reached and the application ends.
            FileOpen(DataUpdatFile, My.Application.Info.DirectoryPath & "\" & "DataUpdater.int", OpenMode.Input)
            Try
                While True
                    ' Input reads one delimited field at a time, so a statement containing commas
                    ' must be quoted in the file or it is split into pieces.
                    Input(DataUpdatFile, strText)
                    ' A field reading End stops the loop. Without that marker, reading past the
                    ' end of the file throws, the inner Catch runs and nothing is committed.
                    If Trim(strText) = "End" Then Exit While
                    cmdTemp = New OleDbCommand(strText, ConTemp)
                    cmdTemp.Transaction = TranTemp
                    cmdTemp.ExecuteNonQuery()
                    cmdTemp = Nothing
                End While
                ' The success flag is set only after the commit, and it alone decides whether the
                ' file is cleared below.
                TranTemp.Commit()
                blnUpdated = True
                ConTemp.Close()
                MsgBox("Database Updation Is Successful.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                TranTemp.Rollback()
                ConTemp.Close()
            End Try
            FileClose(DataUpdatFile)
            ' Opening the file for Output and closing it at once leaves it empty. A failed run
            ' keeps the file, so the statements can be corrected and run again.
            If blnUpdated Then
                DataUpdatFile = FreeFile()
                FileOpen(DataUpdatFile, My.Application.Info.DirectoryPath & "\" & "DataUpdater.int", OpenMode.Output)
                FileClose(DataUpdatFile)
            End If
        Catch ex As Exception
            MsgBox("Error in reading DataUpdater file.", MsgBoxStyle.Critical)
            End
        End Try

        ' The connection is closed again here; the Close calls in the branches above have usually
        ' closed it already.
        ConTemp.Close()

        Me.Close()
    End Sub

End Class
