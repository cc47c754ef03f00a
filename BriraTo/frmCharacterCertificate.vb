' Maintains one character-certificate record per student registration number and prints it onto a
' laid-out page. Leaving the registration box loads the student from P_Student, checks that the
' student has a part in the chosen session, and looks for an existing P_CharacterCertificate row,
' which switches the form from NEW to MODIFY and enables printing. SaveData then inserts, replaces
' or deletes that row inside one transaction, after permission checks and a confirmation prompt.
' The mode in byteOperation is shared state: the key handlers, LostFocus and SaveData all read and
' change it, and printing draws on the student fields that LostFocus cached.
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Windows.Forms.Form
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports OBREVEXMarksSheetPrint
Imports OBREVEXCommonClass

Imports System.Windows.Forms.MouseEventArgs

Imports System.Drawing.Text
Public Class frmCharacterCertificate
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Permission flags for this screen; SaveData and the print handlers compare its AddNew,
    ''' Modify, Delete and Print members with "Y" before acting.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(950)

    ''' <summary>
    ''' Current mode, one of the GC__ constants: ADDNEW when no certificate exists, MODIFY when
    ''' LostFocus found one, and DELETE when set by Ctrl+D and normally reset by SaveData.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Issuer of the certificate: the current user for a new record, or the stored UserCode once an
    ''' existing certificate is loaded; SaveData writes this code.
    ''' </summary>
    Dim strUserCode As String
    Dim strUserName As String

    Dim Page As Long
    Dim MyFont, MyTempFont As Font
    Dim IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    Dim LinePerPage, YCo_ordinate, LeftMarg, RightMarg As Single
    Dim HeightOfNextLine As Single
    ''' <summary>
    ''' Alignment formats filled in by PrintReport.
    ''' </summary>
    Dim LeftAline As New StringFormat
    Dim CenterAline As New StringFormat
    Dim RightAline As New StringFormat
    Dim RepSection As Byte

    Dim TotReceived, TotPayment, tmpAmt As Double

    Dim MyConnG As Object = New OleDbConnection
    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader

    ''' <summary>
    ''' Student details cached by txtRegNumber_LostFocus so PD_PrintPage can print values that have
    ''' no text box of their own on the form.
    ''' </summary>
    Dim strCourseCode As String
    Dim strCourseName As String
    Dim BytePartSeqNo As Byte
    Dim strPart As String

    Dim strMotherName As String
    Dim strEnrollmentNo As String

    ''' <summary>
    ''' Opens its own connection, fills the session list and starts in NEW mode with the current
    ''' session, date and user as defaults; the connection is closed before returning.
    ''' </summary>
    Private Sub frmCharacterCertificate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ConG As Object = New OleDbConnection
        ConG.ConnectionString = ConString
        ConG.open()

        Me.MdiParent = My.Forms.MDIParent1
        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"

        'Disabling Print Option
        GroupBox3.Enabled = False

        'Setting Session Code Combo
        Dim cmd1 As New OleDbCommand("Select SessionCode From P_Session", ConG)
        ' SessionCode is read with GetByte, so the column must hold byte-sized values or this read
        ' throws.
        Dim dtrd1 = cmd1.ExecuteReader
        cmbSessionCode.Items.Clear()
        While dtrd1.Read
            cmbSessionCode.Items.Add(dtrd1.GetByte(0))
        End While
        cmd1 = Nothing
        cmbSessionCode.Text = G__CUR_SESSIONCODE
        txtSessionDescription.Text = G__CUR_SESSIONDESC
        dtDateOfIssue.Text = G__CUR_DATE

        strUserCode = G__CURRENT_UID
        strUserName = G__CURRENT_UNAME

        txtUser.Text = Trim(strUserName) & " (" & Trim(strUserCode) & ")"

        ConG.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form and Enter is turned into Tab, so Return moves the user from field to
    ''' field.
    ''' </summary>
    Private Sub frmCharacterCertificate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        ' A zero KeyAscii marks the key as handled so it is not passed on.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Ctrl shortcuts: S saves, D deletes the loaded certificate and F opens the registration
    ''' search; each one is refused in the mode where it does not apply.
    ''' </summary>
    Private Sub frmCharacterCertificate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim BytCode As Short = e.KeyCode
        ' Dividing KeyData by &H10000 isolates the modifier bits. Ctrl+S is &H20053, which gives
        ' 2, while Shift gives 1, Alt gives 4 and Ctrl+Shift gives 3, so only Ctrl on its own
        ' passes the checks below.
        Dim BytShift As Short = e.KeyData \ &H10000
        If BytCode = Keys.S And BytShift = 2 And Not byteOperation = GC__DISPLAY Then
            e.SuppressKeyPress = True
            Call SaveData()
        ElseIf BytCode = Keys.D And BytShift = 2 And Not byteOperation = GC__ADDNEW Then
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            e.SuppressKeyPress = True
            Call SaveData()
        ElseIf BytCode = Keys.F And BytShift = 2 And byteOperation = GC__ADDNEW Then
            ShowFindAndSetRegistrationNo(Me.txtRegNumber)
        End If
    End Sub

    ''' <summary>
    ''' With the box emptied first, txtRegNumber_LostFocus skips its lookup if it runs while the
    ''' form closes.
    ''' </summary>
    Private Sub ExitPoint()
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Keeps the description box in step with the chosen session code; the text is converted with
    ''' CByte, so it must be a whole number from 0 to 255.
    ''' </summary>
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        Dim ConG As Object = New OleDbConnection
        ConG.ConnectionString = ConString
        ConG.open()

        Dim cmd1 As New OleDbCommand("Select SessionDesc From P_Session Where SessionCode=?", ConG)
        If Trim(cmbSessionCode.Text) <> "" Then
            cmd1.Parameters.AddWithValue("@SessionCode", CByte(Trim(cmbSessionCode.Text)))
            txtSessionDescription.Text = Trim(cmd1.ExecuteScalar)
        End If
        cmd1 = Nothing
        ConG.Close()
    End Sub

    ''' <summary>
    ''' Filters keystrokes through GetDigit in unsigned-integer mode; a KeyAscii of zero afterwards
    ''' swallows the key.
    ''' </summary>
    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtRegNumber.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the form for the typed registration number. Every visit starts from NEW with
    ''' printing disabled; the student lookup then fills the display fields, and a found certificate
    ''' moves the form to MODIFY. Errors, such as non-numeric text reaching CLng, are reported by
    ''' the Catch, and the Finally closes the connection on every path, including the early Exit
    ''' Sub.
    ''' </summary>
    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim ConG As Object = New OleDbConnection
        ConG.ConnectionString = ConString
        ConG.Open()
        Try

        ' If the previous number had a certificate, its date, session and issuer are still
        ' showing, so they are put back to the current defaults before the new lookup.
        If byteOperation = GC__MODIFY Then
            dtDateOfIssue.Text = G__CUR_DATE
            cmbSessionCode.Text = G__CUR_SESSIONCODE
            strUserCode = G__CURRENT_UID
            strUserName = G__CURRENT_UNAME
            txtUser.Text = Trim(strUserName) & " (" & Trim(strUserCode) & ")"
        End If
        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"

        'Disabling Print Option
        GroupBox3.Enabled = False

        If Trim(txtRegNumber.Text) <> "" Then

            ' The GetString indexes below depend on this select list, 1 for StudentName through 5
            ' for Enrollment_No.
            Dim cmd1 As New OleDbCommand("Select Registration_No,StudentName,FatherName,CourseCode,MotherName,Enrollment_No From P_Student Where Registration_No=?", ConG)
            cmd1.Parameters.AddWithValue("@Registration_No", CLng(Trim(txtRegNumber.Text)))
            Dim dtrd1 = cmd1.ExecuteReader

            If dtrd1.Read Then
                txtStudentName.Text = Trim(dtrd1.GetString(1))
                txtFatherName.Text = Trim(dtrd1.GetString(2))

                ' The course is shown by its description, while the raw code is kept for printing
                ' and for GetPart.
                strCourseName = Trim(GetCourseDescToCourseCode((dtrd1.GetString(3))))
                txtCourse.Text = strCourseName
                strCourseCode = dtrd1.GetString(3)
                strMotherName = dtrd1.GetString(4)
                strEnrollmentNo = dtrd1.GetString(5)

                ' The part is looked up for the session currently in the combo, so picking a
                ' different session before leaving the box changes the result.
                BytePartSeqNo = GetPartSeqNoOfStudent(CLng(txtRegNumber.Text), CByte(cmbSessionCode.Text))

                ' Zero means the student has no part in that session; the form stays in NEW mode
                ' with printing disabled, and the name and course boxes are cleared.
                If BytePartSeqNo = 0 Then
                    MsgBox("Registration Number Does Not Exists In The Selected Session.", MsgBoxStyle.Critical)
                    txtStudentName.Text = ""
                    txtFatherName.Text = ""
                    txtCourse.Text = ""
                    Exit Sub
                End If

                strPart = Trim(GetPart(dtrd1.GetString(3), BytePartSeqNo))
                txtCourse.Text = Trim(txtCourse.Text) & "   " & "(" & strPart & ")"


                cmd1 = Nothing
                dtrd1 = Nothing

                'Searching In Character Cert.
                cmd1 = New OleDbCommand("Select Registration_No,IssueDate,SessionCode,UserCode From P_CharacterCertificate Where Registration_No=?", ConG)
                cmd1.Parameters.AddWithValue("@Registration_No", CLng(Trim(txtRegNumber.Text)))
                dtrd1 = cmd1.ExecuteReader
                ' A matching row means a certificate already exists: its stored date, session and
                ' issuer replace the defaults, and the form switches to MODIFY.
                If dtrd1.Read Then
                    dtDateOfIssue.Value = dtrd1.GetDateTime(1)
                    cmbSessionCode.Text = dtrd1.GetByte(2)
                    strUserCode = dtrd1.GetString(3)
                    strUserName = GetUserNameToCode(strUserCode)
                    txtUser.Text = Trim(strUserName) & " (" & Trim(strUserCode) & ")"

                    byteOperation = GC__MODIFY
                    txtOperation.Text = "MODIFY"

                    'Enabling Print Option
                    GroupBox3.Enabled = True
                End If

                cmd1 = Nothing
                dtrd1 = Nothing
            Else
                ' The registration number matched no student; clearing the name box makes
                ' SaveData's empty-name check refuse to save.
                MsgBox("Wrong Registration Number.", MsgBoxStyle.Critical)

                txtStudentName.Text = ""
                txtFatherName.Text = ""
                txtCourse.Text = ""
            End If
        End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            ConG.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Draws the whole certificate on one page; HasMorePages is never set, so printing ends after
    ''' this call. Each field has a layout entry keyed by this title and a field name, and a field
    ''' or signature is drawn only when its layout has a non-blank ViewName. Positions are offsets
    ''' from the top-left corner of the margin area.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        Dim ss, sss, ssss, sssss As ViewLayoutSetting.ViewLayout
        Dim ViewTitle = "Character Crtificate"
        ss = New ViewLayoutSetting.ViewLayout(ViewTitle, "Enrollment No.")
        sss = New ViewLayoutSetting.ViewLayout(ViewTitle, "Student Name")
        ssss = New ViewLayoutSetting.ViewLayout(ViewTitle, "Father Name")
        sssss = New ViewLayoutSetting.ViewLayout(ViewTitle, "Mother Name")
        Dim s As ViewLayoutSetting.ViewLayout = New ViewLayoutSetting.ViewLayout(ViewTitle, "Course Code")
        Dim ss1 As ViewLayoutSetting.ViewLayout = New ViewLayoutSetting.ViewLayout(ViewTitle, "Course Name")
        Dim ss2 As ViewLayoutSetting.ViewLayout = New ViewLayoutSetting.ViewLayout(ViewTitle, "Course Part")
        Dim ss3, ss4, ss5, ss6 As ViewLayoutSetting.ViewLayout
        ss3 = New ViewLayoutSetting.ViewLayout(ViewTitle, "Signature1")
        ss4 = New ViewLayoutSetting.ViewLayout(ViewTitle, "Signature2")
        ss5 = New ViewLayoutSetting.ViewLayout(ViewTitle, "Signature3")
        ss6 = New ViewLayoutSetting.ViewLayout(ViewTitle, "Signature4")

        Dim ss7 As ViewLayoutSetting.ViewLayout = New ViewLayoutSetting.ViewLayout(ViewTitle, "Session")

        Dim ConG As Object = New OleDbConnection
        ConG.ConnectionString = ConString
        ConG.Open()


        ' Both coordinates stay fixed at the margin origin; every item below is placed relative to
        ' them rather than flowed down the page.
        YCo_ordinate = e.MarginBounds.Top
        LeftMarg = e.MarginBounds.Left

        'Printing Of Logo
        Try
            Dim cmd As OleDbCommand
            ' The logo is drawn at its natural size in the margin corner, and any error here is
            ' shown to the user.
            cmd = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Char_Cert'", ConG)
            Dim dtrd As OleDbDataReader = cmd.ExecuteReader
            If dtrd.Read Then
                e.Graphics.DrawImage(GetImageFromRawdata(dtrd.Item("Picture")), LeftMarg, YCo_ordinate)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        'Printing the sign1
        Try
            ' Signatures are scaled into their layout boxes; errors are swallowed so the rest of
            ' the page still prints.
            If Trim(ss3.ViewName) <> "" Then
                Dim cmd As OleDbCommand
                cmd = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature1'", ConG)
                Dim dtrd As OleDbDataReader = cmd.ExecuteReader
                If dtrd.Read Then
                    e.Graphics.DrawImage(GetImageFromRawdata(dtrd.Item("Picture")), LeftMarg + ss3.LeftPosition, YCo_ordinate + ss3.TopPositon, ss3.Width, ss3.Height)
                End If
            End If
        Catch ex As Exception
        End Try

        'printing the sign 2
        Try
            If Trim(ss4.ViewName) <> "" Then
                Dim cmd As OleDbCommand
                cmd = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature2'", ConG)
                Dim dtrd As OleDbDataReader = cmd.ExecuteReader
                If dtrd.Read Then
                    e.Graphics.DrawImage(GetImageFromRawdata(dtrd.Item("Picture")), LeftMarg + ss4.LeftPosition, YCo_ordinate + ss4.TopPositon, ss4.Width, ss4.Height)
                End If
            End If
        Catch ex As Exception
        End Try

        'Printing the sign3 
        Try
            If Trim(ss5.ViewName) <> "" Then
                Dim cmd As OleDbCommand
                cmd = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature3'", ConG)
                Dim dtrd As OleDbDataReader = cmd.ExecuteReader
                If dtrd.Read Then
                    e.Graphics.DrawImage(GetImageFromRawdata(dtrd.Item("Picture")), LeftMarg + ss5.LeftPosition, YCo_ordinate + ss5.TopPositon, ss5.Width, ss5.Height)
                End If
            End If
        Catch ex As Exception
        End Try

        ' The same pattern, for the fourth signature.
        Try
            If Trim(ss6.ViewName) <> "" Then
                Dim cmd As OleDbCommand
                cmd = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature4'", ConG)
                Dim dtrd As OleDbDataReader = cmd.ExecuteReader
                If dtrd.Read Then
                    e.Graphics.DrawImage(GetImageFromRawdata(dtrd.Item("Picture")), LeftMarg + ss6.LeftPosition, YCo_ordinate + ss6.TopPositon, ss6.Width, ss6.Height)
                End If
            End If
        Catch ex As Exception
        End Try

        ' The text fields below come from form boxes and cached fields, so the connection is no
        ' longer needed.
        ConG.Close()


        ' The enrollment number gets one leading space and the course fields get two, as padding
        ' inside their boxes; the student name is printed in upper case.
        If Trim(ss.ViewName) <> "" Then e.Graphics.DrawString(" " & strEnrollmentNo, ss.fntFont, Brushes.Black, New RectangleF(LeftMarg + ss.LeftPosition, YCo_ordinate + ss.TopPositon, ss.Width, ss.Height), ss.Alignment)
        If Trim(sss.ViewName) <> "" Then e.Graphics.DrawString(UCase(txtStudentName.Text), sss.fntFont, Brushes.Black, New RectangleF(LeftMarg + sss.LeftPosition, YCo_ordinate + sss.TopPositon, sss.Width, sss.Height), sss.Alignment)
        If Trim(ssss.ViewName) <> "" Then e.Graphics.DrawString(Trim(txtFatherName.Text), ssss.fntFont, Brushes.Black, New RectangleF(LeftMarg + ssss.LeftPosition, YCo_ordinate + ssss.TopPositon, ssss.Width, ssss.Height), ssss.Alignment)
        If Trim(sssss.ViewName) <> "" Then e.Graphics.DrawString(Trim(strMotherName), sssss.fntFont, Brushes.Black, New RectangleF(LeftMarg + sssss.LeftPosition, YCo_ordinate + sssss.TopPositon, sssss.Width, sssss.Height), sssss.Alignment)

        If Trim(s.ViewName) <> "" Then e.Graphics.DrawString("  " & Trim(strCourseCode), s.fntFont, Brushes.Black, New RectangleF(LeftMarg + s.LeftPosition, YCo_ordinate + s.TopPositon, s.Width, s.Height), s.Alignment)
        If Trim(ss2.ViewName) <> "" Then e.Graphics.DrawString("  " & Trim(strPart), ss2.fntFont, Brushes.Black, New RectangleF(LeftMarg + ss2.LeftPosition, YCo_ordinate + ss2.TopPositon, ss2.Width, ss2.Height), ss2.Alignment)
        If Trim(ss1.ViewName) <> "" Then e.Graphics.DrawString("  " & Trim(strCourseName), ss1.fntFont, Brushes.Black, New RectangleF(LeftMarg + ss1.LeftPosition, YCo_ordinate + ss1.TopPositon, ss1.Width, ss1.Height), ss1.Alignment)

        If Trim(ss7.ViewName) <> "" Then e.Graphics.DrawString(Trim(txtSessionDescription.Text), ss7.fntFont, Brushes.Black, New RectangleF(LeftMarg + ss7.LeftPosition, YCo_ordinate + ss7.TopPositon, ss7.Width, ss7.Height), ss7.Alignment)
    End Sub

    Private Sub cmdSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave1.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Applies the current mode to the database. Permission checks come first, then validation,
    ''' then the ShowQuit confirmation, and only then the transaction: MODIFY deletes and re-inserts
    ''' the row, DELETE only deletes it and ADDNEW only inserts it.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to make new Character Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Character Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Character Certificate.", MsgBoxStyle.Information)
            ' A refused delete puts the form back into MODIFY, because DELETE can only have come
            ' from Ctrl+D on a loaded record.
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            Exit Sub
        End If

        If byteOperation = GC__DISPLAY Then Exit Sub

        Dim ConG As Object = New OleDbConnection
        ConG.ConnectionString = ConString
        ConG.Open()

        ' An empty student name means LostFocus found no valid student, so nothing is saved.
        If Trim(txtStudentName.Text) = "" Then
            MsgBox("Wrong Registration Number.", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            ConG.Close()
            Exit Sub
        End If

        If Trim(cmbSessionCode.Text) = "" Then
            MsgBox("Wrong Session Code.", MsgBoxStyle.Critical)
            cmbSessionCode.Focus()
            ConG.Close()
            Exit Sub
        End If

        ShowQuit(byteOperation)

        ' Only a MYQUIT of YES from ShowQuit lets the change go ahead.
        If MYQUIT = YES Then
            ' Both statements share this transaction, so a failed insert during MODIFY also rolls
            ' back the delete, and the old row survives.
            Dim GTrans As OleDbTransaction = ConG.BeginTransaction
            Try
                ' Only new records take the current user as issuer; a modified record keeps the
                ' issuer loaded by LostFocus.
                If byteOperation = GC__ADDNEW Then
                    strUserCode = G__CURRENT_UID
                End If
                If byteOperation = GC__MODIFY Or byteOperation = GC__DELETE Then
                    Dim cmd As New OleDbCommand("Delete From P_CharacterCertificate Where Registration_No=?", ConG)
                    cmd.Parameters.AddWithValue("@Registration_No", CLng(Me.txtRegNumber.Text))
                    cmd.Transaction = GTrans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                    ' OleDb binds ? placeholders by position, so the parameters must be added in
                    ' this order: registration number, session code, user code. The issue date is
                    ' written into the SQL text by MakeDateConstForUpdt rather than passed as a
                    ' parameter.
                    Dim cmd As New OleDbCommand("Insert Into P_CharacterCertificate (Registration_No,IssueDate,SessionCode,UserCode) " + _
                                                    "Values(?," & _
                                                    MakeDateConstForUpdt(dtDateOfIssue.Value, G__DATABASE_ENV) & "," & _
                                                    "?,?)", ConG)
                    cmd.Parameters.AddWithValue("@Registration_No", CLng(txtRegNumber.Text))
                    cmd.Parameters.AddWithValue("@SessionCode", CByte(cmbSessionCode.Text))
                    ' This parameter carries the user code; its name plays no part in the
                    ' positional binding.
                    cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strUserCode)))
                    cmd.Transaction = GTrans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If
                GTrans.Commit()
                ConG.Close()
                ' After a delete no row exists, so the form returns to NEW. After an insert the
                ' row exists, so later saves take the MODIFY path.
                If byteOperation = GC__DELETE Then
                    byteOperation = GC__ADDNEW
                    txtOperation.Text = "NEW"

                    'Disabling Print Option
                    GroupBox3.Enabled = False
                Else
                    byteOperation = GC__MODIFY
                    txtOperation.Text = "MODIFY"

                    'Enabling Print Option
                    GroupBox3.Enabled = True
                End If

            Catch errcommit As Exception
                MsgBox(errcommit.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                GTrans.Rollback()
                ConG.Close()
            End Try
        ElseIf byteOperation = GC__DELETE Then
            ' A declined delete returns to MODIFY so that the loaded record is not left in DELETE
            ' mode.
            byteOperation = GC__MODIFY
        End If
        ConG.Close()
    End Sub

    ''' <summary>
    ''' Resets the header and footer flags, the section counter and the three alignment formats
    ''' before a print run.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        RepSection = 1
        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far
    End Sub

    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        ' Page setup uses the same key string and PrintDocument as the preview and print buttons.
        Dim PrePrint As New IntactPrinting.IntactPrinterSetup("CharacterCirt", PD)
        PrePrint.ShowPageSetupDialog()
    End Sub

    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        ' Printing needs the Print permission and a loaded student; if the name is empty, the
        ' click does nothing.
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Character Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Trim(txtStudentName.Text) = "" Then
            Exit Sub
        End If

        PrintReport()
        Dim PrePrint As New IntactPrinting.IntactPrinterSetup("CharacterCirt", PD)
        PrePrint.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Runs the same checks as the preview but sends the page through the print dialog.
    ''' </summary>
    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Character Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Trim(txtStudentName.Text) = "" Then
            Exit Sub
        End If

        PrintReport()
        Dim PrePrint As New IntactPrinting.IntactPrinterSetup("CharacterCirt", PD)
        PrePrint.ShowPrintDialog()
    End Sub
End Class
