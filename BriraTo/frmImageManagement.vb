''' <summary>
''' Lets a user attach passport-size or stamp-size photographs to student registration numbers, keep
''' a separate set of reusable pictures keyed by a picture ID, and export the image on show. Two
''' databases are used: ConString holds P_Student and P_UsedPicture, and OfficeSysImageConString
''' holds P_Photograph. Leaving the registration box or changing the picture ID looks up existing
''' rows and writes NEW or MODIFY into txtOperation or txtOperation1, and the matching save handler
''' reads that text to choose INSERT or UPDATE. A save needs a file chosen through StudentPhotoDia,
''' because the bytes are read from the picture box's ImageLocation, and the Perm flags decide
''' whether it may proceed.
''' </summary>
Public Class frmImageManagement

    ''' <summary>
    ''' Permission record whose AddNew and Modify fields must equal "Y" for the save handlers to
    ''' insert or update.
    ''' </summary>
    Private Perm As New PermissionOnCCC(130)

    Private Sub frmImageManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Con As Object = New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        Me.MdiParent = MDIParent1
        ' Fills the picture ID list from every row of P_UsedPicture so existing IDs can be picked;
        ' GetString(0) needs PictureID to be a text column.
        Dim cmd As New OleDb.OleDbCommand("Select PictureID From P_UsedPicture", Con)
        Dim dt As OleDb.OleDbDataReader = cmd.ExecuteReader()
        While (dt.Read())
            txtImageID.Items.Add(dt.GetString(0))

        End While
        Con.Close()

    End Sub

    Private Sub frmImageManagement_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Const ESC As Int16 = 27
        Const ENTER As Int16 = 13

        Dim KeyAscii As Int16 = Asc(e.KeyChar)


        If KeyAscii = ESC Then
            ' Closing the Form If Press the Escape Key....

            ExitPoint()

        ElseIf KeyAscii = ENTER Then
            'If Press the Enter then send the Tab Key to the Keyboard....

            SendKeys.Send("{TAB}")

        End If

        ' Writing the code back lets a handler change the key, and a code of 0 marks the key as
        ' handled so it goes no further.
        e.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub frmImageManagement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Const CTRL_MASK As Int16 = 2

        Dim KeyCode As Int16 = e.KeyCode
        ' KeyData keeps modifier flags above the low 16 bits (Shift &H10000, Control &H20000, Alt
        ' &H40000), so dividing gives 1, 2 or 4. For Ctrl+F, (70 Or &H20000) \ &H10000 = 2 and
        ' matches, while Ctrl+Shift+F gives 3 and does not.
        Dim Shift As Int16 = e.KeyData \ &H10000


        ' Ctrl+F opens the registration search only on the student photograph tab.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then

            If KeyCode = Keys.F And Shift = CTRL_MASK Then

                ShowFindAndSetRegistrationNo(txtRegNumber)

            End If

        End If

    End Sub

    Private Sub ExitPoint()

        Me.Close()

    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress

        Dim KeyAscii As Int16 = Asc(e.KeyChar)

        ' GetDigit gets KeyAscii along with the current text and Mode.Unsignedint; if it leaves
        ' KeyAscii at 0, the keystroke is swallowed below.
        GetDigit(txtRegNumber.Text, KeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus

        Dim Con As Object = New OleDb.OleDbConnection
        Dim ImageCon As Object = New OleDb.OleDbConnection

        ' Both connections are closed in Finally, so they are released even if CLng fails on
        ' non-numeric text or a query throws; the exception still leaves the handler.
        Try

        Con.ConnectionString = ConString
        Con.Open()
        ImageCon.ConnectionString = OfficeSysImageConString
        ImageCon.Open()

        If Trim(txtRegNumber.Text) <> "" Then

            ' Whether a row exists in the image database sets the save mode: MODIFY loads the
            ' stored photo, and NEW shows the error image in place of an old photo.
            Dim cmd As New OleDb.OleDbCommand("Select Registration_No From P_Photograph Where Registration_No=? ", ImageCon)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", CLng(Trim(txtRegNumber.Text))))
            Dim DR As OleDb.OleDbDataReader = cmd.ExecuteReader

            If DR.Read Then

                txtOperation.Text = "MODIFY"
                Call setPhotoInPictureBox(txtRegNumber.Text)

            Else

                txtOperation.Text = "NEW"
                picPhotograph.Image = picPhotograph.ErrorImage

            End If


            cmd = Nothing
            ' Student details come from the main database; an unknown number clears the name, and
            ' cmbSave_Click refuses to save while the name is blank.
            cmd = New OleDb.OleDbCommand("Select Registration_No,StudentName,FatherName,CourseCode From P_Student Where Registration_No=? ", Con)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", CLng(Trim(txtRegNumber.Text))))
            DR = cmd.ExecuteReader

            If DR.Read Then

                txtStudentName.Text = Trim(DR.GetString(1))
                txtFatherName.Text = Trim(DR.GetString(2))
                txtCourse.Text = Trim(GetCourseDescToCourseCode(DR.GetString(3)))

            Else

                txtStudentName.Text = ""
                txtFatherName.Text = ""
                txtCourse.Text = ""

            End If

        End If

        Finally
            Con.Close()
            ImageCon.Close()
        End Try

    End Sub

    Private Sub rdbPassportSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbPassportSize.CheckedChanged

        ' Switching size reloads the photo column for that size; with no number entered there is
        ' nothing to look up.
        If Trim(txtRegNumber.Text) = "" Then
            picPhotograph.Image = picPhotograph.ErrorImage
        Else
            Call setPhotoInPictureBox(txtRegNumber.Text)
        End If

    End Sub

    Private Sub rdbStampSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbStampSize.CheckedChanged

        ' Same reload as the passport option, for the stamp column.
        If Trim(txtRegNumber.Text) = "" Then
            picPhotograph.Image = picPhotograph.ErrorImage
        Else
            Call setPhotoInPictureBox(txtRegNumber.Text)
        End If

    End Sub

    ''' <summary>
    ''' Shows the stored photo for RegNo in the size picked by the radio buttons; callers pass the
    ''' text box string, which is converted to Long on the call. A missing row and a column that
    ''' can't be turned into an image both show the error image.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal RegNo As Long)

        ' The local named ConString hides the shared connection string of the same name and is a
        ' connection to the image database.
        Dim ConString As Object = New OleDb.OleDbConnection

        ConString.ConnectionString = OfficeSysImageConString
        ConString.Open()


        Dim Cmd As New OleDb.OleDbCommand("Select PassportPhoto,StampPhoto From P_Photograph Where Registration_No=" & RegNo & " ", ConString)
        Dim Dr As OleDb.OleDbDataReader = Cmd.ExecuteReader()

        If Dr.Read Then

            Try
                If rdbPassportSize.Checked = True Then

                    picPhotograph.Image = GetImageFromRawdata(Dr("PassportPhoto"))

                Else

                    picPhotograph.Image = GetImageFromRawdata(Dr("StampPhoto"))

                End If
            Catch ex As Exception
                picPhotograph.Image = picPhotograph.ErrorImage
            End Try

        Else
            picPhotograph.Image = picPhotograph.ErrorImage
        End If

        Cmd = Nothing
        ConString.Close()

    End Sub

    Private Sub cmbSetPhotograph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSetPhotograph.Click

        ' The chosen path goes into ImageLocation, which the picture box loads and cmbSave_Click
        ' reads back as raw bytes; a photo shown from the database sets only Image, not
        ' ImageLocation.
        StudentPhotoDia.ShowDialog()

        Try
            picPhotograph.ImageLocation = StudentPhotoDia.FileName
        Catch Ex As Exception
            MsgBox("Wrong Image File...", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click

        Call ExitPoint()

    End Sub

    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click

        Dim cmd As OleDb.OleDbCommand
        Dim imgbyte As Byte()
        Dim ConString As Object = New OleDb.OleDbConnection
        Dim tran As OleDb.OleDbTransaction


        ' NEW needs AddNew rights and any other operation text needs Modify rights; for example
        ' AddNew "Y", Modify "N" with MODIFY in txtOperation stops the save.
        If Perm.AddNew <> "Y" And Trim(txtOperation.Text) = "NEW" Then

            MsgBox("You are not authorised to add new photograph.", MsgBoxStyle.Information)
            Exit Sub

        ElseIf Perm.Modify <> "Y" And Trim(txtOperation.Text) <> "NEW" Then

            MsgBox("You are not authorised to change photograph.", MsgBoxStyle.Information)
            Exit Sub

        End If


        ' As in setPhotoInPictureBox, the local ConString is an image-database connection; each
        ' early exit below closes it.
        ConString.ConnectionString = OfficeSysImageConString
        ConString.Open()

        ' A blank name means the LostFocus lookup found no student for this number.
        If Trim(txtStudentName.Text) = "" Then

            MsgBox("Wrong Registration Number...", MsgBoxStyle.Critical)
            ConString.Close()
            Exit Sub

        End If


        ' Nothing is saved unless a file was chosen with cmbSetPhotograph; the method returns
        ' without a message.
        If picPhotograph.ImageLocation = Nothing Then
            ConString.Close()
            Exit Sub

        End If


        ' All writes run inside this transaction, so a failure is rolled back before the
        ' connection closes.
        tran = ConString.BeginTransaction()

        Try

            imgbyte = Nothing

            imgbyte = GetRawdataOfImage(picPhotograph.ImageLocation)


            ' An insert fills only the column for the selected size, leaving the other empty until
            ' a later save; an update also touches only that column, so the other size is kept.
            If Trim(txtOperation.Text) = "NEW" Then
                If rdbPassportSize.Checked Then
                    cmd = New OleDb.OleDbCommand("Insert Into P_Photograph (Registration_No,PassportPhoto) Values(?,?)", ConString)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@PassportPhoto", imgbyte))
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                Else
                    cmd = New OleDb.OleDbCommand("Insert Into P_Photograph (Registration_No,StampPhoto) Values(?,?)", ConString)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@StampPhoto", imgbyte))
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                End If
            Else
                If rdbPassportSize.Checked Then
                    cmd = New OleDb.OleDbCommand("Update P_Photograph Set Registration_No=? ,PassportPhoto=? Where Registration_No=? ", ConString)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@PassportPhoto", imgbyte))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@WhereRegistration_No", Long.Parse(txtRegNumber.Text)))
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                Else
                    cmd = New OleDb.OleDbCommand("Update P_Photograph Set Registration_No=? ,StampPhoto=? Where Registration_No=? ", ConString)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@StampPhoto", imgbyte))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@WhereRegistration_No", Long.Parse(txtRegNumber.Text)))
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                End If
            End If
            tran.Commit()

            ConString.Close()
            ' Switching to MODIFY makes a save of the other size update this same row: save a
            ' passport photo for a new number (INSERT), select stamp size and save again, and the
            ' second save is an UPDATE.
            txtOperation.Text = "MODIFY"

        Catch Ex As Exception

            ' Both the driver message and a summary are shown, then the transaction is undone and
            ' the connection closed.
            MsgBox(Ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            tran.Rollback()
            ConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every text change, so each typed character queries P_UsedPicture; an ID with a row
    ''' sets MODIFY and shows its picture, otherwise NEW. The no-row and bad-data cases both use
    ''' picPhotograph's error image.
    ''' </summary>
    Private Sub txtImageID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImageID.TextChanged

        Dim Con As Object = New OleDb.OleDbConnection

        Con.ConnectionString = ConString
        Con.Open()

        If Trim(txtImageID.Text) <> "" Then

            Dim cmd As New OleDb.OleDbCommand("Select PictureID,Picture From P_UsedPicture Where PictureID=? ", Con)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@PictureID", Trim(txtImageID.Text)))
            Dim DR As OleDb.OleDbDataReader = cmd.ExecuteReader

            If DR.Read Then

                txtOperation1.Text = "MODIFY"

                Try
                    picImage.Image = GetImageFromRawdata(DR("Picture"))
                Catch ex As Exception
                    picImage.Image = picPhotograph.ErrorImage
                End Try

            Else

                txtOperation1.Text = "NEW"
                picImage.Image = picPhotograph.ErrorImage

            End If
            cmd = Nothing


        End If

        Con.Close()


    End Sub

    Private Sub SetImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetImage.Click

        StudentPhotoDia.ShowDialog()

        Try
            ' As on the photograph tab, this path is what cmdSaveImg_Click reads as bytes.
            picImage.ImageLocation = StudentPhotoDia.FileName
        Catch Ex As Exception
            MsgBox("Wrong Image File...", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Follows cmbSave_Click for the picture table on the main database, with the picture ID as key
    ''' and a single Picture column.
    ''' </summary>
    Private Sub cmdSaveImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveImg.Click

        Dim cmd As OleDb.OleDbCommand
        Dim imgbyte As Byte()
        Dim Con As Object = New OleDb.OleDbConnection
        Dim tran As OleDb.OleDbTransaction


        If Perm.AddNew <> "Y" And Trim(txtOperation1.Text) = "NEW" Then

            MsgBox("You are not authorised to add new photograph.", MsgBoxStyle.Information)
            Exit Sub

        ElseIf Perm.Modify <> "Y" And Trim(txtOperation1.Text) <> "NEW" Then

            MsgBox("You are not authorised to change photograph.", MsgBoxStyle.Information)
            Exit Sub

        End If


        Con.ConnectionString = ConString
        Con.Open()

        If Trim(txtImageID.Text) = "" Then

            MsgBox("Wrong Image ID...", MsgBoxStyle.Critical)
            Con.Close()
            Exit Sub

        End If


        If picImage.ImageLocation = Nothing Then
            Con.Close()
            Exit Sub

        End If


        tran = Con.BeginTransaction()

        Try

            imgbyte = Nothing
            imgbyte = GetRawdataOfImage(picImage.ImageLocation)

            If Trim(txtOperation1.Text) = "NEW" Then

                cmd = New OleDb.OleDbCommand("Insert Into P_UsedPicture (PictureID,Picture) Values(?,?)", Con)
                cmd.Parameters.Add(New OleDb.OleDbParameter("@PictureID", Trim(txtImageID.Text)))
                cmd.Parameters.Add(New OleDb.OleDbParameter("@Picture", imgbyte))
                cmd.Transaction = tran
                cmd.ExecuteNonQuery()
                ' The new ID joins the list so it can be picked again without reopening the form.
                txtImageID.Items.Add(Trim(txtImageID.Text))
            Else
                cmd = New OleDb.OleDbCommand("Update P_UsedPicture Set PictureID=? ,Picture=? Where PictureID=? ", Con)
                cmd.Parameters.Add(New OleDb.OleDbParameter("@PictureID", Trim(txtImageID.Text)))
                cmd.Parameters.Add(New OleDb.OleDbParameter("@Picture", imgbyte))
                cmd.Parameters.Add(New OleDb.OleDbParameter("@WherePictureID", Trim(txtImageID.Text)))
                cmd.Transaction = tran
                cmd.ExecuteNonQuery()

            End If
            tran.Commit()

            Con.Close()
            txtOperation1.Text = "MODIFY"


        Catch Ex As Exception

            MsgBox(Ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            tran.Rollback()
            Con.Close()

        End Try

    End Sub

    Private Sub cmdExitImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitImg.Click

        Call ExitPoint()

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Dim i As Byte

        ' ShowDialog returns DialogResult.OK, which is 1, when the user confirms a file name.
        i = SaveFileDialog1.ShowDialog()
        If (i = 1) Then
            Try

                Dim g As Graphics
                Dim bmp As Bitmap

                ' Only TabPage1 and TabPage3 export; on any other tab nothing happens.
                If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then

                    ' The image is drawn onto a white bitmap of the same size so transparent areas
                    ' come out white, then saved under the chosen name with .png appended; an
                    ' empty picture box throws and its message is shown.
                    bmp = New Bitmap(picPhotograph.Image.Width, picPhotograph.Image.Height)
                    g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.DrawImage(picPhotograph.Image, 0, 0)
                    bmp.Save(Trim(SaveFileDialog1.FileName) & ".png")
                    g.Dispose()
                    bmp.Dispose()

                ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage3" Then

                    bmp = New Bitmap(picImage.Image.Width, picImage.Image.Height)
                    g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.DrawImage(picImage.Image, 0, 0)
                    bmp.Save(Trim(SaveFileDialog1.FileName) & ".png")
                    g.Dispose()
                    bmp.Dispose()

                End If


            Catch ex As Exception

                MsgBox(ex.Message)

            End Try

        End If

    End Sub

End Class
