' A settings form that fills its controls from the P_Session table, global variables, environment
' values and a stored cookie when it loads. Each button then saves one group of settings through
' its own routine. Every save routine checks the Modify flag of the permission object first and
' writes nothing unless it is "Y". Picking a session code looks up that session's description, and
' the general save can move the current working date and refresh the menu's date label.
Imports DatabaseLibrary
Imports CommonLibrary
Imports System.Data.OleDb
Public Class frmSetup
    ''' <summary>
    ''' Permission for the settings entry. Its Modify value gates every save routine below.
    ''' </summary>
    Dim Perm As New PermissionOnCCC((CCCID.__SETTING))
    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The connection is declared as Object, so the ConnectionString, open and Close calls are
        ' late-bound.
        Dim mCon As Object = New OleDbConnection
        mCon.ConnectionString = ConString
        mCon.open()
        Dim oCmd As OleDbCommand = New OleDbCommand("Select SessionCode From P_Session", mCon)
        Dim Rs As OleDbDataReader
        Rs = oCmd.ExecuteReader()
        cmbSessionCode.Items.Clear()
        Do While Rs.Read
            ' GetByte needs the SessionCode column to have a byte type, or the read fails.
            cmbSessionCode.Items.Add(Rs.GetByte(0))
        Loop
        oCmd = Nothing
        ' Setting Text after the list is filled may select the matching item and raise
        ' SelectedValueChanged, which queries the description. The next line then sets the
        ' description from the global value.
        cmbSessionCode.Text = G__CUR_SESSIONCODE
        txtSessionDescription.Text = G__CUR_SESSIONDESC
        dtAdminLockDate.Text = G__ADMIN_LOCK_DATE
        ' Only "Y" checks the box; any other stored value, including blank, leaves it unchecked.
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            chkShowPrintPreview.Checked = True
        Else
            chkShowPrintPreview.Checked = False
        End If
        ' These keys are read with "**" and saved with "**" as the third SetEnvironment argument.
        ' ShowPrintPrev is instead saved under G__CURRENT_UID.
        If Trim(GetEnvironment("AdmissionRest", "**")) = "Y" Then
            chkAdmissionRestrict.Checked = True
        Else
            chkAdmissionRestrict.Checked = False
        End If
        If Trim(GetEnvironment("ListHintRefresh", "**")) = "Y" Then
            lstHintRefresh.Checked = True
        Else
            lstHintRefresh.Checked = False
        End If

        If Trim(G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
            chkVoucherDate.Checked = True
        Else
            chkVoucherDate.Checked = False
        End If
        If Trim(G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
            chkVoucherDate.Checked = True
        Else
            chkVoucherDate.Checked = False
        End If

        ' Any value other than "Automatic" selects Manual, so a missing setting shows as Manual.
        If Trim(GetEnvironment("Cur_Date_Policy", "**")) = "Automatic" Then
            rdbCurDateAutomatic.Checked = True
        Else
            rdbCurDateManual.Checked = True
        End If

        If (Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes") Then
            chkDublicateVchrPrn.Checked = True
        Else
            chkDublicateVchrPrn.Checked = False
        End If

        If Trim(G__VOUCHER_NUMBER_POLICY) = "Automatic" Then
            rdbVoucherNoAutomatic.Checked = True
        Else
            rdbVoucherNoManual.Checked = True
        End If

        ' This choice is read with GetCoockie, matching the AddCoockie calls in
        ' SaveVoucherPrintingOn. Any value other than "Ledger" selects DotMetrics.
        If Trim(GetCoockie("VoucherPrintOn")) = "Ledger" Then
            rdbLedger.Checked = True
        Else
            rdbDotMetrics.Checked = True
        End If

        cmbDuplicateCopyPrinting.Text = GetEnvironment("FeeRecDupType", "**")
        mCon.Close()
    End Sub

    Private Sub frmSetup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The character code is compared with the Keys values: Escape is 27 and Enter is 13.
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        If keyascii = Keys.Escape Then
            ExitPoint()
        ElseIf keyascii = Keys.Enter Then
            ' Enter moves focus to the next control as Tab does.
            SendKeys.Send("{TAB}")
        End If
        ' keyascii is never changed above, so KeyChar keeps its value, and Handled is set only for
        ' code 0.
        e.KeyChar = Chr(keyascii)
        If (keyascii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        Dim mCon As Object = New OleDbConnection
        mCon.ConnectionString = ConString
        mCon.open()
        Dim mcmd As OleDbCommand = New OleDbCommand("Select SessionDesc From P_Session Where SessionCode=? ", mCon)
        ' OleDb binds "?" by position. Val turns the trimmed text into a number, so "3" gives 3
        ' and non-numeric text gives 0.
        mcmd.Parameters.AddWithValue("?", Val(Trim(cmbSessionCode.Text)))
        ' When no row matches, ExecuteScalar returns Nothing and Trim gives "", which clears the
        ' description.
        If Trim(cmbSessionCode.Text) <> "" Then txtSessionDescription.Text = Trim(mcmd.ExecuteScalar())
        mcmd = Nothing
        mCon.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub SaveDataGeneral()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The session description is saved with the code as the fourth argument.
        SetEnvironment("Cur_Session", Trim(cmbSessionCode.Text), "**", Trim(txtSessionDescription.Text))
        ' The lock date is stored as text in dd-MMM-yyyy form.
        SetEnvironment("Admin_Lock_Date", Format(dtAdminLockDate.Value, "dd-MMM-yyyy"), "**", "")
        ' A working date earlier than the lock date is raised to it before the financial year is
        ' derived from that date.
        If G__CUR_DATE < G__ADMIN_LOCK_DATE Then G__CUR_DATE = G__ADMIN_LOCK_DATE
        SetCurFinYear(G__CUR_DATE)
        ' The menu label is refreshed at once, so the new date shows without reopening the menu.
        frmMenu.lblDate.Text = "Today is:" & "[" & Format(G__CUR_DATE, "dd-MMM-yyyy") & "]"
        ' Print preview is stored per user, while the other general settings use "**".
        SetEnvironment("ShowPrintPrev", IIf(chkShowPrintPreview.Checked = True, "Y", "N"), G__CURRENT_UID, "")
        SetEnvironment("AdmissionRest", IIf(chkAdmissionRestrict.Checked = True, "Y", "N"), "**", "")
        SetEnvironment("ListHintRefresh", IIf(lstHintRefresh.Checked = True, "Y", "N"), "**", "")

    End Sub
    Private Sub SaveDataCurDate()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If rdbCurDateAutomatic.Checked Then
            SetEnvironment("Cur_Date_Policy", "Automatic", "**", "")
        Else
            SetEnvironment("Cur_Date_Policy", "Manual", "**", "")
        End If
    End Sub
    Private Sub SaveDataVoucherDate()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Voucher date policy and duplicate voucher printing are saved together by one button.
        If chkVoucherDate.Checked Then
            SetEnvironment("VoucherDtPolicy", "SameAsCurDate", "**", "")
        Else
            SetEnvironment("VoucherDtPolicy", "NotSameAsCurDate", "**", "")
        End If
        If chkDublicateVchrPrn.Checked Then
            SetEnvironment("PRNDuplVchr", "Yes", "**", "")
        Else
            SetEnvironment("PRNDuplVchr", "No", "**", "")
        End If
    End Sub

    Private Sub SaveDataVoucherNumber()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If rdbVoucherNoAutomatic.Checked Then
            SetEnvironment("VoucherNoPolicy", "Automatic", "**", "")
        Else
            SetEnvironment("VoucherNoPolicy", "Manual", "**", "")
        End If
    End Sub
    Private Sub SaveVoucherPrintingOn()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The duplicate copy type is saved only for Ledger. With DotMetrics the stored value is
        ' left unchanged.
        If rdbLedger.Checked Then
            AddCoockie("VoucherPrintOn", "Ledger")
            SetEnvironment("FeeRecDupType", Trim(cmbDuplicateCopyPrinting.Text), "**", "")

        Else
            AddCoockie("VoucherPrintOn", "DotMetrics")
        End If
    End Sub


    Private Sub rdbDotMetrics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDotMetrics.CheckedChanged
        ' The combo can be changed only when Ledger is chosen, matching the save rule in
        ' SaveVoucherPrintingOn.
        If rdbDotMetrics.Checked Then
            cmbDuplicateCopyPrinting.Enabled = False
        Else
            cmbDuplicateCopyPrinting.Enabled = True
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Each button saves only its own group, so settings on other parts of the form are not
    ''' written.
    ''' </summary>
    Private Sub cmdGeneralSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGeneralSetup.Click
        SaveDataGeneral()
    End Sub

    Private Sub cmdCurDateSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCurDateSetup.Click
        SaveDataCurDate()
    End Sub

    Private Sub cmdVoucherSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoucherSetup.Click
        SaveDataVoucherDate()
    End Sub

    Private Sub cmdVoucherNoSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoucherNoSetup.Click
        SaveDataVoucherNumber()
    End Sub


    Private Sub cmdVoucherPrintingOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoucherPrintingOn.Click
        SaveVoucherPrintingOn()
    End Sub
End Class
