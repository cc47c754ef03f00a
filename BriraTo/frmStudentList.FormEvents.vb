' Fills the student-list filter form's combo boxes from database lookup tables when the form
' loads, and keeps dependent lists in step as the user changes course selections. Load opens one
' connection, runs a run of SELECT queries in turn, and adds each trimmed value to its combo. Most
' filter lists get an "All" entry that starts out selected. Key handlers pass typed characters
' through GetDigit to keep range boxes numeric. Check boxes enable or disable range inputs, and
' the course combos reload part and document lists through parameterized queries on a new
' connection each time.
Imports System.Data.OleDb

Partial Public Class frmStudentList
    Inherits System.Windows.Forms.Form

    'declaration area

    Private Sub frmStudentList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These locals are reused for every lookup below. The connection is opened before the Try,
        ' so the Finally closes only a connection that actually opened.
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        ' Declared as Object, so ConnectionString, Open and Close are bound late at run time.
        Dim mscn As Object = New OleDb.OleDbConnection
        mscn.ConnectionString = DatabaseLibrary.ConString
        mscn.Open()
        Try

        MdiParent = MDIParent1

        'Fetching Session-Code at form-load time
        cmd = New OleDbCommand("Select SessionCode From P_Session Order By SessionCode", mscn)
        ' SessionCode is read with GetByte, so the column must hold byte-sized numbers. Trim turns
        ' the number into its text, so 5 is added as "5".
        dr = cmd.ExecuteReader
        While dr.Read
            cmbSessionCode.Items.Add(Trim(dr.GetByte(0)))
        End While

        'Fetching Course-Code at form-load time
        cmd = Nothing
        dr = Nothing
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", mscn)
        dr = cmd.ExecuteReader
        ' cmbCourseCodeG gets "All" first so that it sits at index 0. Each active course code is
        ' then added to both course combos.
        cmbCourseCode.Items.Clear()
        cmbCourseCodeG.Items.Clear()
        cmbCourseCodeG.Items.Add("All")
        While dr.Read
            cmbCourseCode.Items.Add(Trim(dr.GetString(0)))
            cmbCourseCodeG.Items.Add(Trim(dr.GetString(0)))
        End While
        ' "All" is already an item, so setting Text selects it. This can raise cmbCourseCodeG's
        ' SelectedValueChanged, whose handler then looks up parts for the course code "All".
        cmbCourseCodeG.Text = "All"

        'Fetching Cities
        cmd = Nothing
        dr = Nothing
        cmd = New OleDbCommand("Select Distinct City From P_Student", mscn)
        dr = cmd.ExecuteReader
        cmbCity.Items.Add("All")
        While dr.Read
            ' GetString throws on a NULL value, so rows with no city are skipped. Trim
            ' after Distinct can list a value twice, for example "Delhi" and "Delhi ".
            If Not dr.IsDBNull(0) Then cmbCity.Items.Add(Trim(dr.GetString(0)))
        End While
        cmbCity.Text = "All"

        'Fetching Locations
        cmd = Nothing
        dr = Nothing
        cmd = New OleDbCommand("Select Distinct Location From P_Student", mscn)
        dr = cmd.ExecuteReader
        cmbLocation.Items.Add("All")
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbLocation.Items.Add(Trim(dr.GetString(0)))
        End While
        cmbLocation.Text = "All"

        'Fetching FeeHead-Code at form-load time
        cmd = Nothing
        dr = Nothing
        cmd = New OleDbCommand("Select FH_Code From P_FeeHeads Where Active='Y'", mscn)
        dr = cmd.ExecuteReader
        cmbFHCode.Items.Clear()
        While dr.Read
            cmbFHCode.Items.Add(Trim(dr.GetString(0)))
        End While

        'Fetching Current Session
        cmd = Nothing
        dr = Nothing
        ' Selecting the current session can raise cmbSessionCode_SelectedValueChanged. That
        ' handler sets the label and SessionCode through GetSessionDesciption, and the next two
        ' lines set the same values directly from the globals.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE) 'Current Session
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        ' SessionCode holds the chosen session as a number and is also updated by the session
        ' combo's handler.
        SessionCode = G__CUR_SESSIONCODE


        cmd = New OleDbCommand("Select Distinct Citizenship From P_Student", mscn)
        dr = cmd.ExecuteReader
        cmbCitizenship.Items.Add("All")
        ' Text is set right after "All" is added, so "All" is selected before any data rows are
        ' appended.
        cmbCitizenship.Text = "All"
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbCitizenship.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmd = New OleDbCommand("Select Distinct Religion From P_Student", mscn)
        dr = cmd.ExecuteReader
        cmbReligion.Items.Add("All")
        cmbReligion.Text = "All"
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbReligion.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        ' Unlike the Distinct lists, this query has no IsDBNull check, so every active
        ' CategoryName must hold a value for GetString to succeed.
        cmd = New OleDbCommand("Select Distinct CategoryName From P_Category Where Active='Y'", mscn)
        dr = cmd.ExecuteReader
        cmbCategory.Items.Add("All")
        cmbCategory.Text = "All"
        While dr.Read
            cmbCategory.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        ' cmbGender, cmbEnrollmentType and cmbStudentType get only a Text value here; this method
        ' adds no items to them.
        cmbGender.Text = "All"

        cmd = New OleDbCommand("Select Distinct P_Occupation From P_DSSInfoOfStudent", mscn)
        dr = cmd.ExecuteReader
        cmbP_Occupation.Items.Add("All")
        cmbP_Occupation.Text = "All"
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbP_Occupation.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmd = New OleDbCommand("Select Distinct P_Designation From P_DSSInfoOfStudent", mscn)
        dr = cmd.ExecuteReader
        cmbP_Designation.Items.Add("All")
        cmbP_Designation.Text = "All"
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbP_Designation.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmd = New OleDbCommand("Select Distinct P_Location From P_DSSInfoOfStudent", mscn)
        dr = cmd.ExecuteReader
        cmbP_Location.Items.Add("All")
        cmbP_Location.Text = "All"
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbP_Location.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmd = New OleDbCommand("Select Distinct P_City From P_DSSInfoOfStudent", mscn)
        dr = cmd.ExecuteReader
        cmbP_City.Items.Add("All")
        cmbP_City.Text = "All"
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbP_City.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmd = New OleDbCommand("Select Distinct P_State From P_DSSInfoOfStudent", mscn)
        dr = cmd.ExecuteReader
        cmbP_State.Items.Add("All")
        cmbP_State.Text = "All"
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbP_State.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        ' cmbMedia gets no "All" entry and no starting Text, unlike the parent-detail lists above
        ' it.
        cmd = New OleDbCommand("Select Distinct MediaToLearn From P_DSSInfoOfStudent", mscn)
        dr = cmd.ExecuteReader
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbMedia.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        ' This runs the same active-course query as cmbCourseCode. Choosing from this list drives
        ' the document list in cmbOfCourse_SelectedValueChanged.
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", mscn)
        dr = cmd.ExecuteReader
        cmbOfCourse.Items.Clear()
        While dr.Read
            cmbOfCourse.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing

        ' Each distinct Examination is added to three combos at once. There is no null check, so
        ' every row needs a value.
        cmd = New OleDbCommand("Select Distinct Examination From P_AcademicBackground", mscn)
        dr = cmd.ExecuteReader
        While dr.Read
            cmbExamination.Items.Add(Trim(dr.GetString(0)))
            cmbInExam.Items.Add(Trim(dr.GetString(0)))
            cmbInTheExam.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmd = New OleDbCommand("Select Distinct Board From P_AcademicBackground", mscn)
        dr = cmd.ExecuteReader
        While dr.Read
            cmbBoard.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmd = New OleDbCommand("Select Distinct PreviousSchool From P_DSSInfoOfStudent", mscn)
        dr = cmd.ExecuteReader
        While dr.Read
            If Not dr.IsDBNull(0) Then cmbPreSchool.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmd = New OleDbCommand("Select Distinct Subject From P_AcademicBackground", mscn)
        dr = cmd.ExecuteReader
        While dr.Read
            cmbSubject.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing

        cmbEnrollmentType.Text = "All"
        cmbStudentType.Text = "All"
        Finally
            ' Runs even when a query throws, so the connection is released. The exception still
            ' propagates out of Load.
            mscn.Close()
        End Try

    End Sub

    Private Sub frmStudentList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form and Enter is turned into Tab to move focus. The comparison works
        ' because Keys.Escape and Keys.Enter equal the character codes 27 and 13.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        ' CByte throws if the text is blank or outside 0 to 255, for example "300". Load reaches
        ' this handler when it sets the current session.
        lblSessionDesc.Text = GetSessionDesciption(CByte(cmbSessionCode.Text))
        SessionCode = CByte(cmbSessionCode.Text)
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub txtRegNoFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNoFrom.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' GetDigit gets the box's current text and the key code. If it leaves KeyAscii at 0, the
        ' key is marked handled and never reaches the box.
        Call GetDigit(txtRegNoFrom.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRegNoTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNoTo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtRegNoTo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub chkAll1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll1.CheckedChanged
        ' Checking "all" only disables the registration range boxes; any text already in them
        ' stays.
        If chkAll1.CheckState = CheckState.Checked Then
            txtRegNoFrom.Enabled = False
            txtRegNoTo.Enabled = False
        Else
            txtRegNoFrom.Enabled = True
            txtRegNoTo.Enabled = True
        End If
    End Sub

    Private Sub txtMarksFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarksFrom.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Marks use Mode.UnsignedFloat, while registration numbers and income use
        ' Mode.Unsignedint.
        Call GetDigit(txtMarksFrom.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtIncomeTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncomeTo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Income boxes use the same integer mode as the registration number boxes.
        Call GetDigit(txtIncomeTo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtIncomeFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncomeFrom.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtIncomeFrom.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMarksTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarksTo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtMarksTo.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim mscn As Object = New OleDb.OleDbConnection
        mscn.ConnectionString = DatabaseLibrary.ConString
        ' The connection opens before the blank test, so a blank selection still opens and closes
        ' one connection.
        mscn.Open()
        If Trim(cmbCourseCode.Text) <> "" Then 'for non-blank values
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", mscn)
            ' OleDb binds parameters by position to each "?", so the order of Add calls matters
            ' and the name "@CourseCode" is not used for matching.
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            dr = cmd.ExecuteReader
            cmbPart.Items.Clear()
            ' The parts list is rebuilt from scratch with "All" first. A course with no parts
            ' leaves only "All".
            cmbPart.Items.Add("All")
            While dr.Read
                cmbPart.Items.Add(Trim(dr.GetString(0)))
            End While
            cmbPart.Text = "All"
        End If
        mscn.Close()
    End Sub

    Private Sub cmbCourseCodeG_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCodeG.SelectedValueChanged
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim mscn As Object = New OleDb.OleDbConnection
        mscn.ConnectionString = DatabaseLibrary.ConString
        mscn.Open()
        If Trim(cmbCourseCodeG.Text) <> "" Then 'for non-blank values
            ' Same flow as cmbCourseCode_SelectedValueChanged, but it fills the G-suffixed
            ' description and part controls.
            txtCourseDescriptionG.Text = GetCourseDescToCourseCode(cmbCourseCodeG.Text)
            cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", mscn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCodeG.Text)))
            dr = cmd.ExecuteReader
            cmbPartG.Items.Clear()
            cmbPartG.Items.Add("All")
            While dr.Read
                cmbPartG.Items.Add(Trim(dr.GetString(0)))
            End While
            cmbPartG.Text = "All"
        End If
        mscn.Close()
    End Sub

    Private Sub cmbFHCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFHCode.TextChanged
        ' TextChanged fires on each typed character as well as on selection, so the description
        ' lookup runs for partial codes too.
        txtHeadDescription.Text = GetFH_DescToFH_Code(cmbFHCode.Text)
    End Sub

    Private Sub chkWithinSession_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWithinSession.CheckedChanged
        ' When limited to the session, the dtFrom and dtTo date pickers are disabled but keep
        ' their values.
        If chkWithinSession.CheckState = CheckState.Checked Then
            dtFrom.Enabled = False
            dtTo.Enabled = False
        Else
            dtFrom.Enabled = True
            dtTo.Enabled = True
        End If
    End Sub

    Private Sub cmbOfCourse_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOfCourse.SelectedValueChanged
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim mscn As Object = New OleDb.OleDbConnection
        mscn.ConnectionString = DatabaseLibrary.ConString
        mscn.Open()
        ' Only documents with ShowLock=1 for the chosen course are listed. There is no blank
        ' check, so an empty selection queries with an empty course code and clears the list.
        cmd = New OleDbCommand("Select DocDesc From P_RequiredDocument Where ShowLock=1 And CourseCode=?", mscn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbOfCourse.Text)))
        dr = cmd.ExecuteReader
        cmbDocument.Items.Clear()
        While dr.Read
            cmbDocument.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        mscn.Close()
    End Sub
End Class
