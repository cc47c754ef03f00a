' Windows form that allots a hostel bed to a student registration number, or releases it, using
' the P_HostelMaster and P_Student tables through OleDb. Leaving the registration box looks up the
' student and any bed already held, and picking a hostel, room and bed fills the next list and
' checks who holds that bed. Those lookups set the shared field lngRegNo and the cmdSave caption
' ("Allot" or "De Allot"). SaveData then reads both to decide what to write, inside one
' transaction. Each method opens and closes its own connection from ConString.
Option Explicit On

Imports System.Data.OleDb
Public Class frmHostelAllotment


    ''' <summary>
    ''' Compared with GC__ADDNEW, GC__MODIFY and GC__DELETE in SaveData to pick the permission
    ''' check; only ADDNEW and MODIFY lead to any database update.
    ''' </summary>
    Public ByteOperation As Byte

    ''' <summary>
    ''' SaveData tests its AddNew, Modify and Delete flags against "Y" before anything is written.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(855)

    ''' <summary>
    ''' Several P_HostelMaster rows share a hostel name, so Distinct keeps each name once in the
    ''' list.
    ''' </summary>
    Private Sub frmHostelAllotment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oleCmd As OleDbCommand
        Dim OleRead As OleDbDataReader
        Dim alConn As Object = New OleDbConnection
        alConn.ConnectionString = ConString
        alConn.Open()
        Me.MdiParent = MDIParent1
        oleCmd = New OleDbCommand("Select Distinct HostelName From P_HostelMaster", alConn)
        OleRead = oleCmd.ExecuteReader
        cmbHostelName.Items.Clear()
        Do While OleRead.Read = True
            cmbHostelName.Items.Add(Trim(OleRead.GetString(0)))
        Loop
        oleCmd = Nothing
        OleRead = Nothing
        alConn.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form and Enter is turned into a Tab so focus moves to the next control; a
    ''' KeyAscii of 0 marks the key as handled.
    ''' </summary>
    Private Sub frmHostelAllotment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then ExitPoint()
        If KeyAscii = Keys.Enter Then SendKeys.Send("{TAB}")
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' GetDigit works on KeyAscii by reference; when it leaves it at 0 the keystroke is
        ' swallowed below, so only characters it accepts reach the box.
        GetDigit(txtRegNumber.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A blank box does nothing, but the connection is still closed by the Finally block.
    ''' </summary>
    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim oleCmd As OleDbCommand
        Dim OleRead As OleDbDataReader
        Dim alConn As Object = New OleDbConnection
        alConn.ConnectionString = ConString
        alConn.Open()
        Try
        If Trim(txtRegNumber.Text) <> "" Then
            oleCmd = New OleDbCommand("Select Registration_No,StudentName,FatherName,CourseCode From P_Student Where Registration_No=? ", alConn)
            oleCmd.Parameters.Add(New OleDbParameter("@Registration_No", Trim(txtRegNumber.Text)))
            OleRead = oleCmd.ExecuteReader
            If OleRead.Read = True Then
                txtStudentName.Text = Trim(OleRead.GetString(1))
                txtFatherName.Text = Trim(OleRead.GetString(2))
                ' The course code stored on the student row is shown as its description.
                txtCourse.Text = Trim(GetCourseDescToCourseCode(OleRead.GetString(3)))
                oleCmd = Nothing
                OleRead = Nothing
                ' Looks for a bed already allotted to this student, matching AllotedToReg against
                ' the typed number.
                oleCmd = New OleDbCommand("Select HostelName,RoomNo,BedNo,AllotedToReg,AllotedDate From P_HostelMaster Where AllotedToReg=?", alConn)
                oleCmd.Parameters.Add(New OleDbParameter("@AllotedToReg", txtRegNumber.Text))
                OleRead = oleCmd.ExecuteReader
                If OleRead.Read = True Then
                    ' Kept in the field so the occupied-bed check in SaveData recognises this bed
                    ' as the student's own.
                    lngRegNo = OleRead.GetInt64(3)
                    If lngRegNo <> 0 Then
                        txtStatus.Text = "Alloted To Reg. No " & lngRegNo
                        cmbHostelName.Text = OleRead.GetString(0)
                        ' The room and bed are added to the lists first so their text can be
                        ' shown, since the lists may not yet hold them.
                        cmbRoomNo.Items.Add(OleRead.GetString(1))
                        cmbRoomNo.Text = OleRead.GetString(1)
                        cmbBedNo.Items.Add(OleRead.GetString(2))
                        cmbBedNo.Text = OleRead.GetString(2)
                        dtAllotedDate.Value = OleRead.GetDateTime(4)
                        ' The "De Allot" caption tells SaveData to write 0 back, freeing the bed,
                        ' and the locked controls stop a different bed from being picked.
                        cmdSave.Text = "De Allot"
                        cmbHostelName.Enabled = False
                        cmbRoomNo.Enabled = False
                        cmbBedNo.Enabled = False
                        dtAllotedDate.Enabled = False
                    Else
                        ' Same reset as the no-row case below: the form returns to allot mode with
                        ' today's date and lists refilled for the current hostel.
                        cmdSave.Text = "Allot"
                        cmbHostelName.Enabled = True
                        cmbRoomNo.Enabled = True
                        cmbBedNo.Enabled = True
                        dtAllotedDate.Enabled = True
                        txtStatus.Text = ""
                        dtAllotedDate.Value = Today
                        Call FillRooms()
                        Call FillBeds()
                    End If
                Else
                    cmdSave.Text = "Allot"
                    cmbHostelName.Enabled = True
                    cmbRoomNo.Enabled = True
                    cmbBedNo.Enabled = True
                    dtAllotedDate.Enabled = True
                    dtAllotedDate.Value = Today
                    txtStatus.Text = ""
                    Call FillRooms()
                    Call FillBeds()
                End If
            Else
                ' The name fields are cleared, so SaveData later rejects the entry because the
                ' student name is blank.
                MsgBox("Wrong Registration Number.", vbCritical)
                txtStudentName.Text = ""
                txtFatherName.Text = ""
                txtCourse.Text = ""
            End If
        End If
        Finally
            alConn.Close()
        End Try

    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmbHostelName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHostelName.SelectedValueChanged
        Call FillRooms()
    End Sub

    ''' <summary>
    ''' FillBeds depends on cmbRoomNo.Text, so the room list has to be filled before the bed list.
    ''' </summary>
    Private Sub FillRooms()
        Dim oleCmd As OleDbCommand
        Dim OleRead As OleDbDataReader
        Dim alConn As Object = New OleDbConnection
        alConn.ConnectionString = ConString
        alConn.Open()
        oleCmd = New OleDbCommand("Select Distinct RoomNo From P_HostelMaster Where HostelName=? Order By RoomNo", alConn)
        oleCmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
        OleRead = oleCmd.ExecuteReader
        cmbRoomNo.Items.Clear()
        Do While OleRead.Read = True
            cmbRoomNo.Items.Add(Trim(OleRead.GetString(0)))
        Loop
        oleCmd = Nothing
        OleRead = Nothing
        alConn.Close()
    End Sub

    Private Sub cmbRoomNo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRoomNo.SelectedValueChanged
        Call FillBeds()
    End Sub

    Private Sub FillBeds()
        Dim oleCmd As OleDbCommand
        Dim OleRead As OleDbDataReader
        Dim alConn As Object = New OleDbConnection
        alConn.ConnectionString = ConString
        alConn.Open()
        oleCmd = New OleDbCommand("Select Distinct BedNo From P_HostelMaster Where HostelName=? And RoomNo=? Order By BedNo", alConn)
        oleCmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
        oleCmd.Parameters.Add(New OleDbParameter("@RoomNo", Trim(cmbRoomNo.Text)))
        OleRead = oleCmd.ExecuteReader
        cmbBedNo.Items.Clear()
        Do While OleRead.Read = True
            cmbBedNo.Items.Add(Trim(OleRead.GetString(0)))
        Loop
        oleCmd = Nothing
        OleRead = Nothing
        alConn.Close()
    End Sub

    Private Sub cmbBedNo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBedNo.SelectedValueChanged
        Call CheckExists()
    End Sub

    Private lngRegNo As Long


    ''' <summary>
    ''' Reads the selected bed's Status and occupant into lngRegNo; SaveData relies on that value to
    ''' block allotting a bed held by someone else.
    ''' </summary>
    Private Sub CheckExists()
        Dim oleCmd As OleDbCommand
        Dim OleRead As OleDbDataReader
        Dim alConn As Object = New OleDbConnection
        alConn.ConnectionString = ConString
        alConn.Open()
        oleCmd = New OleDbCommand("Select Status,AllotedToReg From P_HostelMaster Where HostelName=? And RoomNo=? And BedNo=?", alConn)
        oleCmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
        oleCmd.Parameters.Add(New OleDbParameter("@RoomNo", Trim(cmbRoomNo.Text)))
        oleCmd.Parameters.Add(New OleDbParameter("@BedNo", Trim(cmbBedNo.Text)))
        OleRead = oleCmd.ExecuteReader
        If OleRead.Read Then
            lngRegNo = OleRead.GetInt64(1)
            If lngRegNo <> 0 Then
                txtStatus.Text = "Alloted To Reg. No " & lngRegNo
            Else
                ' A free bed shows its Status text instead of an occupant.
                txtStatus.Text = OleRead.GetString(0)
            End If
            ' AndAlso skips the Long-to-text comparison when the box is blank; for example, a bed
            ' held by 1042 with "1042" typed switches the button to "De Allot".
            If Trim(txtRegNumber.Text) <> "" AndAlso lngRegNo = txtRegNumber.Text Then
                cmdSave.Text = "De Allot"
            Else
                cmdSave.Text = "Allot"
            End If
        Else
            ' No matching row clears the status but leaves lngRegNo as it was.
            txtStatus.Text = ""
        End If
        alConn.Close()
    End Sub

    Private Sub SaveData()
        Dim oleCmd As OleDbCommand

        ' The three permission checks each apply only to the matching ByteOperation, so at most
        ' one of them can block the save.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new hostel allotment.", vbInformation)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify hostel allotment.", vbInformation)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete hostel allotment.", vbInformation)
            Exit Sub
        End If

        Dim alConn As Object = New OleDbConnection
        alConn.ConnectionString = ConString
        alConn.Open()
        ' The connection is already open, so each validation exit closes it before leaving.
        If Trim(txtStudentName.Text) = "" Then
            MsgBox("Select Valid Registration Number.", vbCritical)
            Call txtRegNumber.Focus()
            alConn.Close()
            Exit Sub
        End If
        If Trim(cmbHostelName.Text) = "" Then
            MsgBox("Hostel Name Should Not be Blank", vbCritical)
            Call cmbHostelName.Focus()
            alConn.Close()
            Exit Sub
        End If
        If Trim(cmbRoomNo.Text) = "" Then
            MsgBox("Room Number Should Not be Blank", vbCritical)
            Call cmbRoomNo.Focus()
            alConn.Close()
            Exit Sub
        End If
        If Trim(cmbBedNo.Text) = "" Then
            MsgBox("Bed Number Should Not be Blank", vbCritical)
            Call cmbBedNo.Focus()
            alConn.Close()
            Exit Sub
        End If
        ' A bed held by 1042 while 1050 is typed is refused; a bed with occupant 0, or held by the
        ' typed number, passes.
        If lngRegNo <> 0 And lngRegNo <> txtRegNumber.Text Then
            MsgBox("Selected Bed Number Is Allready Alloted To Registration Number" & lngRegNo, vbCritical)
            Call cmbBedNo.Focus()
            alConn.Close()
            Exit Sub
        End If
        Dim salTrans As OleDbTransaction
        Call ShowQuit(ByteOperation)
        ' Changes are written only when MYQUIT is YES.
        If MYQUIT = YES Then
            ' Both updates share this transaction so the bed row and the student flag change
            ' together or not at all.
            salTrans = alConn.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    ' OleDb binds ? markers by position, so the parameters must be added in the
                    ' order AllotedToReg, HostelName, RoomNo, BedNo; the date is formatted into
                    ' the SQL text rather than passed as a parameter.
                    oleCmd = New OleDbCommand("Update P_HostelMaster Set AllotedToReg=?,AllotedDate='" & Format(dtAllotedDate.Value, "dd-MMM-yyyy") & "' " & _
                    "Where HostelName=? And RoomNo=? And BedNo=?", alConn)
                    ' The caption decides the action: "Allot" stores the registration number,
                    ' anything else stores 0, and the allotment date is overwritten either way.
                    If Trim(cmdSave.Text) = "Allot" Then
                        oleCmd.Parameters.Add(New OleDbParameter("@AllotedToReg", txtRegNumber.Text))
                    Else
                        oleCmd.Parameters.Add(New OleDbParameter("@AllotedToReg", 0))
                    End If
                    oleCmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
                    oleCmd.Parameters.Add(New OleDbParameter("@RoomNo", Trim(cmbRoomNo.Text)))
                    oleCmd.Parameters.Add(New OleDbParameter("@BedNo", Trim(cmbBedNo.Text)))

                    oleCmd.Transaction = salTrans
                    oleCmd.ExecuteNonQuery()
                    oleCmd = Nothing
                    ' HostelAlloted on the student row is set to "1" or "0" to match the bed
                    ' update above.
                    oleCmd = New OleDbCommand("Update P_Student Set HostelAlloted=? " & _
                    "Where Registration_No=?", alConn)
                    If Trim(cmdSave.Text) = "Allot" Then
                        oleCmd.Parameters.Add(New OleDbParameter("@HostelAlloted", "1"))
                    Else
                        oleCmd.Parameters.Add(New OleDbParameter("@HostelAlloted", "0"))
                    End If
                    oleCmd.Parameters.Add(New OleDbParameter("@Registration_No", txtRegNumber.Text))

                    oleCmd.Transaction = salTrans
                    oleCmd.ExecuteNonQuery()
                    oleCmd = Nothing
                End If
                ' Reached for DELETE as well, where no command has run, so an empty transaction is
                ' committed.
                salTrans.Commit()
                alConn.Close()
            Catch exePro As Exception
                MsgBox(exePro.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", vbCritical)
                salTrans.Rollback()
                alConn.Close()
            End Try
            ' Runs after a commit or a rollback alike, replacing this form with a fresh one opened
            ' in add mode.
            Me.Close()
            ShowHosteAllotment(GC__ADDNEW)
        Else
            ' When the prompt is not confirmed the form stays open, and a pending DELETE is turned
            ' into MODIFY.
            If ByteOperation = GC__DELETE Then
                ByteOperation = GC__MODIFY
            End If
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Closes the form the same way as pressing Escape.
    ''' </summary>
    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub
End Class
