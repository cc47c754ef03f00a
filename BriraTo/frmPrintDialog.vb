''' <summary>
''' Asked before a voucher, receipt or challan is printed. It shows the page setting of strSource
''' (the PR_* environment values the caller reads after it closes) and returns the button pressed
''' in strButtonPressed: 3 preview, 4 print, 0 cancel.
''' </summary>
Public Class frmPrintDialog
    Public strSource As String
    Public strButtonPressed As String = "0"
    Dim strKeyLM As String
    Dim strKeyTM As String
    Dim strKeyPL As String

    Private Sub frmPrintDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strPrefix As String = ""
        Dim strLayout As String = ""
        ' The "2" sources are the two-copy layouts, whose keys end in 2.
        Select Case Trim(strSource)
            Case "TutionVoucher", "TutionVoucher2"
                strPrefix = "PR_TV_PG_"
            Case "FormSaleReceipt", "FormSaleReceipt2"
                strPrefix = "PR_SV_PG_"
            Case "FormSubmission", "FormSubmission2"
                strPrefix = "PR_FS_PG_"
            Case "ReceiptVoucherJournal", "ReceiptVoucherJournal2"
                strPrefix = "PR_RVJ_PG_"
            Case "RefundVoucher", "RefundVoucher2"
                strPrefix = "PR_RV_PG_"
        End Select
        If Trim(strSource).EndsWith("2") Then strLayout = "2"
        If Trim(strSource) = "Challan" Then
            strKeyLM = "PR_CHALN_LM"
            strKeyTM = "PR_CHALN_TM"
            strKeyPL = "PR_PR_CHALN_PL"
        Else
            strKeyLM = strPrefix & "LM" & strLayout
            strKeyTM = strPrefix & "TM" & strLayout
            strKeyPL = strPrefix & "PL" & strLayout
        End If
        lblSetupFor.Text = "Print " & Trim(strSource)
        txtTopMargin.Text = GetEnvironment(strKeyTM, "**")
        txtLeftMargin.Text = GetEnvironment(strKeyLM, "**")
        txtPageLength.Text = GetEnvironment(strKeyPL, "**")
    End Sub

    Private Sub frmPrintDialog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            ExitPoint("0")
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' A blank box keeps the stored value, so the caller never reads an empty margin or length.
    ''' </summary>
    Private Sub SaveSetting()
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment(strKeyTM, Trim(txtTopMargin.Text), "**", "")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment(strKeyLM, Trim(txtLeftMargin.Text), "**", "")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment(strKeyPL, Trim(txtPageLength.Text), "**", "")
    End Sub

    Private Sub ExitPoint(ByVal strButton As String)
        strButtonPressed = strButton
        Me.Close()
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        SaveSetting()
        ExitPoint("3")
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        SaveSetting()
        ExitPoint("4")
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint("0")
    End Sub

    Private Sub txtMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress, txtLeftMargin.KeyPress, txtPageLength.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Whole numbers only: the callers convert these values with CInt.
        GetDigit(DirectCast(sender, TextBox).Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub
End Class
