''' <summary>
''' Prints a fee-head-wise collection report for a date range and user, with one row per fee head
''' and voucher date, a subtotal per head and a grand total. The Load handler fills the fee-head
''' list and user combo, and cmdShow builds a quoted code list in strFH before PrintReport
''' configures the page and starts the print or preview. PD_PrintPage is raised once per page and
''' keeps its progress in form fields: the open connection and reader, the header flags, the running
''' totals, the current Y position and RepSection. Those fields must survive between pages, and they
''' are reset at the end so the document can be printed again.
''' </summary>
Public Class frmCollectionReport
    Dim Perm As New PermissionOnCCC(220)
    Dim Page As Long
    Dim MyFont As Font
    Dim MyTempFont As Font
    Dim IsReportHeader As Boolean
    Dim IsPageHeader As Boolean
    Dim IsReportFooter As Boolean
    Dim IsPageFooter As Boolean
    Dim LinePerPage As Single
    Dim YCo_ordinate As Single
    Dim LeftMarg As Single
    Dim RightMarg As Single
    Dim HeightOfNextLine As Single
    Dim RightAline As New StringFormat
    Dim CentreAline As New StringFormat
    ''' <summary>
    ''' Kept at form level because the reader dtRd1 stays open across several PrintPage calls; it is
    ''' opened with the report header and closed only after the grand total.
    ''' </summary>
    Dim MyConnG As Object = New OleDb.OleDbConnection
    Dim strFH As String
    ''' <summary>
    ''' Set to 1 when a print run starts and to 2 once the last head's subtotal is drawn, so a page
    ''' break before the grand total does not repeat that subtotal.
    ''' </summary>
    Dim RepSection As Byte
    ''' <summary>
    ''' STot is the current fee head's subtotal and is cleared at each head change; GTot adds up
    ''' every row of the run.
    ''' </summary>
    Dim STot As Double
    Dim GTot As Double
    Dim tmpAmt As Double
    ''' <summary>
    ''' Holds the fee head code of the previous row, so a change of head can be detected; an empty
    ''' value means no head has been printed yet.
    ''' </summary>
    Dim PreFHCode As String
    Dim FHType As String


    Dim cmd1 As OleDb.OleDbCommand
    Dim dtRd1 As OleDb.OleDbDataReader

    Dim cmd2 As OleDb.OleDbCommand
    Dim dtRd2 As OleDb.OleDbDataReader

    Private Sub frmCollectionReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyConnT As Object = New OleDb.OleDbConnection
        MyConnT.ConnectionString = ConString
        MyConnT.Open()
        Try

        ''For Fee Head''
        Dim cmd As New OleDb.OleDbCommand("Select FH_Desc From P_FeeHeads Where Active='" & "Y" & "' Order By FH_Desc", MyConnT)
        Dim dtRd As OleDb.OleDbDataReader
        dtRd = cmd.ExecuteReader

        While dtRd.Read = True
            lstFeeHeads.Items.Add(Trim(dtRd.GetString(0)))
        End While
        dtRd.Close()
        cmd = Nothing
        dtRd = Nothing

        ''For Users''
        cmd = New OleDb.OleDbCommand("Select U_ID From P_User Where Active='" & "Y" & "'", MyConnT)
        dtRd = cmd.ExecuteReader

        ' "All" goes first so it can be chosen; PD_PrintPage checks for this exact text to leave
        ' out the user filter.
        cmbUser.Items.Add("All")
        While dtRd.Read = True
            cmbUser.Items.Add(Trim(dtRd.GetString(0)))
        End While
        dtRd.Close()
        cmd = Nothing
        dtRd = Nothing
        ' Starts with the logged-in user selected and both dates set to the current date.
        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME

        dtFrom.Value = G__CUR_DATE
        dtTo.Value = G__CUR_DATE
        dtFrom.Focus()

        Finally
        ' The Finally block closes the temporary connection even if one of the queries fails.
        MyConnT.Close()
        End Try
    End Sub

    Private Sub frmCollectionReport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape closes the form and Enter is changed into a Tab key press, so Enter moves focus
        ' to the next control.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case Keys.Escape
                ExitPoint()
            Case Keys.Enter
                SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(KeyAscii)
        ' A key code of 0 marks the key as handled, which stops the character from being passed
        ' on.
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Looks up the name of the selected user ID through a parameterised query. For "All" no row
    ''' matches, ExecuteScalar returns Nothing, and Trim turns that into an empty label.
    ''' </summary>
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

    ''' <summary>
    ''' Builds the SQL IN list for the fee heads that are selected when Show is pressed.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Dim I As Integer
        Dim Cnt As Byte
        Cnt = Me.lstFeeHeads.SelectedItems.Count
        ' Starts with a fixed quoted value so the IN list is never empty. With no head selected
        ' the filter is ('a'); with two heads selected it becomes 'a','X','Y'.
        strFH = "'a'"
        For I = 0 To Cnt - 1
            ' Each selected list item holds a description. The value returned by
            ' GetFH_CodeToFH_Desc is quoted and appended, and the query compares it with FH_Code.
            strFH = Trim(strFH) & ",'" & Trim(GetFH_CodeToFH_Desc(lstFeeHeads.SelectedItems(I))) & "'"
        Next
        Call PrintReport()
    End Sub

    ''' <summary>
    ''' Runs once for each printed page. The first call draws the report header and opens the query,
    ''' later calls resume reading dtRd1 where the last page stopped, and the final call draws the
    ''' grand total and resets the state.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If IsReportHeader = True Then
            ' Both checks leave without setting HasMorePages, so the print job ends at this page
            ' and the query is never opened.
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Users whose type is not "A" cannot report on a From date on or before the admin lock
            ' date.
            If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtFrom.Focus()
                Exit Sub
            End If

            MyConnG.ConnectionString = ConString
            MyConnG.Open()
            If Trim(cmbUser.Text) = "All" Then
                ' Selects distinct fee head and date pairs from vouchers joined to their details
                ' on V_No and V_Type. Ordering by FH_Code and then V_Date keeps all of a head's
                ' dates together, which the group break below depends on.
                Me.cmd1 = New OleDb.OleDbCommand("Select Distinct FH_Code,V_Date From P_FeeVoucher,P_FeeVoucherDetails Where V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " And FH_Code In (" & Trim(strFH) & ") And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type Order By FH_Code,V_Date", MyConnG)
            Else
                ' Same query with an extra UserCode filter bound as a positional parameter.
                Me.cmd1 = New OleDb.OleDbCommand("Select Distinct FH_Code,V_Date From P_FeeVoucher,P_FeeVoucherDetails Where V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " And FH_Code In (" & Trim(strFH) & ") And UserCode=? And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type Order By FH_Code,V_Date", MyConnG)
                cmd1.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(cmbUser.Text)))
            End If
            Me.dtRd1 = cmd1.ExecuteReader
            ' The old font is disposed before a new one is made, so repeated print runs do not
            ' leak font handles.
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = Nothing
            MyFont = New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left
            ' Resets the page count, section and totals at the start of each print run, so earlier
            ' runs leave nothing behind.
            Page = 1
            RepSection = 1
            PreFHCode = ""
            GTot = 0
            STot = 0
            If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Title lines are centred in a 700-unit-wide box that starts at x = 100, which is
            ' independent of the left margin.
            e.Graphics.DrawString("Collection By Fee Receipt", MyTempFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("[Fee Head Wise]", MyTempFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("From Date : " & Format(dtFrom.Value, "dd-MMM-yyyy") & " To : " & Format(dtTo.Value, "dd-MMM-yyyy"), MyFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("By User : " & lblUserName.Text & " (" & Trim(cmbUser.Text) & ")", MyFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            IsReportHeader = False
        End If
        ' Column headings are drawn at the top of every page. The flag is set again each time a
        ' page break happens.
        If IsPageHeader = True Then
            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Fee Head                                                         Date                                                    Amount", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            IsPageHeader = False
        End If

        ' Each pass prints one fee head and date row. The loop can leave part way through when the
        ' page is full and carry on from the next row on the following PrintPage call.
        Do While dtRd1.Read = True
            ' When the head code changes, the previous head's subtotal is printed first, but only
            ' if an earlier head exists. Then the new head's name is drawn once, on the same line
            ' as its first date.
            If PreFHCode <> dtRd1.GetString(0) Then
                If Trim(PreFHCode) <> "" Then
                    e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    e.Graphics.DrawString("Total:-", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
                    e.Graphics.DrawString(IIf(STot = 0, "NIL", FormatNum(STot, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 500, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    STot = 0
                End If
                e.Graphics.DrawString(Trim(GetFH_DescToFH_Code(dtRd1.GetString(0))), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                PreFHCode = dtRd1.GetString(0)
            End If

            e.Graphics.DrawString(Format(dtRd1.GetDateTime(1), "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
            ' The amount comes from GetCollectionOfFH with the row's date as both start and end.
            ' It receives the combo text as it is, including "All".
            tmpAmt = GetCollectionOfFH(dtRd1.GetString(0), dtRd1.GetDateTime(1), dtRd1.GetDateTime(1), cmbUser.Text)
            FHType = GetFH_TypeToFH_Code(dtRd1.GetString(0))
            ' Amounts for heads of type "C" are counted as negative. A collection of 500 on such a
            ' head takes 500 off both the subtotal and the grand total.
            If Trim(FHType) = "C" Then
                tmpAmt = tmpAmt * -1
            End If
            STot = STot + tmpAmt
            GTot = GTot + tmpAmt
            e.Graphics.DrawString(IIf(tmpAmt = 0, "NIL", FormatNum(tmpAmt, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 500, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' Breaks the page when one more line would pass the bottom margin. With a bottom bound
            ' of 1000, a Y of 990 and a line height of 15, 1005 > 1000, so the next row starts a
            ' new page.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        Loop
        ' Prints the last head's subtotal after the reader runs out. RepSection = 1 makes sure
        ' this happens only once, even if a page break follows.
        If Trim(PreFHCode) <> "" And RepSection = 1 Then
            e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Total:-", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
            e.Graphics.DrawString(IIf(STot = 0, "NIL", FormatNum(STot, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 500, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            STot = 0
        End If
        ' Clearing PreFHCode and moving to section 2 means that on a later page the empty reader
        ' skips the loop and this subtotal block, and printing goes straight to the grand total.
        If RepSection = 1 Then
            RepSection = 2
            PreFHCode = ""
        End If

        ' The grand total needs room too. If it does not fit, a new page is started and the next
        ' call reaches this point again with nothing left to read.
        If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
            IsPageHeader = True
            e.HasMorePages = True
            YCo_ordinate = e.MarginBounds.Top
            Page = Page + 1
            Exit Sub
        End If

        e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("Grand Total :-", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
        e.Graphics.DrawString(IIf(GTot = 0, "NIL", FormatNum(GTot, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 500, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        ' Resets the header flags so the next print of this document, for example from the preview
        ' dialog, reruns the query and redraws the header.
        IsReportHeader = True
        IsPageHeader = True

        cmd1 = Nothing
        dtRd1 = Nothing

        ' Closes the shared connection that has stayed open since the report header was drawn.
        MyConnG.Close()
    End Sub

    ''' <summary>
    ''' Sets up the text alignments and page layout, then shows a preview or prints directly,
    ''' depending on G__SHOWPRINTPREVIEW.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        RightAline.Alignment = StringAlignment.Far
        CentreAline.Alignment = StringAlignment.Center

        ' The left and top margins and the page length come from the stored PR_FCR_* settings,
        ' which cmdSave writes. The bottom margin is fixed at 100.
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_FCR_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_FCR_TM", "**")
        PD.DefaultPageSettings.Margins.Bottom = 100
        ' The paper is 850 hundredths of an inch wide (8.5 inches), and its height is the saved
        ' page length.
        PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("FullPage", 850, GetEnvironment("PR_FCR_PL", "**"))
        PP.Document = PD
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    ''' <summary>
    ''' Makes the form taller so the margin fields show, and loads the current stored values into
    ''' them.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Me.Height = 621
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_FCR_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_FCR_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_FCR_PL", "**")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Before saving, limits the top margin to at most 150 and raises the page length to at
        ' least 550. A blank field is left out and its stored value does not change.
        If Trim(txtTopMargin.Text) <> "" AndAlso CDbl(txtTopMargin.Text) > 150 Then
            txtTopMargin.Text = 150
        End If
        If Trim(txtPageLength.Text) <> "" AndAlso CDbl(txtPageLength.Text) < 550 Then
            txtPageLength.Text = 550
        End If
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment("PR_FCR_TM", Trim(txtTopMargin.Text), "**", "")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment("PR_FCR_LM", Trim(txtLeftMargin.Text), "**", "")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment("PR_FCR_PL", Trim(txtPageLength.Text), "**", "")
        ' Shrinks the form back to its normal height and enables Setup again after saving.
        Me.Height = 428
        cmdSetup.Enabled = True
    End Sub

    ''' <summary>
    ''' GetDigit may change the key code. When it ends up as 0, the key is rejected, which limits
    ''' the margin and length fields to unsigned integer input.
    ''' </summary>
    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtLeftMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtPageLength.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtTopMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Selects every fee head in the list, so the next Show includes them all.
    ''' </summary>
    Private Sub cmdAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAll.Click
        Dim I, cnt As Byte
        cnt = lstFeeHeads.Items.Count
        For I = 0 To cnt - 1
            lstFeeHeads.SetSelected(I, True)
        Next
    End Sub
End Class
