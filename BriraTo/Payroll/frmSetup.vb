' Payroll setup form that shows and saves three environment settings: the admin lock date, the
' D.A. percentage and whether the current date policy is Automatic or Manual. On load it fills the
' controls from globals and GetEnvironment. Each save button writes one setting through
' SetEnvironment with the "**" argument, and only when the permission object's Modify flag is "Y".
' Escape closes the form and Enter moves to the next control.
Imports DatabaseLibrary

Public Class frmSetup
    ''' <summary>
    ''' Built once with the form, so every save checks the same permission object; any Modify value
    ''' other than exactly "Y" blocks all three saves.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(460)

    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtAdminLockDate.Text = G__ADMIN_LOCK_DATE
        txtDAper.Text = GetEnvironment("DA_Percentage", "**")
        ' Any stored value other than "Automatic" after trimming, blank included, selects Manual.
        If Trim(G__CUR_DATE_POLICY) = "Automatic" Then
            rdbCurDateAutomatic.Checked = True
        Else
            rdbCurDateManual.Checked = True
        End If

    End Sub

    Private Sub frmSetup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        ' 27 is Escape and 13 is Enter, so Enter acts like Tab between fields.
        If keyascii = 27 Then
            ExitPoint()
        ElseIf keyascii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(keyascii)
        If (keyascii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub txtDAper_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDAper.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        ' GetDigit receives keyascii and may change it; a result of 0 means the keystroke is
        ' swallowed below.
        GetDigit(txtDAper.Text, keyascii, Mode.UnsignedFloat)
        e.KeyChar = Chr(keyascii)
        If (keyascii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub SaveDataAllowance()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Whitespace-only input counts as blank, but non-blank text is saved untrimmed.
        If Trim(txtDAper.Text) <> "" Then
            SetEnvironment("DA_Percentage", txtDAper.Text, "**", "")
        Else
            MsgBox("D.A. Should Not Be Blank.", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub SaveDataCurDate()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If rdbCurDateAutomatic.Checked = True Then
            SetEnvironment("Cur_Date_Policy", "Automatic", "**", "")
        Else
            SetEnvironment("Cur_Date_Policy", "Manual", "**", "")
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
    Private Sub cmdAllowanceSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllowanceSetup.Click
        SaveDataAllowance()
    End Sub

    Private Sub cmdCurDateSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCurDateSetup.Click
        SaveDataCurDate()
    End Sub

    Private Sub cmdAdminLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdminLock.Click
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Stored as two-digit day, abbreviated month and four-digit year; the month abbreviation
        ' follows the current culture.
        SetEnvironment("Admin_Lock_Date", Format(dtAdminLockDate.Value(), "dd-MMM-yyyy"), "**", "")
    End Sub
End Class
