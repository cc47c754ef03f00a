' Lists the students enrolled in a chosen course and part for the current session, finds an image
' file for each one in a chosen folder, and writes those images into a photograph table as
' passport or stamp photos. Loading fills the course list. Choosing a course reloads its parts and
' resets PartSeqNo, and choosing a part sets PartSeqNo, which FillGrid needs to be non-zero before
' it queries anything. The grid is the shared state: column 0 holds the found file path, column 1
' the NEW/MODIFY flag, column 2 the registration number and column 6 the loaded image. Saving
' writes only rows whose path was filled by a retrieval, all in one transaction.
Imports System.Data.OleDb
Public Class frmPhotographUploader
    Inherits System.Windows.Forms.Form
    Public ByteOperation As Byte
    ''' <summary>
    ''' cmdSave_Click reads the AddNew and Modify flags of this object, and both must be "Y" before
    ''' anything is saved.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(130)
    Dim ExamSeqId As Long
    ''' <summary>
    ''' Zero means no part is selected, and FillGrid and both sort handlers do nothing while it is
    ''' zero.
    ''' </summary>
    Dim PartSeqNo As Byte

    Private Sub frmPhotographUploader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        ' Course, part and student data come from ConString, while photographs use the separate
        ' OfficeSysImageConString.
        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()

        MdiParent = MDIParent1
        Me.PartSeqNo = 0
        Me.ExamSeqId = 0

        ' Only courses flagged Active='Y' are offered.
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", cn)
        dr = cmd.ExecuteReader
        While dr.Read
            cmbCourseCode.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing

        cn.Close()

        ' PartSeqNo was just set to zero, so this call returns without touching the grid.
        Call FillGrid()
    End Sub

    Private Sub frmPhotographUploader_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Keys.Escape (27) and Keys.Enter (13) equal the character codes of Esc and carriage
        ' return, so the character code can be compared with them directly.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            ' Enter moves focus to the next control.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()

        cmd = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' If the code has no row, ExecuteScalar returns Nothing and Trim turns that into an empty
        ' name.
        txtCourseName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing

        cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        dr = cmd.ExecuteReader
        ' The old course's parts are removed and PartSeqNo is reset, so the CheckExist call below
        ' returns without querying until a new part is picked.
        cmbPart.Items.Clear()
        PartSeqNo = 0
        While dr.Read
            cmbPart.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing

        cn.Close()

        Call CheckExist()
    End Sub


    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged

        ' The course and part texts are turned into the part number used by the student query in
        ' FillGrid.
        PartSeqNo = DatabaseLibrary.GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        Call CheckExist()
    End Sub

    Private Sub CheckExist()
        Call FillGrid()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub rdbReg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbReg.CheckedChanged
        ' Re-sorting only makes sense once a part is chosen, and FillGrid would return early
        ' anyway.
        If Me.PartSeqNo <> 0 Then
            Call FillGrid()
        End If
    End Sub

    Private Sub rdbStudName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbStudName.CheckedChanged
        If Me.PartSeqNo <> 0 Then
            Call FillGrid()
        End If
    End Sub

    Private Sub FillGrid()
        Dim cn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim StrOrderby As String

        cn.ConnectionString = DatabaseLibrary.ConString
        cn.open()
        If Me.PartSeqNo = 0 Then
            cn.Close()
            Exit Sub
        End If

        ' The sort option is appended to the SQL as fixed text, because ORDER BY columns cannot be
        ' passed as parameters.
        If rdbReg.Checked = True Then
            StrOrderby = " Order By P_Student.Registration_No"
        Else
            StrOrderby = " Order By StudentName"
        End If

        cmd = New OleDbCommand("Select P_Student.Registration_No,Enrollment_No,StudentName,FatherName From P_Student,P_StudentInPart " & _
            "Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=? " & _
            "And CourseCode=? And Part_Seq_No=?" & _
            StrOrderby, cn)
        ' OleDb fills the ? markers by position, so these three Add calls must stay in the same
        ' order as the markers. The names are ignored.
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", Me.PartSeqNo))
        dr = cmd.ExecuteReader

        DGrid.Columns(2).Width = 100
        DGrid.Columns(3).Width = 200
        DGrid.Columns(4).Width = 200
        DGrid.Columns(5).Width = 60
        DGrid.Columns(6).Width = 80
        ' Images loaded by Image.FromFile keep their files locked until disposed, so they are
        ' released before the rows are dropped.
        For Each Row As System.Windows.Forms.DataGridViewRow In DGrid.Rows
            If TypeOf Row.Cells(6).Value Is Image Then CType(Row.Cells(6).Value, Image).Dispose()
        Next
        ' Setting RowCount to zero removes every row of this unbound grid.
        DGrid.RowCount = 0
        While dr.Read
            DGrid.RowCount += 1
            ' An empty path keeps the row out of a save until retrieval finds its file.
            DGrid(0, DGrid.RowCount - 1).Value = ""
            ' This is read when the grid fills, becomes MODIFY once the row is saved, and decides
            ' between insert and update on save.
            DGrid(1, DGrid.RowCount - 1).Value = Me.CheckExistsOfRegNo(dr.GetInt64(0))
            ' cmdSave_Click parses this value back with Long.Parse to use as the key in
            ' P_Photograph.
            DGrid(2, DGrid.RowCount - 1).Value = dr.GetInt64(0)
            DGrid(3, DGrid.RowCount - 1).Value = dr.GetString(2)
            DGrid(4, DGrid.RowCount - 1).Value = dr.GetString(3)
            ' "X" shows that no image has been loaded for this student yet.
            DGrid(5, DGrid.RowCount - 1).Value = "X"
        End While
        cmd = Nothing
        dr = Nothing

        cn.Close()

    End Sub

    Private Sub cmdRetriveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRetriveImage.Click
        Dim I As Integer
        ' Refilling first disposes the previous images and refreshes the NEW/MODIFY flags.
        Call FillGrid()
        For I = 0 To DGrid.RowCount - 1
            Try
                ' The path is folder, registration number, dot and extension. For example,
                ' "D:\Photos\" plus 12345 plus "jpg" gives "D:\Photos\12345.jpg". The folder label
                ' already ends in a backslash, as set by Button1_Click.
                DGrid(6, I).Value = Image.FromFile(Trim(lblBackupFolder.Text) & Trim(CStr(DGrid(2, I).Value)) & "." & Trim(cmbExtension.Text))
                DGrid(5, I).Value = "OK"
                DGrid(0, I).Value = Trim(lblBackupFolder.Text) & Trim(CStr(DGrid(2, I).Value)) & "." & Trim(cmbExtension.Text)
                DGrid.Rows(I).Height = 100
            Catch ex As Exception
                DGrid(5, I).Value = "X"
                DGrid(0, I).Value = ""
                DGrid.Rows(I).Height = 20
            End Try
        Next

    End Sub

    ''' <summary>
    ''' A row for the registration number in the image database gives "MODIFY", otherwise "NEW".
    ''' </summary>
    Private Function CheckExistsOfRegNo(ByVal RegNo As Long) As String
        Dim cn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        cn.ConnectionString = DatabaseLibrary.OfficeSysImageConString
        cn.Open()

        cmd = New OleDbCommand("Select Registration_No From P_Photograph Where Registration_No=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@Registration_No", RegNo))
        dr = cmd.ExecuteReader
        If dr.Read Then
            CheckExistsOfRegNo = "MODIFY"
        Else
            CheckExistsOfRegNo = "NEW"
        End If
        cmd = Nothing

        cn.Close()
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' One save can both insert and update, so both permissions are required.
        If Me.Perm.AddNew <> "Y" Then
            MsgBox("You are not authorised to change photograph.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Me.Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to change photograph.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim tr As OleDbTransaction
        cn.ConnectionString = DatabaseLibrary.OfficeSysImageConString
        cn.Open()

        ' These checks come after the connection is opened, so each one closes it before leaving.
        If Trim(Me.lblBackupFolder.Text) = "" Then
            MsgBox("Must select folder where images are available...", MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End If

        If Trim(Me.cmbExtension.Text) = "" Then
            MsgBox("Must select file extension of images...", MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End If
        Call ShowWaitWindow()
        ' All rows are written under one transaction, so either every selected photo is stored or
        ' none is.
        tr = cn.BeginTransaction
        Try
            Dim I As Integer
            Dim RowsUpdated As Integer
            Dim ImageRawData() As Byte
            RowsUpdated = 0
            For I = 0 To DGrid.RowCount - 1
                ' Only rows given a file path by cmdRetriveImage_Click are saved.
                If Trim(CStr(DGrid(0, I).Value)) <> "" Then
                    RowsUpdated += 1
                    ImageRawData = Nothing
                    ImageRawData = GetRawdataOfImage(Trim(CStr(DGrid(0, I).Value)))
                    ' A NEW row is inserted with only the selected photo column set. A MODIFY row
                    ' updates only that column and leaves the other photo unchanged.
                    If Trim(CStr(DGrid(1, I).Value)) = "NEW" Then

                        If Me.rdbPassportSize.Checked = True Then
                            cmd = New OleDbCommand("Insert Into P_Photograph (Registration_No,PassportPhoto) Values(?,?)", cn)
                            cmd.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(CStr(DGrid(2, I).Value))))
                            cmd.Parameters.Add(New OleDbParameter("@PassportPhoto", ImageRawData))
                            cmd.Transaction = tr
                            cmd.ExecuteNonQuery()
                        Else
                            cmd = New OleDbCommand("Insert Into P_Photograph (Registration_No,StampPhoto) Values(?,?)", cn)
                            cmd.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(CStr(DGrid(2, I).Value))))
                            cmd.Parameters.Add(New OleDbParameter("@StampPhoto", ImageRawData))
                            cmd.Transaction = tr
                            cmd.ExecuteNonQuery()
                        End If
                    Else
                        If Me.rdbPassportSize.Checked = True Then
                            ' The photo parameter is added first because its marker comes first in
                            ' this statement.
                            cmd = New OleDbCommand("Update P_Photograph Set PassportPhoto=? Where Registration_No=?", cn)
                            cmd.Parameters.Add(New OleDbParameter("@PassportPhoto", ImageRawData))
                            cmd.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(CStr(DGrid(2, I).Value))))
                            cmd.Transaction = tr
                            cmd.ExecuteNonQuery()
                        Else
                            cmd = New OleDbCommand("Update P_Photograph Set StampPhoto=? Where Registration_No=?", cn)
                            cmd.Parameters.Add(New OleDbParameter("@StampPhoto", ImageRawData))
                            cmd.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(CStr(DGrid(2, I).Value))))
                            cmd.Transaction = tr
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                End If
            Next


            tr.Commit()
            ' After the commit the saved rows are flagged MODIFY, so saving again updates them
            ' instead of inserting a second row.
            For I = 0 To DGrid.RowCount - 1
                If Trim(CStr(DGrid(0, I).Value)) <> "" Then DGrid(1, I).Value = "MODIFY"
            Next

            cn.Close()
            Call HideWaitWindow()
            If RowsUpdated > 0 Then
                MsgBox(" " & RowsUpdated & " photograpgs are uploaded successfully", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            ' On rollback the flags stay as they were, because they are changed only after a
            ' commit.
            tr.Rollback()
            cn.Close()
            Call HideWaitWindow()
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FolderBrowserDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' A selected path of length 3 is a drive root such as "C:\", which already ends in a
        ' backslash. Any other path, such as "C:\Photos", gets one added, giving "C:\Photos\".
        If Len(Trim(FolderBrowserDialog1.SelectedPath)) = 3 Then
            Me.lblBackupFolder.Text = FolderBrowserDialog1.SelectedPath
        Else
            Me.lblBackupFolder.Text = Trim(FolderBrowserDialog1.SelectedPath) & "\"
        End If
    End Sub

End Class
