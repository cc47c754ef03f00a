' Event handlers for a nominal roll improvement screen. On load, the course-code and
' reference-number lists are filled from the database and the three grids are hidden. Two radio
' buttons switch ByteOperation between add-new and modify, and each change ends in SetDGreed.
' Picking a course fills its part list and sets up the semester box; picking a part then works out
' the semester choices. Form-level keys close the form, move focus, save, delete or look up a
' registration number.
Imports ADODB
Imports System.Data.OleDb

Partial Class frmNominalRollEmprove
    Inherits System.Windows.Forms.Form

    Private Sub frmNominalRollEmprove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Cmd As OleDbCommand
        Dim rd As OleDbDataReader

        Dim cn As New OleDb.OleDbConnection

        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()

        Me.MdiParent = MDIParent1
        strStudStatusForPrint = "EMPROVMENT"
        strPrintSetupSource = "Nominal Roll Emprovment"

        '................Fill combo box for course code.................................    
        Cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", cn)
        ' Only courses marked Active='Y' are offered.
        rd = Cmd.ExecuteReader

        While rd.Read
            cmbCourseCode.Items.Add(Trim(rd.GetString(0)))
        End While
        Cmd = Nothing
        rd = Nothing
        '...............Fill Combo Box for Reference Id....................................
        Cmd = New OleDbCommand("Select RefNo From P_NominalRollEmprovTitle Order By RefNo Desc", cn)
        rd = Cmd.ExecuteReader
        While rd.Read
            cmbReferenceID.Items.Add(Trim(rd.GetString(0)))
        End While
        Cmd = Nothing
        rd = Nothing

        Me.Grid.Visible = False
        Me.GridCat.Visible = False
        Me.GridSubject.Visible = False

        cn.Close()
    End Sub
    Private Sub frmNominalRollEmprove_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Select Case KeyAscii
            ' Keys.Escape and Keys.Enter equal the ASCII codes 27 and 13, so they can be compared
            ' with the character code from Asc.
            Case Keys.Escape ' ESC key pressed 
                ExitPoint()
            Case Keys.Enter
                ' Enter moves focus to the next control by sending a Tab keystroke.
                SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmNominalRollEmprove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = CShort(e.KeyCode)
        ' KeyData keeps the modifier flags above the low 16 bits, and integer division by &H10000
        ' shifts them down to Shift=1, Control=2 and Alt=4. For example, Ctrl+S has KeyData
        ' &H20053, which gives 2, so these checks match Control with no other modifier.
        Dim Shift As Short = CShort((CInt(e.KeyData) \ &H10000))
        If (KeyCode = Keys.S And Shift = 2) Then
            SaveData()
        ElseIf (KeyCode = Keys.D And Shift = 2 And ByteOperation <> GC__ADDNEW) Then
            ByteOperation = GC__DELETE : SaveData()
        ElseIf (KeyCode = Keys.F And Shift = 2) And Me.ActiveControl.Name = txtRegNumber.Name Then
            ShowFindAndSetRegistrationNo(txtRegNumber)
        End If
    End Sub
    Private Sub rbOldBill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOldBill.CheckedChanged
        ' CheckedChanged fires on both check and uncheck, so only the button being checked changes
        ' state.
        If rbOldBill.Checked = True Then
            cmbCourseCode.Enabled = False
            CmbCPart.Enabled = False
            cmdShowBill.Enabled = True
            cmbReferenceID.Enabled = True
            ByteOperation = GC__MODIFY
            SetDGreed()
        End If
    End Sub

    Private Sub rbNewBill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNewBill.CheckedChanged
        If rbNewBill.Checked = True Then
            cmbCourseCode.Enabled = True
            CmbCPart.Enabled = True
            cmdShowBill.Enabled = False
            cmbReferenceID.Enabled = False
            ByteOperation = GC__ADDNEW
            ' A new entry always starts in the current session.
            SessionCode = G__CUR_SESSIONCODE
            SetDGreed()
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim cn As New OleDb.OleDbConnection

        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()
        Try

        Cmd = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", cn)
        Cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseName.Text = Trim(CStr(Cmd.ExecuteScalar))
        Cmd = Nothing
        Cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
        Cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        rd = Cmd.ExecuteReader
        ' The list is cleared first so that parts of a previously chosen course do not stay.
        CmbCPart.Items.Clear()
        While rd.Read
            CmbCPart.Items.Add(Trim(rd.GetString(0)))
        End While
        Cmd = Nothing
        rd = Nothing
        Finally
            ' The connection is closed even if one of the queries throws.
            cn.Close()
        End Try
        ' For a semester course, the semester list is left empty until a part is chosen. For other
        ' courses it is fixed at "0".
        If Trim(DatabaseLibrary.IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            Me.lblSemester.Enabled = True
            Me.cmbSemester.Enabled = True
            Me.cmbSemester.Items.Clear()
        Else
            Me.lblSemester.Enabled = False
            Me.cmbSemester.Enabled = False
            Me.cmbSemester.Items.Clear()
            Me.cmbSemester.Items.Add("0")
            Me.cmbSemester.Text = "0"
        End If

    End Sub


    Private Sub cmbCPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCPart.SelectedValueChanged
        PartCSeqNo = GetPartSeqNo(cmbCourseCode.Text, CmbCPart.Text)

        If Trim(DatabaseLibrary.IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            Me.lblSemester.Enabled = True
            Me.cmbSemester.Enabled = True
            Me.cmbSemester.Items.Clear()
            ' Each part spans two semesters. For example, part sequence 2 gives the choices 3 and
            ' 4, with 3 preselected.
            Me.cmbSemester.Items.Add(PartCSeqNo * 2 - 1)
            Me.cmbSemester.Items.Add(PartCSeqNo * 2)
            Me.cmbSemester.Text = CStr(PartCSeqNo * 2 - 1)
        Else
            Me.lblSemester.Enabled = False
            Me.cmbSemester.Enabled = False
            Me.cmbSemester.Items.Clear()
            Me.cmbSemester.Items.Add("0")
            Me.cmbSemester.Text = "0"
        End If

        SetDGreed()
    End Sub

    Private Sub ExitPoint()
        Me.Close()

    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' KeyAscii goes through GetDigit in unsigned-integer mode and is then written back to the
        ' event. A zero value marks the key as handled so it is not typed.
        GetDigit(txtRegNumber.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

End Class
