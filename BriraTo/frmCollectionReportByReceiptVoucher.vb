''' <summary>
''' The receipt-voucher counterpart of frmCollectionReport: each selected receipt head's collection
''' day by day between two dates, with the head's total and the grand total. It shares the
''' collection report's page setting (PR_FCR_*).
''' </summary>
Public Class frmCollectionReportByReceiptVoucher
    Dim Perm As New PermissionOnCCC(220)
    Dim Page As Long
    Dim MyFont As Font
    Dim MyTempFont As Font
    Dim IsReportHeader As Boolean
    Dim IsPageHeader As Boolean
    Dim YCo_ordinate As Single
    Dim LeftMarg As Single
    Dim HeightOfNextLine As Single
    Dim RightAline As New StringFormat
    Dim CentreAline As New StringFormat
    Dim MyConnG As Object = New OleDb.OleDbConnection
    Dim RCCodes As New List(Of String)
    Dim RepSection As Byte
    Dim STot As Double
    Dim GTot As Double
    Dim tmpAmt As Double
    Dim PreRCCode As String

    Dim cmd1 As OleDb.OleDbCommand
    Dim dtRd1 As OleDb.OleDbDataReader

    Private Sub frmCollectionReportByReceiptVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyConnT As Object = New OleDb.OleDbConnection
        MyConnT.ConnectionString = ConString
        MyConnT.Open()

        ''For Receipt Head''
        Dim cmd As New OleDb.OleDbCommand("Select RC_Desc From P_ReceiptHead Where Active='Y' Order By RC_Desc", MyConnT)
        Dim dtRd As OleDb.OleDbDataReader
        dtRd = cmd.ExecuteReader
        While dtRd.Read = True
            lstReceiptHeads.Items.Add(Trim(dtRd.GetString(0)))
        End While
        cmd = Nothing
        dtRd = Nothing

        ''For Users''
        cmd = New OleDb.OleDbCommand("Select U_ID From P_User Where Active='Y'", MyConnT)
        dtRd = cmd.ExecuteReader
        ' "All" drops the user filter from the report.
        cmbUser.Items.Add("All")
        While dtRd.Read = True
            cmbUser.Items.Add(Trim(dtRd.GetString(0)))
        End While
        cmd = Nothing
        dtRd = Nothing
        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME

        dtFrom.Value = G__CUR_DATE
        dtTo.Value = G__CUR_DATE
        dtFrom.Focus()

        MyConnT.Close()
    End Sub

    Private Sub frmCollectionReportByReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case Keys.Escape
                ExitPoint()
            Case Keys.Enter
                SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim MyConnT As Object = New OleDb.OleDbConnection
        MyConnT.ConnectionString = ConString
        MyConnT.Open()
        Dim cmd As New OleDb.OleDbCommand("Select U_Name From P_User Where U_ID=?", MyConnT)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@U_ID", Trim(cmbUser.Text)))
        lblUserName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing
        MyConnT.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        RCCodes.Clear()
        For Each strDesc As String In lstReceiptHeads.SelectedItems
            RCCodes.Add(Trim(GetRC_CodeToRC_Desc(strDesc)))
        Next
        Call PrintReport()
    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' The first page checks the rights, opens the reader over the heads and days, and resets
        ' the totals. The reader stays open from one page to the next.
        If IsReportHeader = True Then
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtFrom.Focus()
                Exit Sub
            End If

            MyConnG.ConnectionString = ConString
            MyConnG.Open()
            ' One marker per selected head; with none selected the list holds only an empty code.
            Dim strMarks As String = "?"
            For I As Integer = 1 To RCCodes.Count - 1
                strMarks = strMarks & ",?"
            Next
            Dim strSql As String = "Select Distinct RC_Code,V_Date From P_ReceiptVoucher,P_ReceiptVoucherDetails Where V_Date >=? And V_Date <=? And RC_Code In (" & strMarks & ")"
            If Trim(cmbUser.Text) <> "All" Then
                strSql = strSql & " And UserCode=?"
            End If
            cmd1 = New OleDb.OleDbCommand(strSql & " And P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type Order By RC_Code,V_Date", MyConnG)
            cmd1.Parameters.Add(New OleDb.OleDbParameter("@DateFrom", Format(dtFrom.Value, "dd-MMM-yyyy")))
            cmd1.Parameters.Add(New OleDb.OleDbParameter("@DateTo", Format(dtTo.Value, "dd-MMM-yyyy")))
            If RCCodes.Count = 0 Then
                cmd1.Parameters.Add(New OleDb.OleDbParameter("@RC_Code", ""))
            End If
            For Each strCode As String In RCCodes
                cmd1.Parameters.Add(New OleDb.OleDbParameter("@RC_Code", strCode))
            Next
            If Trim(cmbUser.Text) <> "All" Then
                cmd1.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(cmbUser.Text)))
            End If
            dtRd1 = cmd1.ExecuteReader
            MyFont = New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left
            Page = 1
            RepSection = 1
            PreRCCode = ""
            GTot = 0
            STot = 0
            MyTempFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Collection By Receipt Voucher", MyTempFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            MyTempFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("[Receipt Head Wise]", MyTempFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("From Date : " & Format(dtFrom.Value, "dd-MMM-yyyy") & " To : " & Format(dtTo.Value, "dd-MMM-yyyy"), MyFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("By User : " & lblUserName.Text & " (" & Trim(cmbUser.Text) & ")", MyFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            IsReportHeader = False
        End If
        If IsPageHeader = True Then
            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Receipt Head                                                     Date                                                    Amount", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            IsPageHeader = False
        End If

        Do While dtRd1.Read = True
            ' Rows come ordered by head, then date: a new code closes the previous head's total.
            If PreRCCode <> dtRd1.GetString(0) Then
                If Trim(PreRCCode) <> "" Then
                    DrawTotal(e, "Total:-", STot)
                    STot = 0
                End If
                e.Graphics.DrawString(Trim(GetRC_DescToRC_Code(dtRd1.GetString(0))), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                PreRCCode = dtRd1.GetString(0)
            End If

            e.Graphics.DrawString(Format(dtRd1.GetDateTime(1), "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
            tmpAmt = GetCollectionOfRC(dtRd1.GetString(0), dtRd1.GetDateTime(1), dtRd1.GetDateTime(1), cmbUser.Text)
            STot = STot + tmpAmt
            GTot = GTot + tmpAmt
            e.Graphics.DrawString(IIf(tmpAmt = 0, "NIL", FormatNum(tmpAmt, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 500, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        Loop
        ' The last head's total is drawn once, even when the grand total goes to a new page.
        If Trim(PreRCCode) <> "" And RepSection = 1 Then
            DrawTotal(e, "Total:-", STot)
            STot = 0
        End If
        If RepSection = 1 Then
            RepSection = 2
            PreRCCode = ""
        End If

        If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
            IsPageHeader = True
            e.HasMorePages = True
            YCo_ordinate = e.MarginBounds.Top
            Page = Page + 1
            Exit Sub
        End If

        DrawTotal(e, "Grand Total :-", GTot)

        IsReportHeader = True
        IsPageHeader = True
        cmd1 = Nothing
        dtRd1 = Nothing
        MyConnG.Close()
    End Sub

    Private Sub DrawTotal(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal strCaption As String, ByVal dblAmount As Double)
        e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(strCaption, MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
        e.Graphics.DrawString(IIf(dblAmount = 0, "NIL", FormatNum(dblAmount, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 500, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
    End Sub

    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        RightAline.Alignment = StringAlignment.Far
        CentreAline.Alignment = StringAlignment.Center

        ' Hundredths of an inch, as the page setting's "100 Points=1 Inch" says.
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_FCR_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_FCR_TM", "**")
        PD.DefaultPageSettings.Margins.Bottom = 100
        PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("FullPage", 850, GetEnvironment("PR_FCR_PL", "**"))
        PP.Document = PD
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Me.Height = 621
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_FCR_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_FCR_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_FCR_PL", "**")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The same limits as the fee receipt collection report: top margin at most 150, page
        ' length at least 550. A blank box keeps the stored value.
        If Trim(txtTopMargin.Text) <> "" AndAlso CDbl(txtTopMargin.Text) > 150 Then
            txtTopMargin.Text = 150
        End If
        If Trim(txtPageLength.Text) <> "" AndAlso CDbl(txtPageLength.Text) < 550 Then
            txtPageLength.Text = 550
        End If
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment("PR_FCR_TM", Trim(txtTopMargin.Text), "**", "")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment("PR_FCR_LM", Trim(txtLeftMargin.Text), "**", "")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment("PR_FCR_PL", Trim(txtPageLength.Text), "**", "")
        Me.Height = 428
        cmdSetup.Enabled = True
    End Sub

    Private Sub txtPageSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress, txtPageLength.KeyPress, txtTopMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(DirectCast(sender, TextBox).Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub cmdAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAll.Click
        For I As Integer = 0 To lstReceiptHeads.Items.Count - 1
            lstReceiptHeads.SetSelected(I, True)
        Next
    End Sub
End Class
