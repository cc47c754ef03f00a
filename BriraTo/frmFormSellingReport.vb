' Prints a collection report of form sales from P_FormSale in one of three layouts: course-wise
' details, course-wise summary or receipt-number order. The Show button checks the date range and
' builds a fixed condition (session, plus a user unless "All" is chosen) and a filter condition
' (date range or receipt range). It then queries the lowest and highest receipt numbers, appends
' the sort order and calls PrintReport. PrintReport sets the margins and paper size from stored
' environment values and then prints or previews. The page handler opens a reader on its first
' call and keeps the reader, the drawing position and all running totals in form fields, so each
' later page carries on from the row where the last page stopped.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class frmFormSellingReport
    ''' <summary>
    ''' The Print flag of this object is checked when the report header is drawn; any value other
    ''' than "Y" ends the print with a message and draws nothing.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(640)
    ''' <summary>
    ''' Both dates are seeded from the current global date on load, and the session code is part of
    ''' every query condition built in cmdShow_Click.
    ''' </summary>
    Dim dtFromDate, dtToDate As Date
    Dim byteSessionCode As Byte
    Dim strSessionDesc As String
    Dim Page As Long
    Dim MyFont As Font, MyTempFont As Font
    Dim IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    ''' <summary>
    ''' YCo_ordinate is the vertical position of the next line and goes back to the top margin on
    ''' each new page; HeightOfNextLine is the height of the body font, used in every page-break
    ''' test.
    ''' </summary>
    Dim LinePerPage, YCo_ordinate, LeftMarg, RightMarg, HeightOfNextLine As Single
    Dim RightAline As New StringFormat, CenterAline As New StringFormat
    ''' <summary>
    ''' TotReceived sums the amounts of rows not flagged "C" over the whole report; STot sums
    ''' amounts within the current course/part (or course/part/form type) group.
    ''' </summary>
    Dim RepSection As Byte, TotReceived, STot, tmpAmt As Double
    ''' <summary>
    ''' PreData1, PreData2 and PreData3 hold the course code, part number and form type of the group
    ''' being built, so a change in any of them marks a group break; STot1 counts rows in the group
    ''' and STot2 counts them over the whole report.
    ''' </summary>
    Dim PreData1 As String, PreData2 As Byte, PreData3 As String, STot1, STot2 As Long
    ''' <summary>
    ''' This connection stays open across PrintPage calls while dtRd1 is read, and is closed only
    ''' after the footer is drawn.
    ''' </summary>
    Dim MyConnG As Object = New OleDbConnection, strCond, strFixCond As String
    ''' <summary>
    ''' Set in cmdShow_Click from a Min/Max query and printed in the report header; both are 0 when
    ''' that query fails.
    ''' </summary>
    Dim MinVno, MaxVno As Long
    ''' <summary>
    ''' Kept as fields, not locals, so the same reader survives between the separate PrintPage calls
    ''' for each page.
    ''' </summary>
    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader
    ''' <summary>
    ''' TotCVchr counts rows whose Flag is "C" and TotCVchrAmt sums their amounts; TotFVchr counts
    ''' every other row in the detail and receipt-wise layouts.
    ''' </summary>
    Dim TotCVchr As Integer, TotCVchrAmt As Double, TotFVchr As Integer

    ''' <summary>
    ''' Defaults both dates, the session and the user to the current global values, and fills the
    ''' user list with "All" followed by the IDs of active users.
    ''' </summary>
    Private Sub frmFormSellingReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myConn As Object = New OleDbConnection
        myConn.ConnectionString = ConString
        myConn.Open()
        Me.MdiParent = MDIParent1
        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE
        strSessionDesc = G__CUR_SESSIONDESC
        byteSessionCode = G__CUR_SESSIONCODE
        Dim myCmd As New OleDbCommand("Select U_ID From P_User Where Active='Y'", myConn)
        Dim myDtR As OleDbDataReader
        myDtR = myCmd.ExecuteReader
        cmbUser.Items.Add("All")
        While myDtR.Read
            cmbUser.Items.Add(Trim(myDtR.GetString(0)))
        End While
        myCmd = Nothing
        myDtR = Nothing
        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME
        dtFrom.Value = dtFromDate
        dtTo.Value = dtToDate
        dtFrom.Focus()
        myConn.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form and Enter is turned into a Tab, so Enter moves focus to the next
    ''' control.
    ''' </summary>
    Private Sub frmFormSellingReport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim iKey As Short = Asc(e.KeyChar)
        If Asc(e.KeyChar) = Keys.Escape Then            'Esc Key
            ExitPoint()
        ElseIf iKey = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' The key code is written back; a key code of zero marks the keystroke as handled, so it
        ' is dropped.
        e.KeyChar = Chr(iKey)
        If (iKey = 0) Then e.Handled = True
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Focusing a receipt number box selects receipt filtering, so the filter in use follows the
    ''' fields the user last moved into.
    ''' </summary>
    Private Sub txtReceiptNoFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptNoFrom.GotFocus
        rdbReceipt.Checked = True
    End Sub

    Private Sub txtReceiptNoTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptNoTo.GotFocus
        rdbReceipt.Checked = True
    End Sub

    ''' <summary>
    ''' Focusing a date picker selects date filtering.
    ''' </summary>
    Private Sub dtFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFrom.GotFocus
        rdbDate.Checked = True
    End Sub

    Private Sub dtTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTo.GotFocus
        rdbDate.Checked = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Looks up the display name for the chosen user ID with a parameterised query; when no row
    ''' matches, ExecuteScalar returns Nothing and Trim turns it into an empty label.
    ''' </summary>
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim conMain As Object = New OleDbConnection
        conMain.ConnectionString = ConString
        conMain.Open()
        Dim Cmd As New OleDbCommand("Select U_Name From P_User Where U_ID=?", conMain)
        Cmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(cmbUser.Text)))
        lblUserName.Text = Trim(Cmd.ExecuteScalar)
        Cmd = Nothing
        conMain.Close()
    End Sub

    ''' <summary>
    ''' Builds the shared query conditions in strFixCond and strCond, works out the receipt range
    ''' shown in the header, adds the sort order and starts printing.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Dim conMain As Object = New OleDbConnection
        Dim Cmd As OleDbCommand
        Dim Dtr As OleDbDataReader
        conMain.ConnectionString = ConString
        conMain.Open()
        ' The range is checked before any condition is built, so an invalid range never reaches
        ' the printer.
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            conMain.Close()
            Exit Sub
        End If
        ' "All" restricts by session only; any other choice also restricts by the user code.
        If Trim(cmbUser.Text) = "All" Then
            strFixCond = " SessionCode=" & byteSessionCode & " "
        Else
            ' Single quotes in the user code are doubled so they stay inside the SQL string
            ' literal.
            strFixCond = " SessionCode=" & byteSessionCode & " And UserCode='" & Replace(Trim(cmbUser.Text), "'", "''") & "' "
        End If
        strCond = ""
        If rdbDate.Checked = True Then
            ' Both ends are inclusive, and the date constants are formatted for the database
            ' environment held in G__DATABASE_ENV.
            strCond = " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " "
        ElseIf rdbReceipt.Checked = True Then
            ' Val reads leading digits, so "12a" gives 12 and a blank box gives 0, which makes the
            ' range 0 to 0.
            strCond = " And VSrNo >=" & Val(txtReceiptNoFrom.Text) & " And VSrNo <=" & Val(txtReceiptNoTo.Text)
        End If
        ' The Min/Max query runs before any Order By is appended, because the aggregate query
        ' returns a single row and takes no sort.
        Try
            Cmd = New OleDbCommand("Select Min(VSrNo),Max(VSrNo) From P_FormSale Where " & strFixCond & strCond, conMain)
            Dtr = Cmd.ExecuteReader
            If Dtr.Read = True Then
                MinVno = Dtr.GetInt64(0)
                MaxVno = Dtr.GetInt64(1)
            End If
        Catch ex As Exception
            MinVno = 0
            MaxVno = 0
        End Try
        Cmd = Nothing
        Dtr = Nothing
        ' The group-break logic in PD_PrintPage depends on this ordering: rows of one course and
        ' part, or one course, part and form type, must arrive together.
        If rdbCourseWiseDetails.Checked = True Then
            strCond = strCond & " Order By CourseCode,Part_Seq_No,V_Date,VSrNo "
        ElseIf rdbCourseWiseSummary.Checked = True Then
            strCond = strCond & " Order By CourseCode,Part_Seq_No,FormTypeCode "
        ElseIf rdbReceiptNumberWise.Checked = True Then
            strCond = strCond & " Order By VSrNo "
        End If
        PrintReport()
        cmd1 = Nothing
        dtRd1 = Nothing
        conMain.Close()
    End Sub

    ''' <summary>
    ''' Called once per printed page; everything that must carry over between pages (reader, totals,
    ''' group keys, header flags) lives in form fields.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' Runs only on the first page of each print run: it checks permission, opens the reader
        ' and resets all totals.
        If IsReportHeader = True Then
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If
            MyConnG.ConnectionString = ConString
            MyConnG.Open()
            ' Uses the same conditions and ordering as the Min/Max query, so the header range and
            ' the rows printed agree.
            cmd1 = New OleDbCommand("Select V_No,V_Type,V_Date,SessionCode,FormTypeCode,FormNoPrefix,Form_No,CourseCode,Part_Seq_No,Amount,CandidateName,FatherName,UserCode,Flag,VSrNo From P_FormSale Where " & strFixCond & strCond, MyConnG)
            dtRd1 = cmd1.ExecuteReader
            MyFont = Nothing
            MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left
            ' Totals are reset here, not in cmdShow_Click, so a second run from the same settings
            ' (such as printing from the preview) starts from zero.
            Page = 1
            TotReceived = 0
            PreData1 = ""
            PreData2 = 0
            PreData3 = ""
            STot = 0
            STot1 = 0
            STot2 = 0
            TotCVchr = 0
            TotCVchrAmt = 0
            TotFVchr = 0
            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Title lines are centred in a 700-unit-wide box that starts at the left margin.
            e.Graphics.DrawString("COLLECTION BY FORM SALE", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            If rdbCourseWiseDetails.Checked = True Then
                e.Graphics.DrawString("[Course Wise Details]", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            ElseIf rdbCourseWiseSummary.Checked = True Then
                e.Graphics.DrawString("[Course Wise Summary]", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            ElseIf rdbReceiptNumberWise.Checked = True Then
                e.Graphics.DrawString("[Receipt Number Wise]", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            End If
            ' The header describes whichever filter is active; session filtering adds no condition
            ' in cmdShow_Click, so it prints only the session name and receipt range.
            If rdbDate.Checked = True Then
                e.Graphics.DrawString("From Date : " & Format(dtFrom.Value, "dd-MMM-yyyy") & " To : " & Format(dtTo.Value, "dd-MMM-yyyy"), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("From Receipt No.  " & MinVno & "  To  " & MaxVno, MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
            ElseIf rdbReceipt.Checked = True Then
                e.Graphics.DrawString("From Receipt No.  " & MinVno & "  To  " & MaxVno, MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
            ElseIf rdbSession.Checked = True Then
                e.Graphics.DrawString("In Session " & Trim(G__CUR_SESSIONDESC), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("From Receipt No.  " & MinVno & "  To  " & MaxVno, MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
            End If
            e.Graphics.DrawString("By User : " & lblUserName.Text & " (" & Trim(cmbUser.Text) & ")", MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            IsReportHeader = False
        End If
        ' Column titles and rule lines are repeated at the top of every page, because a page break
        ' sets IsPageHeader back to True.
        If IsPageHeader = True Then
            e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            If rdbCourseWiseDetails.Checked = True Then
                e.Graphics.DrawString("Course       Part        Receipt No.  Date              Form Type              Form Number    Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
            ElseIf rdbCourseWiseSummary.Checked = True Then
                e.Graphics.DrawString("Course              Part                   Form Type                  Total Number of Forms       Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
            ElseIf rdbReceiptNumberWise.Checked = True Then
                e.Graphics.DrawString("Receipt No.   Receipt Date  Course        Part      Form Type              Form Number    Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
            End If
            e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            IsPageHeader = False
        End If
        ' Detail layout: one line per row, with a subtotal block each time the course or part
        ' changes.
        If rdbCourseWiseDetails.Checked = True Then
            While dtRd1.Read
                ' A change of course or part first closes the previous group with its count and
                ' amount, unless this is the first group (PreData1 still blank).
                If PreData1 <> dtRd1.GetString(7) Or PreData2 <> dtRd1.GetByte(8) Then
                    If Trim(PreData1) <> "" Then
                        e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)
                        YCo_ordinate += MyFont.GetHeight(e.Graphics)
                        e.Graphics.DrawString("Total:-", MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)
                        ' A zero count or amount prints as NIL instead of 0.
                        e.Graphics.DrawString(IIf(STot1 = 0, "NIL", STot1), MyFont, Brushes.Black, New RectangleF(LeftMarg + 450, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                        e.Graphics.DrawString(IIf(STot = 0, "NIL", FormatNum(STot, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                        YCo_ordinate += MyFont.GetHeight(e.Graphics)
                        e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)
                        YCo_ordinate += MyFont.GetHeight(e.Graphics)
                        STot = 0
                        STot1 = 0
                    End If
                    ' Course and part are printed only on the first row of a group, so rows that
                    ' continue a group on a new page carry no course label.
                    e.Graphics.DrawString(dtRd1.GetString(7), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                    e.Graphics.DrawString(GetPart(dtRd1.GetString(7), dtRd1.GetByte(8)), MyFont, Brushes.Black, LeftMarg + 90, YCo_ordinate)
                    PreData1 = dtRd1.GetString(7)
                    PreData2 = dtRd1.GetByte(8)
                End If
                ' Rows flagged "C" are marked cancelled and counted apart from the others.
                If Trim(dtRd1.GetString(13)) = "C" Then
                    e.Graphics.DrawString("(Can.)" & Trim(dtRd1.GetInt64(14)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 155, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    TotCVchr = TotCVchr + 1
                Else
                    e.Graphics.DrawString(dtRd1.GetInt64(14), MyFont, Brushes.Black, New RectangleF(LeftMarg + 155, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    TotFVchr = TotFVchr + 1
                End If
                e.Graphics.DrawString(Format(dtRd1.GetDateTime(2), "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 260, YCo_ordinate)
                e.Graphics.DrawString(GetFormDescToCode(dtRd1.GetString(4)), MyFont, Brushes.Black, LeftMarg + 370, YCo_ordinate)
                e.Graphics.DrawString(Trim(dtRd1.GetString(5)) & dtRd1.GetInt64(6), MyFont, Brushes.Black, LeftMarg + 530, YCo_ordinate)
                ' Cancelled amounts go only to TotCVchrAmt, so group subtotals and TotReceived
                ' cover only rows not flagged "C".
                If Trim(dtRd1.GetString(13)) = "C" Then
                    TotCVchrAmt += dtRd1.GetDouble(9)
                Else
                    TotReceived += dtRd1.GetDouble(9)
                    STot += dtRd1.GetDouble(9)
                    STot1 = STot1 + 1
                    STot2 = STot2 + 1
                End If
                e.Graphics.DrawString(FormatNum(dtRd1.GetDouble(9), 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                ' Breaks the page when another line would not fit: with a bottom margin at 1000, Y
                ' at 990 and a line height of 18, 990 + 18 = 1008 > 1000, so the next row goes to
                ' a new page.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Exit Sub
                End If
            End While
            ' After the reader runs out, the last group still needs its subtotal block.
            If Trim(PreData1) <> "" Then
                e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Total:-", MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)
                e.Graphics.DrawString(IIf(STot1 = 0, "NIL", STot1), MyFont, Brushes.Black, New RectangleF(LeftMarg + 450, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString(IIf(STot = 0, "NIL", FormatNum(STot, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("==============================", MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                STot = 0
                PreData1 = ""
            End If
            ' If the footer would not fit, another page is requested; on that call Read returns
            ' False at once, so the loop is skipped and only the footer is drawn.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        ElseIf rdbCourseWiseSummary.Checked = True Then
            ' Summary layout: one line per course, part and form type group, with a count and an
            ' amount.
            While dtRd1.Read
                ' Only rows flagged "O" take part; rows with any other flag are skipped and add to
                ' no count or total.
                If Trim(dtRd1.GetString(13)) = "O" Then
                    ' Each group's line is drawn when the next group begins, so the line printed
                    ' always belongs to the group held in PreData, not to the row just read.
                    If PreData1 <> dtRd1.GetString(7) Or PreData2 <> dtRd1.GetByte(8) Or PreData3 <> dtRd1.GetString(4) Then
                        If Trim(PreData1) <> "" Then
                            e.Graphics.DrawString(PreData1, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                            e.Graphics.DrawString(GetPart(PreData1, PreData2), MyFont, Brushes.Black, LeftMarg + 130, YCo_ordinate)
                            e.Graphics.DrawString(GetFormDescToCode(PreData3), MyFont, Brushes.Black, LeftMarg + 270, YCo_ordinate)
                            e.Graphics.DrawString(IIf(STot1 = 0, "NIL", STot1), MyFont, Brushes.Black, New RectangleF(LeftMarg + 450, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                            e.Graphics.DrawString(IIf(STot = 0, "NIL", FormatNum(STot, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                            YCo_ordinate += MyFont.GetHeight(e.Graphics)
                            STot = 0
                            STot1 = 0
                            ' The row that started the new group has already been read, so its
                            ' keys and amount are stored before leaving; without this the row
                            ' would be lost when the next page resumes reading.
                            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                                IsPageHeader = True
                                e.HasMorePages = True
                                YCo_ordinate = e.MarginBounds.Top
                                Page = Page + 1
                                PreData1 = dtRd1.GetString(7)
                                PreData2 = dtRd1.GetByte(8)
                                PreData3 = dtRd1.GetString(4)
                                TotReceived += dtRd1.GetDouble(9)
                                STot += dtRd1.GetDouble(9)
                                STot1 = STot1 + 1
                                STot2 = STot2 + 1
                                Exit Sub
                            End If
                        End If
                        PreData1 = dtRd1.GetString(7)
                        PreData2 = dtRd1.GetByte(8)
                        PreData3 = dtRd1.GetString(4)
                    End If
                    TotReceived += dtRd1.GetDouble(9)
                    STot += dtRd1.GetDouble(9)
                    STot1 = STot1 + 1
                    STot2 = STot2 + 1
                End If
            End While
            ' Draws the line for the final group, which has no following row to trigger it.
            If Trim(PreData1) <> "" Then
                e.Graphics.DrawString(PreData1, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(GetPart(PreData1, PreData2), MyFont, Brushes.Black, LeftMarg + 130, YCo_ordinate)
                e.Graphics.DrawString(GetFormDescToCode(PreData3), MyFont, Brushes.Black, LeftMarg + 270, YCo_ordinate)
                e.Graphics.DrawString(IIf(STot1 = 0, "NIL", STot1), MyFont, Brushes.Black, New RectangleF(LeftMarg + 450, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString(IIf(STot = 0, "NIL", FormatNum(STot, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                STot = 0
                PreData1 = ""
            End If
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        ElseIf rdbReceiptNumberWise.Checked = True Then
            ' Receipt-wise layout: one line per row in receipt number order, with no subtotals.
            While dtRd1.Read
                If Trim(dtRd1.GetString(13)) = "C" Then
                    ' Cancelled rows show the suffix "Can." after the receipt number and are
                    ' counted apart.
                    e.Graphics.DrawString(Trim(dtRd1.GetInt64(14)) & "Can.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                    TotCVchr = TotCVchr + 1
                Else
                    e.Graphics.DrawString(dtRd1.GetInt64(14), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                    TotFVchr = TotFVchr + 1
                End If
                e.Graphics.DrawString(Format(dtRd1.GetDateTime(2), "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                e.Graphics.DrawString(dtRd1.GetString(7), MyFont, Brushes.Black, LeftMarg + 210, YCo_ordinate)
                e.Graphics.DrawString(GetPart(dtRd1.GetString(7), dtRd1.GetByte(8)), MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
                e.Graphics.DrawString(GetFormDescToCode(dtRd1.GetString(4)), MyFont, Brushes.Black, LeftMarg + 370, YCo_ordinate)
                e.Graphics.DrawString(Trim(dtRd1.GetString(5)) & dtRd1.GetInt64(6), MyFont, Brushes.Black, LeftMarg + 530, YCo_ordinate)
                ' As in the detail layout, only rows not flagged "C" add to TotReceived.
                If Trim(dtRd1.GetString(13)) = "C" Then
                    TotCVchrAmt += dtRd1.GetDouble(9)
                Else
                    TotReceived += dtRd1.GetDouble(9)
                    STot += dtRd1.GetDouble(9)
                    STot1 = STot1 + 1
                    STot2 = STot2 + 1
                End If
                e.Graphics.DrawString(FormatNum(dtRd1.GetDouble(9), 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Exit Sub
                End If
            End While
        End If
        ' Footer, drawn once after every row has been printed.
        e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        ' The summary footer shows the count of "O" rows and their total amount, taken from STot2
        ' and TotReceived.
        If rdbCourseWiseSummary.Checked = True Then
            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Total :", MyTempFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)
            e.Graphics.DrawString(IIf(STot2 = 0, "NIL", STot2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 450, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(FormatNum(TotReceived, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 630, YCo_ordinate, 120, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
        Else
            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            ' Example: three rows of 100 and one cancelled row of 50 give 4 vouchers, grand total
            ' 350, cancelled 1 for 50, and 3 others totalling 300.
            e.Graphics.DrawString("Total Number of Vouchers        : " & TotCVchr + TotFVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Grand Total Amount        :", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotReceived + TotCVchrAmt, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Number of Cancelled Vouchers : " & TotCVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Cancelled Rece. Amt.       :", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotCVchrAmt, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Number of Gunuine Vouchers   : " & TotFVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Total Gunuine Rece. Amt.:", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotReceived, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
        End If
        e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        ' The flags are set back so the next print run starts a fresh header and query; the reader
        ' is released and the connection closed.
        IsReportHeader = True
        IsPageHeader = True
        cmd1 = Nothing
        dtRd1 = Nothing
        MyConnG.Close()
    End Sub

    ''' <summary>
    ''' Sets up the header flags, alignments and page geometry, then either shows the preview or
    ''' prints straight away, which in both cases drives PD_PrintPage.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        ' Far alignment right-aligns the amount and count columns inside their rectangles.
        RightAline.Alignment = StringAlignment.Far
        CenterAline.Alignment = StringAlignment.Center
        ' Left and top margins come from stored environment values that cmdSave_Click writes; the
        ' bottom margin is fixed at 100.
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_FSR_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_FSR_TM", "**")
        PD.DefaultPageSettings.Margins.Bottom = 100
        ' The paper is 850 units wide (PaperSize measures in hundredths of an inch), and its
        ' height is the stored page length.
        PD.DefaultPageSettings.PaperSize = New PaperSize("FullPage", 850, GetEnvironment("PR_FSR_PL", "**"))
        PP.Document = PD
        ' G__SHOWPRINTPREVIEW set to "Y" opens the preview; any other value prints without one.
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    ''' <summary>
    ''' Makes the form taller to show the setup fields, loads their current stored values and
    ''' disables the button until Save is pressed.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Me.Height = 535
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_FSR_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_FSR_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_FSR_PL", "**")
    End Sub

    ''' <summary>
    ''' Clamps and stores the setup values: a top margin of 200 becomes 150 and a page length of 400
    ''' becomes 550; a blank box leaves its stored value as it was.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(txtTopMargin.Text) <> "" AndAlso CDbl(txtTopMargin.Text) > 150 Then txtTopMargin.Text = "150"
        If Trim(txtPageLength.Text) <> "" AndAlso CDbl(txtPageLength.Text) < 550 Then txtPageLength.Text = "550"
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment("PR_FSR_TM", Trim(txtTopMargin.Text), "**", "")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment("PR_FSR_LM", Trim(txtLeftMargin.Text), "**", "")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment("PR_FSR_PL", Trim(txtPageLength.Text), "**", "")
        ' Shrinks the form back to its normal height and enables the Setup button again.
        Me.Height = 345
        cmdSetup.Enabled = True
    End Sub

    ''' <summary>
    ''' The margin and length boxes pass each key through GetDigit in unsigned integer mode; a key
    ''' code that comes back as zero is dropped.
    ''' </summary>
    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim iKey As Short = Asc(e.KeyChar)
        GetDigit(txtLeftMargin.Text, iKey, Mode.Unsignedint)
        e.KeyChar = Chr(iKey)
        If (iKey = 0) Then e.Handled = True
    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim iKey As Short = Asc(e.KeyChar)
        GetDigit(txtPageLength.Text, iKey, Mode.Unsignedint)
        e.KeyChar = Chr(iKey)
        If (iKey = 0) Then e.Handled = True
    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim iKey As Short = Asc(e.KeyChar)
        GetDigit(txtTopMargin.Text, iKey, Mode.Unsignedint)
        e.KeyChar = Chr(iKey)
        If (iKey = 0) Then e.Handled = True
    End Sub
End Class
