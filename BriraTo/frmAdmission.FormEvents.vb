' Fills the admission form's combo boxes from shared DBH_ lookup arrays when it loads. In add mode
' it also proposes the next registration number. Keyboard shortcuts lead to save, delete,
' old-record retrieval, Excel import, find, and PageUp/PageDown browsing of P_Student by
' Registration_No. Browsing and leaving txtRegNumber both set the shared byteOperation and call
' PrintData for an existing record. The mode in force when SaveData runs depends on which of Load,
' the key handlers or txtRegNumber_LostFocus last set byteOperation. When browsing finds no
' neighbouring record, the form closes and reopens through ShowAdmissionForm in add mode.
Imports ADODB
Imports excel = Microsoft.Office.Interop.Excel
Imports LinkFeeVoucher


Partial Public Class frmAdmission
    Inherits System.Windows.Forms.Form


    Private Sub frmAdmission_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This connection is opened before the combo loops and closed only after the preschool
        ' list. It is used only by the add-mode Max(Registration_No) query.
        Dim conStudent As Object = New OleDb.OleDbConnection
        Dim cmdMaxNo As OleDb.OleDbCommand
        Dim lnglastno As Long

        ' The lookup arrays are rebuilt here only when the ListHintRefresh setting is "Y";
        ' otherwise the lists use what the start loaded (frmMenu.StartBehindLicence).
        If Trim(GetEnvironment("ListHintRefresh", "**")) = "Y" Then
            setDBHindsForAdmition()
        End If

        conStudent.ConnectionString = ConString
        conStudent.Open()

        Me.MdiParent = MDIParent1
        DBH_indx = 1
        ' Every DBH_ loop starts at index 1, so element 0 of each array is never shown. For
        ' example, a DBH_CourseCode of length 4 adds elements 1, 2 and 3.
        While DBH_indx < DBH_CourseCode.Length
            cmbCourseCode.Items.Add(DBH_CourseCode(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While
        DBH_indx = 1
        While DBH_indx < DBH_SessionCode.Length
            cmbSessionCode.Items.Add(DBH_SessionCode(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While

        DBH_indx = 1
        While DBH_indx < DBH_Locations.Length
            cmbLocation.Items.Add(DBH_Locations(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While

        DBH_indx = 1
        While DBH_indx < DBH_City.Length
            cmbCity.Items.Add(DBH_City(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While

        DBH_indx = 1
        While DBH_indx < DBH_State.Length
            cmbState.Items.Add(DBH_State(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While
        ' The state default is applied here for every mode. Add mode applies it again further
        ' down, trimmed, alongside the district default.
        cmbState.Text = getDefaultValue("YourState")

        DBH_indx = 1
        While DBH_indx < DBH_Citizenship.Length
            cmbCitizenship.Items.Add(DBH_Citizenship(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While
        cmbCitizenship.Text = "Indian"

        DBH_indx = 1
        While DBH_indx < DBH_Religion.Length
            cmbReligion.Items.Add(DBH_Religion(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While
        cmbCitizenship.Text = "Indian"
        cmbReligion.Text = "Hindu"

        DBH_indx = 1
        While DBH_indx < DBH_FormTypeDesc.Length
            cmbFormType.Items.Add(DBH_FormTypeDesc(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While
        ' A blank entry is appended after the form types and selected, so no form type is chosen
        ' until the user picks one.
        cmbFormType.Items.Add("")
        cmbFormType.Text = ""

        DBH_indx = 1
        While DBH_indx < DBH_Category.Length
            cmbCategory.Items.Add(DBH_Category(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While

        DBH_indx = 1
        While DBH_indx < DBH_StudCast.Length
            txtStudCast.Items.Add(DBH_StudCast(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While

        ' The restriction is reset on every load. It becomes True only in add mode when the
        ' AdmissionRest setting is "Y".
        AdmissionRestrict = False
        If byteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
            'Enable/Disable Functionalities    
            cmdDSSInfo.Enabled = False
            ' In add mode there is no saved student yet, so buttons for receipts, transport,
            ' concession, marks and subjects stay disabled.
            cmdFeeRecipt1.Enabled = False
            cmdFeeRecipt2.Enabled = False
            cmdTransportation.Enabled = False
            cmdConcession.Enabled = False
            cmdMarksSheetInfo.Enabled = False
            lstSubInPart.Enabled = False
            cmdAddSubjects.Enabled = False
            cmdMaxNo = New OleDb.OleDbCommand("Select Max(Registration_No) From P_Student", conStudent)
            ' On an empty P_Student, Max returns DBNull, whose ToString is "", so numbering starts
            ' at 1. Otherwise the query runs a second time and the new number is max + 1, e.g. 257
            ' becomes 258.
            If cmdMaxNo.ExecuteScalar().ToString = "" Then
                lnglastno = 0
            Else
                lnglastno = CLng(cmdMaxNo.ExecuteScalar)
            End If
            txtRegNumber.Text = CStr(lnglastno + 1)
            cmdMaxNo = Nothing
            cmbSessionCode.Text() = CStr(G__CUR_SESSIONCODE)
            txtSessionDescription.Text = G__CUR_SESSIONDESC
            cmbCity.Text = Trim(getDefaultValue("YourDistrict"))
            cmbState.Text = Trim(getDefaultValue("YourState"))
            If Trim(GetEnvironment("AdmissionRest", "**")) = "Y" Then
                AdmissionRestrict = True
            Else
                AdmissionRestrict = False
            End If
        End If

        DBH_indx = 1
        While DBH_indx < DBH_Preschool.Length
            cmbPreSchool.Items.Add(DBH_Preschool(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While

        conStudent.Close()

        cmbStatus.Text = "Continue"
        cmbEnrollmentType.Text = "Regular"
        chkImagePreview.Checked = True

        ' The Linked box simply mirrors the global G_LINK_FEEVOUCHER flag each time the form
        ' loads.
        If G_LINK_FEEVOUCHER = True Then
            chkLinked.Checked = True
        Else
            chkLinked.Checked = False
        End If

        cmbCourseCode.Focus()

        ' Form type code and prefix start blank. getAdmissionFormDetails, run when the form number
        ' loses focus, works alongside them.
        FormTypeCode = ""
        FormPrefix = ""
        cmbYesNo.Text = "No"

        setDDVarBlank()

    End Sub
#Region "KeyPress Event"
    Private Sub frmAdmission_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim iKeyCode As Short

        ' Escape calls ExitPoint. Return is turned into a Tab so Enter moves to the next field,
        ' except in txtEnrollmentNumber, where Return is left alone.
        iKeyCode = Asc(e.KeyChar)

        If iKeyCode = System.Windows.Forms.Keys.Escape Then
            ExitPoint()
        ElseIf iKeyCode = System.Windows.Forms.Keys.Return And Not (Me.ActiveControl.Name = Me.txtEnrollmentNumber.Name) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(iKeyCode)
        ' iKeyCode is not changed in this handler, so the key is marked handled only when its
        ' character code is already 0.
        If iKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "KeyDown Event"
    Private Sub frmAdmission_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim iKeyCode As Short
        Dim iShiftkey As Short

        Dim LNGRecNo As Long
        iKeyCode = e.KeyCode
        ' Integer division by &H10000 shifts the modifier bits down: Shift gives 1, Control gives
        ' 2, Alt gives 4. A test for 2 therefore matches Ctrl with no other modifier, so
        ' Ctrl+Shift+S (3) does not save.
        iShiftkey = e.KeyData \ &H10000 'Get Shift Key
        If (iKeyCode = System.Windows.Forms.Keys.S And iShiftkey = 2) Then
            'Save Data
            SaveData()
        ElseIf iKeyCode = System.Windows.Forms.Keys.D And iShiftkey = 2 And byteOperation <> GC__ADDNEW Then
            'Delete
            byteOperation = GC__DELETE
            ' Delete is only offered for a loaded record and goes through the same SaveData path,
            ' with byteOperation switched to GC__DELETE first.
            SaveData()
        ElseIf iKeyCode = System.Windows.Forms.Keys.R And iShiftkey = 2 And byteOperation = GC__ADDNEW Then
            'Retrieve Old Record
            RetriveOldRec()
        ElseIf iKeyCode = System.Windows.Forms.Keys.G And iShiftkey = 2 And byteOperation = GC__ADDNEW Then
            'Get Data From Excel File
            RetriveDataFromExcel()
        ElseIf iKeyCode = System.Windows.Forms.Keys.F And iShiftkey = 2 And Me.ActiveControl.Name = Me.txtRegNumber.Name Then
            ' Ctrl+F opens the registration-number finder only while txtRegNumber has focus, and
            ' passes that box in to receive the result.
            ShowFindAndSetRegistrationNo(txtRegNumber)
        ElseIf iKeyCode = System.Windows.Forms.Keys.PageUp Then
            ' Suppressing the key press keeps PageUp from also reaching the focused control.
            e.SuppressKeyPress = True
            ' A result of 0 means there is no lower record. The form then closes and a fresh
            ' add-mode form is opened in its place.
            LNGRecNo = PreMemberNumber()
            If LNGRecNo > 0 Then
                Me.txtStudentName.Focus()
                byteOperation = GC__MODIFY
                PrintData((LNGRecNo))
            Else
                Me.Close()
                ShowAdmissionForm(GC__ADDNEW, 0)
            End If
        ElseIf iKeyCode = System.Windows.Forms.Keys.PageDown Then
            ' PageDown mirrors PageUp, using the next higher registration number instead.
            e.SuppressKeyPress = True
            LNGRecNo = NextMemberNumber()
            If LNGRecNo > 0 Then
                Me.txtStudentName.Focus()
                byteOperation = GC__MODIFY
                PrintData((LNGRecNo))
            Else
                Me.Close()
                ShowAdmissionForm(GC__ADDNEW, 0)
            End If
        End If
    End Sub
#End Region

#Region "Navigation functions"
    ''' <summary>
    ''' Returns the smallest Registration_No above the one in txtRegNumber, or 0 when none exists. A
    ''' blank box counts as 0, which lands on the lowest record. With records 12, 15 and 20, current
    ''' 15 gives 20 and current 20 gives 0.
    ''' </summary>
    Private Function NextMemberNumber() As Long
        Dim conStudent As Object = New OleDb.OleDbConnection
        Dim cmdCr_Rec_Ind As OleDb.OleDbCommand
        Dim CurMEM_NUM As Long

        If Trim(Me.txtRegNumber.Text) = "" Then
            CurMEM_NUM = 0
        Else
            CurMEM_NUM = CLng(Me.txtRegNumber.Text)
        End If

        conStudent.ConnectionString = ConString
        conStudent.Open()

        ' The number is concatenated into the SQL, but it has already passed through CLng, so only
        ' a numeric value reaches the query text.
        cmdCr_Rec_Ind = New OleDb.OleDbCommand("Select Min(Registration_No) From P_Student Where Registration_No > " & CurMEM_NUM & " ", conStudent)
        If cmdCr_Rec_Ind.ExecuteScalar().ToString = "" Then
            CurMEM_NUM = 0
        Else
            CurMEM_NUM = cmdCr_Rec_Ind.ExecuteScalar
        End If
        cmdCr_Rec_Ind = Nothing
        NextMemberNumber = CurMEM_NUM
        conStudent.Close()
    End Function
    ''' <summary>
    ''' Returns the largest Registration_No below the current one, or 0. A blank box is replaced by
    ''' NewMemberNumber (max + 1), so PageUp on an empty form lands on the last record. With max 20,
    ''' blank becomes 21, giving 20.
    ''' </summary>
    Private Function PreMemberNumber() As Long
        Dim conStudent As Object = New OleDb.OleDbConnection
        Dim cmdCr_Rec_Ind As OleDb.OleDbCommand
        Dim CurMEM_NUM As Long

        If Trim(Me.txtRegNumber.Text) = "" Then
            CurMEM_NUM = NewMemberNumber()
        Else
            CurMEM_NUM = CLng(Me.txtRegNumber.Text)
        End If

        conStudent.ConnectionString = ConString
        conStudent.Open()
        cmdCr_Rec_Ind = New OleDb.OleDbCommand("Select Max(Registration_No) From P_Student Where Registration_No < " & CurMEM_NUM & " ", conStudent)
        If cmdCr_Rec_Ind.ExecuteScalar().ToString = "" Then
            CurMEM_NUM = 0
        Else
            CurMEM_NUM = cmdCr_Rec_Ind.ExecuteScalar
        End If
        cmdCr_Rec_Ind = Nothing
        PreMemberNumber = CurMEM_NUM
        conStudent.Close()
    End Function
    ''' <summary>
    ''' Computes max Registration_No + 1, the same rule Load uses. An empty table yields 1.
    ''' </summary>
    Private Function NewMemberNumber() As Long
        Dim conStudent As Object = New OleDb.OleDbConnection
        Dim cmdMaxNo As OleDb.OleDbCommand
        Dim CurMEM_NUM As Long

        conStudent.ConnectionString = ConString
        conStudent.Open()
        cmdMaxNo = New OleDb.OleDbCommand("Select Max(Registration_No) From P_Student ", conStudent)
        If cmdMaxNo.ExecuteScalar().ToString = "" Then
            CurMEM_NUM = 0
        Else
            CurMEM_NUM = CLng(cmdMaxNo.ExecuteScalar)
        End If
        CurMEM_NUM = CurMEM_NUM + 1

        cmdMaxNo = Nothing
        NewMemberNumber = CurMEM_NUM
        conStudent.Close()
    End Function
#End Region

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim iKeyCode As Short
        iKeyCode = Asc(e.KeyChar)
        ' GetDigit applies the unsigned-integer rule to the key. iKeyCode is then written back to
        ' e.KeyChar, and a code of 0 marks the key handled so the text box drops it.
        GetDigit(Me.txtRegNumber.Text, iKeyCode, Mode.Unsignedint)

        e.KeyChar = Chr(iKeyCode)
        If iKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSection_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection.LostFocus
        ' The section is stored upper-case once the user leaves the box.
        Me.txtSection.Text = UCase(Me.txtSection.Text)
    End Sub

    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim conStudent As Object = New OleDb.OleDbConnection
        Dim cmdIndivisual As OleDb.OleDbCommand
        conStudent.ConnectionString = ConString
        conStudent.Open()

        ' The typed number is sent as a positional OleDb parameter, bound to the "?" placeholder.
        cmdIndivisual = New OleDb.OleDbCommand("Select Registration_No From P_Student Where Registration_No=? ", conStudent)
        cmdIndivisual.Parameters.AddWithValue("?", Trim(txtRegNumber.Text))
        ' A blank registration number changes nothing. The mode and fields stay as they were.
        If Trim(Me.txtRegNumber.Text) <> "" Then
            ' When no row matches, ExecuteScalar yields Nothing, the comparison fails, and the
            ' form switches to add mode. A match loads the record through PrintData in modify mode
            ' and enables subject editing.
            If cmdIndivisual.ExecuteScalar() = Long.Parse(Me.txtRegNumber.Text) Then
                byteOperation = GC__MODIFY
                PrintData(Long.Parse(Trim(Me.txtRegNumber.Text)))
                'Enable/Disable Functionalities
                Me.lstSubInPart.Enabled = True
                Me.cmdAddSubjects.Enabled = True
            Else
                byteOperation = GC__ADDNEW
                txtOperation.Text = "NEW"
                ' Only the name, father, address and contact fields are cleared here. Other fields
                ' keep whatever the previous record left in them.
                txtStudentName.Text = ""
                txtFatherName.Text = ""
                txtAddress.Text = ""
                txtContact1.Text = ""
                txtContact2.Text = ""
                cmbCourseCode.Enabled = True
                cmbPart.Enabled = True
                Me.lstSubInPart.Enabled = False
                Me.cmdAddSubjects.Enabled = False
            End If
        End If
        conStudent.Close()
    End Sub

    Private Sub txtFormNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormNo.KeyPress

        Dim iKeyCode As Short
        iKeyCode = Asc(e.KeyChar)
        GetDigit(Me.txtFormNo.Text, iKeyCode, Mode.Unsignedint)
        e.KeyChar = Chr(iKeyCode)
        If iKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFormNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormNo.LostFocus
        ' Leaving the form-number box fetches that admission form's details through
        ' getAdmissionFormDetails.
        getAdmissionFormDetails()
    End Sub


End Class
