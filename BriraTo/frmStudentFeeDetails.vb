' Looks up a student by registration number within a chosen session and prints that student's fee
' statement. On load the session combo is filled. When the registration box loses focus, the
' student's name, course, part and section are fetched and the registration number, course code
' and part are kept in fields. Show calls PrintReport, which sets page size and margins from
' stored settings and then either previews or prints. PD_PrintPage runs once per page and resumes
' from fields each time: open readers, group markers, running totals and RepSection, which moves
' from 1 (voucher rows) to 2 (unpaid installments) to 3 (grand total).
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Public Class frmStudentFeeDetails
    ''' <summary>
    ''' Checked only when the report header is about to print; if its Print value is not "Y",
    ''' nothing is printed.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(210)
    ''' <summary>
    ''' Set on load from the global current session and again whenever the combo changes; it is
    ''' concatenated straight into both report queries and the student lookup.
    ''' </summary>
    Dim SessionCode As Byte
    ''' <summary>
    ''' RegNo, CourseCode and PartSeqNo are written only after a successful lookup in
    ''' txtRegistration_LostFocus, and every report query and helper call reads them from here.
    ''' </summary>
    Dim RegNo As Long
    Dim CourseCode As String
    Dim PartSeqNo As Byte

    ''' <summary>
    ''' Installment number and voucher type of the group being printed. A row whose pair differs
    ''' starts a new group heading, and zero in preInstNo means no group is open yet, so no subtotal
    ''' is due before the heading.
    ''' </summary>
    Dim preInstNo As Byte
    Dim preVType As Byte

    ''' <summary>
    ''' Counts pages by adding one at each page break.
    ''' </summary>
    Dim Page As Long

    Dim MyFont As System.Drawing.Font
    Dim MyTempFont As System.Drawing.Font
    ''' <summary>
    ''' When IsReportHeader is True, PrintPage opens the data and draws the title block.
    ''' IsPageHeader makes it draw the column heading band, and it is set again at every break.
    ''' </summary>
    Dim IsReportHeader As Boolean
    Dim IsPageHeader As Boolean
    Dim IsReportFooter As Boolean
    Dim IsPageFooter As Boolean


    Dim LinePerPage As Single
    ''' <summary>
    ''' Current vertical pen position. It starts at the top margin on each page and grows by one
    ''' font height per printed line.
    ''' </summary>
    Dim YCo_ordinate As Single
    Dim LeftMarg As Single
    Dim RightMarg As Single
    ''' <summary>
    ''' Height of one body line in MyFont. It is added to the pen position before comparing with the
    ''' bottom margin, so a page breaks once the next line would not fit.
    ''' </summary>
    Dim HeightOfNextLine As Single

    Dim RightAline As New StringFormat
    Dim CentreAline As New StringFormat
    ''' <summary>
    ''' Kept as a field because both readers that run on it must survive across PrintPage calls; it
    ''' is opened at the report header and closed after the grand total.
    ''' </summary>
    Dim MyConnG As Object = New OleDbConnection
    ''' <summary>
    ''' Report section: 1 while listing dtRd1 rows, 2 while listing dtRd2 rows, 3 once only the
    ''' grand total remains. On a resumed call it stops end-of-section subtotals from printing
    ''' twice.
    ''' </summary>
    Dim RepSection As Byte
    ' A row read just before a page break is kept for the next PrintPage call.
    Dim IsRd1Pending As Boolean
    Dim IsRd2Pending As Boolean
    ''' <summary>
    ''' Set at a section-2 page break so the next row reprints its installment heading on the new
    ''' page.
    ''' </summary>
    Dim IsRd2HeadDue As Boolean

    ''' <summary>
    ''' Amounts for the current row only. FixAmt is zeroed per row, so a type "C" fee head in
    ''' section 1 carries a fixed amount of 0.
    ''' </summary>
    Dim FixAmt As Double
    Dim tmpFixAmt As Double
    Dim ConcessionAmt As Double
    Dim DipositAmt As Double
    Dim BalAmt As Double

    ''' <summary>
    ''' Subtotals for the open installment group, printed and zeroed whenever a group closes.
    ''' </summary>
    Dim ST_FixAmt As Double
    Dim ST_ConcessionAmt As Double
    Dim ST_DipositAmt As Double
    Dim ST_BalAmt As Double

    ''' <summary>
    ''' Grand totals zeroed at the report header and added to by rows from both sections.
    ''' </summary>
    Dim GT_FixAmt As Double
    Dim GT_ConcessionAmt As Double
    Dim GT_DipositAmt As Double
    Dim GT_BalAmt As Double
    ''' <summary>
    ''' Type of the current fee head; the value "C" switches the row to the deposit-as-concession
    ''' path.
    ''' </summary>
    Dim FHType As String
    Dim cmd1 As OleDbCommand
    ''' <summary>
    ''' Readers live in fields so each page can continue where the previous page stopped.
    ''' </summary>
    Dim dtRd1 As OleDbDataReader
    Dim cmd2 As OleDbCommand
    Dim dtRd2 As OleDbDataReader
    ' ---------------------------------------- Form Events ----------------------------------------

    Private Sub frmStudentFeeDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Uses a short-lived connection of its own, separate from MyConnG, which only the print
        ' handler uses.
        Dim tmpConnect As Object
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader

        tmpConnect = New OleDbConnection
        tmpConnect.ConnectionString = ConString
        tmpConnect.Open()

        cmd = New OleDbCommand("Select SessionCode From P_Session", tmpConnect)
        dtRd = cmd.ExecuteReader

        '/// Show SessionCode of P_Session Table At Initial Combo
        Do While dtRd.Read
            ' GetByte needs the SessionCode column to be a byte type; a different column type
            ' makes the read throw.
            cmbSessionCode.Items.Add(Trim(dtRd.GetByte(0)))
        Loop

        cmd = Nothing
        dtRd = Nothing

        '/// Current Session For student session
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        ' The combo, the description label and the SessionCode field all start from the global
        ' current session.
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        SessionCode = G__CUR_SESSIONCODE

        txtRegistration.Focus()
        tmpConnect.Close()

    End Sub

    Private Sub frmStudentFeeDetails_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Escape closes the form through ExitPoint, and Enter is turned into Tab to move to the
        ' next control.
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' KeyAscii is not altered in this handler, so the character goes back unchanged and is
        ' suppressed only if it is zero.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub frmStudentFeeDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Dividing KeyData by &H10000 moves the modifier bits down, giving Shift=1, Control=2 and
        ' Alt=4. For example Ctrl+F is &H20046, which gives 2, and the remainder &H46 is Keys.F.
        Dim Shift As Short = CType(e.KeyData \ &H10000, Short)

        ' Ctrl+F alone, with no other modifier, opens the registration-number search for the
        ' registration box.
        If KeyCode = System.Windows.Forms.Keys.F And Shift = 2 Then
            Call ShowFindAndSetRegistrationNo(Me.txtRegistration)
        End If

    End Sub

    '' --------------------------------------- Control's Events ---------------------------------

    Private Sub ExitPoint()
        ' Emptying the box first means the LostFocus handler finds it blank during the close and
        ' skips its lookup and its error message.
        txtRegistration.Text = ""
        Me.Close()
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        ' The combo text is converted to a Byte here. Only the session changes; the student fields
        ' stay as last looked up until the registration box loses focus again.
        SessionCode = cmbSessionCode.Text
    End Sub

    Private Sub txtRegistration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegistration.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' GetDigit is given the current text and the key code; if the key code comes back as zero,
        ' the key is marked handled and is not typed.
        GetDigit(txtRegistration.Text, KeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Runs on every focus loss. A blank box skips the query, and a filled one either loads the
    ''' student for the selected session or reports an invalid number.
    ''' </summary>
    Private Sub txtRegistration_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegistration.LostFocus

        Dim tmpConnect As Object
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader

        tmpConnect = New OleDbConnection
        tmpConnect.ConnectionString = ConString
        tmpConnect.Open()

        '// Get Student's Name ,Course,Part And Section for given Session ....
        If Trim(txtRegistration.Text) <> "" Then

            ' Joins the student to their part record for the selected session. The registration
            ' number is bound as a parameter, and OLE DB matches "?" placeholders by position, not
            ' by the "@RegNo" name.
            cmd = New OleDbCommand("Select StudentName,CourseCode,Part_Seq_No,PartSection,Gender,Category,EnrollmentType,IsExStudent From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=? And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & SessionCode & " ", tmpConnect)
            ' CLng throws if the text is not a whole number within Long range.
            cmd.Parameters.Add(New OleDbParameter("@RegNo", CLng(txtRegistration.Text)))
            dtRd = cmd.ExecuteReader

            If dtRd.Read = True Then

                ' Shown as name followed by the enrollment type in brackets, with "-Ex" added when
                ' IsExStudent is "Y". For example, enrollment type R and IsExStudent Y give "name
                ' [R-Ex]".
                lblName.Text = Trim(dtRd.GetString(0)) & " [" & Trim(dtRd.GetString(6)) & IIf(Trim(dtRd.GetString(7)) = "Y", "-Ex", "") & "]"

                lblCourse.Text = GetCourseDescToCourseCode(dtRd.GetString(1))
                lblPart.Text = GetPart(dtRd.GetString(1), dtRd.GetByte(2))
                lblSection.Text = dtRd.GetString(3)
                txtGender.Text = dtRd.GetString(4)
                txtCategory.Text = dtRd.GetString(5)
                ' Show becomes usable only after a lookup has succeeded at least once.
                cmdShow.Enabled = True

                ' These three fields, not the labels, are what the report queries and amount
                ' helpers use.
                Me.RegNo = txtRegistration.Text
                Me.CourseCode = dtRd.GetString(1)
                Me.PartSeqNo = dtRd.GetByte(2)

                cmdShow.Focus()

            Else
                MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
                txtRegistration.Focus()
                ' The connection is closed here because Exit Sub bypasses the Close at the end of
                ' the method.
                tmpConnect.Close()
                Exit Sub
            End If

        End If
        tmpConnect.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click

        '// PreCondition Check .........
        If Trim(txtRegistration.Text) = "" Then
            MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
            txtRegistration.Focus()
            Exit Sub
        End If

        Call PrintReport()

    End Sub

    ''' <summary>
    ''' Called once per printed page. Each Exit Sub with HasMorePages True ends a page, and the next
    ''' call falls past the already-cleared report header into the loops again. Because the readers,
    ''' RepSection and pending flags persist, an exhausted loop simply reads nothing on later calls,
    ''' so section 1, section 2 and the grand total print in order across any number of pages.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage

        If IsReportHeader = True Then

            ' Exits without setting HasMorePages, so the document ends on this empty page and
            ' MyConnG is never opened.
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Opened here and closed only after the grand total, so it stays open across every
            ' page of the run.
            MyConnG.ConnectionString = ConString

            MyConnG.Open()

            ' Distinct voucher lines with Flag 'O' for this student, session and part, joined
            ' header to details. The ordering by installment, voucher type and fee head keeps each
            ' group's rows together, which the change test below depends on. Installment_no to
            ' Installment_noTo gives the installment range a voucher covers.
            cmd1 = New OleDbCommand("Select distinct Installment_no,Installment_noTo,P_FeeVoucherDetails.V_Type,FH_Code From P_FeeVoucher,P_FeeVoucherDetails Where SessionCode=" & SessionCode & " And Registration_No=" & RegNo & " And Part_Seq_No=" & PartSeqNo & "  And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And Flag='O' Order By Installment_no,P_FeeVoucherDetails.V_Type,FH_Code ", MyConnG)

            dtRd1 = cmd1.ExecuteReader


            ' Lists the installment, voucher type and fee head combinations laid down for the
            ' course and part in the session, ordered the same way as the first query so grouping
            ' works identically. Its single "?" is the course code.
            cmd2 = New OleDbCommand("Select  distinct Installment_No,P_FH_InVoucher.V_Type,P_FH_InVoucher.FH_Code From P_FH_InVoucher,P_AmountInFH Where P_FH_InVoucher.SessionCode=" & SessionCode & " And CourseCode=? And Part_Seq_No=" & PartSeqNo & "  Order By Installment_no,P_FH_InVoucher.V_Type,P_FH_InVoucher.FH_Code", MyConnG)

            cmd2.Parameters().Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
            dtRd2 = cmd2.ExecuteReader


            ' Zero means no group is open, so the first row prints a heading without a subtotal
            ' before it.
            preInstNo = 0
            preVType = 0

            MyFont = Nothing
            MyFont = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Pixel)


            ' Body line height measured on the printer graphics, used for every page-fit check.
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left
            Page = 1

            ' Each new run starts in section 1.
            RepSection = 1

            ''Header of Form

            ST_FixAmt = 0
            ST_ConcessionAmt = 0
            ST_DipositAmt = 0
            ST_BalAmt = 0

            GT_FixAmt = 0
            GT_ConcessionAmt = 0
            GT_DipositAmt = 0
            GT_BalAmt = 0


            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Title lines are centred in a 700-wide box starting 100 to the right of the left
            ' margin, and each advances the pen by its own font height.
            e.Graphics.DrawString("Student's Fee Details", MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            MyTempFont = Nothing
            ' The identity lines print the values the lookup placed in the form's labels and
            ' boxes, not fresh database values.
            MyTempFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("In session : " & lblSessionDesc.Text, MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(lblName.Text) & " (" & Trim(txtRegistration.Text) & ")", MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Gender : " & Trim(txtGender.Text) & "       Category : " & Trim(txtCategory.Text) & "", MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Course : " & Trim(lblCourse.Text) & "   Part : " & Trim(lblPart.Text) & "   Section : " & Trim(lblSection.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

            ' Cleared so later pages of the same run skip the header block and the data setup.
            IsReportHeader = False
        End If

        ' Drawn at the top of the first page and again after every break, because each break sets
        ' the flag back to True.
        If IsPageHeader = True Then

            e.Graphics.DrawString("================================================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            ' Columns line up with the draw offsets used below: due date at +160, voucher type at
            ' +240 and fee head at +340. The amounts are right-aligned in 100-wide boxes at +460,
            ' +530, +630 and +700, so their right edges fall at +560, +630, +730 and +800.
            e.Graphics.DrawString("Installment                              |Due Date       |Voucher Type       |Fee Head                          |   Fixed Amount| Concession| Deposit amount|    Balance", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("================================================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            IsPageHeader = False

        End If

CompanyMainLoop:

        ' OrElse skips Read while a row is pending, so the row read before the break is used;
        ' plain Or would call Read and lose that row.
        Do While IsRd1Pending OrElse dtRd1.Read
            IsRd1Pending = False

            FixAmt = 0
            ConcessionAmt = 0
            DipositAmt = 0

            ' A new group begins whenever the installment number or the voucher type differs from
            ' the previous row.
            If (preInstNo <> dtRd1.GetByte(0)) Or (preVType <> dtRd1.GetByte(2)) Then

                ' With no previous group open, no subtotal is drawn.
                If preInstNo <> 0 Then
                    ' Execute the Sub Total Business Logic....
                    ' Print The Sub Total ...
                    e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
                    YCo_ordinate += MyFont.GetHeight(e.Graphics)
                    e.Graphics.DrawString("Total:-", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
                    e.Graphics.DrawString(FormatNum(ST_FixAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 460, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    e.Graphics.DrawString(FormatNum(ST_ConcessionAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 530, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    e.Graphics.DrawString(FormatNum(ST_DipositAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 630, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                    ' Subtotal balance is fixed minus concession minus deposit. For example 1000,
                    ' 200 and 500 give 300.
                    ST_BalAmt = ST_FixAmt - ST_ConcessionAmt - ST_DipositAmt

                    ' A balance of exactly zero prints as "NIL".
                    e.Graphics.DrawString(IIf(ST_BalAmt = 0, "NIL", FormatNum(ST_BalAmt, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 700, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)


                    YCo_ordinate += MyFont.GetHeight(e.Graphics)
                    e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
                    YCo_ordinate += MyFont.GetHeight(e.Graphics)

                    ' Reset the total.... to zero ....
                    ST_FixAmt = 0
                    ST_ConcessionAmt = 0
                    ST_DipositAmt = 0
                    ST_BalAmt = 0

                    ' Exit Sub with HasMorePages ends this page. The next PrintPage call skips the
                    ' report header and goes on with the dtRd1 row already read.
                    If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then
                        IsRd1Pending = True
                        ' The subtotal is already printed and reset, so zeroing preInstNo makes
                        ' the pending row open its heading on the new page without a second
                        ' subtotal.
                        preInstNo = 0
                        IsPageHeader = True
                        e.HasMorePages = True
                        YCo_ordinate = e.MarginBounds.Top
                        Page = Page + 1
                        Exit Sub
                    End If

                End If

                ' Equal from and to installments print one description; otherwise the row prints
                ' "first To last".
                If dtRd1.GetByte(0) = dtRd1.GetByte(1) Then
                    e.Graphics.DrawString(Trim(GetInstallmentDescToNo(SessionCode, dtRd1.GetByte(2), CourseCode, PartSeqNo, dtRd1.GetByte(0))), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                Else
                    e.Graphics.DrawString(Trim(GetInstallmentDescToNo(SessionCode, dtRd1.GetByte(2), CourseCode, PartSeqNo, dtRd1.GetByte(0))) & " To " & Trim(GetInstallmentDescToNo(SessionCode, dtRd1.GetByte(2), CourseCode, PartSeqNo, dtRd1.GetByte(1))), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                End If
                preInstNo = dtRd1.GetByte(0)

                ' Get Due Date of this installment
                e.Graphics.DrawString(Format(GetDateOfSubmitedInst(RegNo, PartSeqNo, dtRd1.GetByte(2), dtRd1.GetByte(0)), "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 160, YCo_ordinate)

                ' Get the vouchertype of this installment....
                e.Graphics.DrawString(GetVoucherTypeNameToCode(dtRd1.GetByte(2)), MyFont, Brushes.Black, LeftMarg + 240, YCo_ordinate)


                preVType = dtRd1.GetByte(2)

            End If

            ' Every row prints its fee head description, including rows that continue a group.
            e.Graphics.DrawString(GetFH_DescToFH_Code(dtRd1.GetString(3)), MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)

            ' Get the deposite amount of this instalment ....
            DipositAmt = GetPaidAmountOnFH(RegNo, PartSeqNo, dtRd1.GetByte(0), dtRd1.GetByte(1), dtRd1.GetByte(2), dtRd1.GetString(3), 0)
            FHType = GetFH_TypeToFH_Code(dtRd1.GetString(3))

            ' Only non-"C" fee heads get a fixed amount and a looked-up concession. For a "C" head
            ' the fixed column stays empty, FixAmt stays 0 and the deposit is reused as the
            ' concession.
            If Trim(FHType) <> "C" Then
                ' Compute Fixed charge of one there may be two cases(a)charge=generate deposit
                ' amountis computed above na(b)= charge > deposit  then deposite computed above ...
                FixAmt = GetChargeableAmount(RegNo, PartSeqNo, dtRd1.GetByte(2), dtRd1.GetByte(0), dtRd1.GetByte(1), dtRd1.GetString(3), 0)

                ' Each amount goes into both the group subtotal and the grand total.
                ST_FixAmt = ST_FixAmt + FixAmt
                GT_FixAmt = GT_FixAmt + FixAmt
                e.Graphics.DrawString(FormatNum(FixAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 460, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                ConcessionAmt = GetConcessionAmount(RegNo, PartSeqNo, dtRd1.GetByte(2), dtRd1.GetByte(0), dtRd1.GetByte(1), dtRd1.GetString(3), 0)
            Else
                ConcessionAmt = DipositAmt
            End If

            ST_ConcessionAmt = ST_ConcessionAmt + ConcessionAmt
            GT_ConcessionAmt = GT_ConcessionAmt + ConcessionAmt

            e.Graphics.DrawString(FormatNum(ConcessionAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 530, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            ' The "C" deposit turns negative so the row balances. For example, paid 500 gives
            ' concession 500 and deposit -500, so 0 - 500 - (-500) = 0 and the row prints "NIL".
            If Trim(FHType) = "C" Then
                ' Deposite(negative Amount) ...
                DipositAmt = -1 * DipositAmt
            End If

            ST_DipositAmt = ST_DipositAmt + DipositAmt
            GT_DipositAmt = GT_DipositAmt + DipositAmt

            e.Graphics.DrawString(FormatNum(DipositAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 630, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            ' For a normal head, fixed 1000, concession 200 and deposit 800 give 0 ("NIL"), while
            ' a deposit of 500 leaves 300.
            BalAmt = FixAmt - ConcessionAmt - DipositAmt

            e.Graphics.DrawString(IIf(BalAmt = 0, "NIL", FormatNum(BalAmt, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 700, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            ' The row is complete here, so no pending flag is set. The group stays open, and its
            ' next rows continue on the new page without a fresh heading.
            If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        Loop

        ' Closes the last section-1 group. The RepSection test keeps this from repeating on later
        ' calls, when the exhausted dtRd1 loop falls straight through to here.
        If preInstNo <> 0 And RepSection = 1 Then

            ' Execute the Sub Total Business Logic....
            ' Print The Sub Total ...
            e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Total:-", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(ST_FixAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 460, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(FormatNum(ST_ConcessionAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 530, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(FormatNum(ST_DipositAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 630, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            ST_BalAmt = ST_FixAmt - ST_ConcessionAmt - ST_DipositAmt

            e.Graphics.DrawString(IIf(ST_BalAmt = 0, "NIL", FormatNum(ST_BalAmt, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 700, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            ' Reset the total.... to zero ....
            ST_FixAmt = 0
            ST_ConcessionAmt = 0
            ST_DipositAmt = 0
            ST_BalAmt = 0

        End If

        ' Moves to section 2 and marks no group open, so the first unpaid row starts fresh without
        ' a subtotal.
        If RepSection = 1 Then
            RepSection = 2
            preInstNo = 0
        End If

        ' If the page is full between sections, the next call skips the section-1 block entirely,
        ' because RepSection is now 2.
        If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then
            IsPageHeader = True
            e.HasMorePages = True
            YCo_ordinate = e.MarginBounds.Top
            Page = Page + 1
            Exit Sub
        End If

RPTSecondPartLoop:

        ' Same pending-row pattern as section 1, applied to dtRd2.
        Do While IsRd2Pending OrElse dtRd2.Read
            IsRd2Pending = False

            ' Rows for which IsPaidInstallment returns True print nothing and add nothing to any
            ' total.
            If IsPaidInstallment(RegNo, PartSeqNo, dtRd2.GetByte(0), dtRd2.GetByte(1), 0) = False Then


                ' A heading also prints after a page break through IsRd2HeadDue, even when the
                ' group has not changed.
                If (preInstNo <> dtRd2.GetByte(0)) Or (preVType <> dtRd2.GetByte(1)) Or IsRd2HeadDue Then
                    IsRd2HeadDue = False

                    ' The subtotal needs an open group that has really changed; a heading forced
                    ' only by IsRd2HeadDue keeps the running subtotal.
                    If preInstNo <> 0 And ((preInstNo <> dtRd2.GetByte(0)) Or (preVType <> dtRd2.GetByte(1))) Then
                        e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
                        YCo_ordinate += MyFont.GetHeight(e.Graphics)
                        e.Graphics.DrawString("Total:-", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
                        e.Graphics.DrawString(FormatNum(ST_FixAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 460, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                        e.Graphics.DrawString(FormatNum(ST_ConcessionAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 530, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                        e.Graphics.DrawString(FormatNum(ST_DipositAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 630, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                        ST_BalAmt = ST_FixAmt - ST_ConcessionAmt - ST_DipositAmt

                        e.Graphics.DrawString(IIf(ST_BalAmt = 0, "NIL", FormatNum(ST_BalAmt, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 700, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                        YCo_ordinate += MyFont.GetHeight(e.Graphics)
                        e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
                        YCo_ordinate += MyFont.GetHeight(e.Graphics)

                        ST_FixAmt = 0
                        ST_ConcessionAmt = 0
                        ST_DipositAmt = 0
                        ST_BalAmt = 0

                        If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then
                            IsRd2Pending = True
                            ' As in section 1, the pending row reopens its group on the new page
                            ' without repeating the subtotal.
                            preInstNo = 0
                            IsPageHeader = True
                            e.HasMorePages = True
                            YCo_ordinate = e.MarginBounds.Top
                            Page = Page + 1
                            Exit Sub
                        End If

                    End If
                    ' Section-2 rows are single installments, so only one description prints.
                    e.Graphics.DrawString(Trim(GetInstallmentDescToNo(SessionCode, dtRd2.GetByte(1), CourseCode, PartSeqNo, dtRd2.GetByte(0))), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                    preInstNo = dtRd2.GetByte(0)

                    ' Get Due Date of this installment
                    e.Graphics.DrawString(Format(GetDateOfInstallment(SessionCode, dtRd2.GetByte(1), CourseCode, PartSeqNo, dtRd2.GetByte(0)), "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 160, YCo_ordinate)

                    ' Get the vouchertype of this installment....
                    e.Graphics.DrawString(GetVoucherTypeNameToCode(dtRd2.GetByte(1)), MyFont, Brushes.Black, LeftMarg + 240, YCo_ordinate)


                    preVType = dtRd2.GetByte(1)
                End If

                e.Graphics.DrawString(GetFH_DescToFH_Code(dtRd2.GetString(2)), MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)

                ' Get the Chargeable amount of This Installment...
                FHType = GetFH_TypeToFH_Code(dtRd2.GetString(2))

                ' Fetched before the type test because the "C" branch reuses it as the concession.
                ' The from and to installment arguments are both the row's installment number.
                tmpFixAmt = GetChargeableAmount(RegNo, PartSeqNo, dtRd2.GetByte(1), dtRd2.GetByte(0), dtRd2.GetByte(0), Trim(dtRd2.GetString(2)), 0)

                If Trim(FHType) <> "C" Then

                    ST_FixAmt = ST_FixAmt + tmpFixAmt
                    GT_FixAmt = GT_FixAmt + tmpFixAmt

                    e.Graphics.DrawString(FormatNum(tmpFixAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 460, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                    ' Calculate the Concession amount of  This installment...
                    ConcessionAmt = GetConcessionAmount(RegNo, PartSeqNo, dtRd2.GetByte(1), dtRd2.GetByte(0), dtRd2.GetByte(0), dtRd2.GetString(2), 0)
                Else
                    ' For a "C" head the concession equals the chargeable amount, giving a row
                    ' balance of zero. The amount still adds to the concession subtotals but not
                    ' to the fixed ones.
                    ConcessionAmt = tmpFixAmt
                End If

                ST_ConcessionAmt = ST_ConcessionAmt + ConcessionAmt
                GT_ConcessionAmt = GT_ConcessionAmt + ConcessionAmt

                e.Graphics.DrawString(FormatNum(ConcessionAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 530, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                'Calulate the Balance Amount ....
                BalAmt = tmpFixAmt - ConcessionAmt
                e.Graphics.DrawString(FormatNum(BalAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 700, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    ' After a break, IsRd2HeadDue makes the next row reprint the installment
                    ' heading on the new page. A subtotal prints only if that row starts a new
                    ' group, and the group totals carry on accumulating.
                    IsRd2HeadDue = True
                    Page = Page + 1
                    Exit Sub
                End If
            End If

        Loop

        ' Closes the last section-2 group. The RepSection test stops it from repeating once the
        ' section has advanced.
        If preInstNo <> 0 And RepSection = 2 Then
            e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Total:-", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(ST_FixAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 460, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(FormatNum(ST_ConcessionAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 530, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(FormatNum(ST_DipositAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 630, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            ST_BalAmt = ST_FixAmt - ST_ConcessionAmt - ST_DipositAmt

            e.Graphics.DrawString(IIf(ST_BalAmt = 0, "NIL", FormatNum(ST_BalAmt, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 700, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            ' Reset the total.... to zero ....
            ST_FixAmt = 0
            ST_ConcessionAmt = 0
            ST_DipositAmt = 0
            ST_BalAmt = 0

        End If

        ' With RepSection at 3, a call after the break below skips both subtotal blocks; both
        ' exhausted loops read nothing, so only the grand total prints.
        If RepSection = 2 Then
            RepSection = 3
        End If

        If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then
            IsPageHeader = True
            e.HasMorePages = True
            YCo_ordinate = e.MarginBounds.Top
            Page = Page + 1
            Exit Sub
        End If


        ' Print The Grand Total ....
        e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("Grand Total :-", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)

        e.Graphics.DrawString(FormatNum(GT_FixAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 460, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
        e.Graphics.DrawString(FormatNum(GT_ConcessionAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 530, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
        e.Graphics.DrawString(FormatNum(GT_DipositAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 630, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

        ' Grand balance is grand fixed minus grand concession minus grand deposit, with an exact
        ' zero shown as "NIL".
        GT_BalAmt = GT_FixAmt - GT_ConcessionAmt - GT_DipositAmt

        e.Graphics.DrawString(IIf(GT_BalAmt = 0, "NIL", FormatNum(GT_BalAmt, 2)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 700, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("=======================================================", MyFont, Brushes.Black, LeftMarg + 340, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        ' Reset so that another print of this document, for example from the preview, starts again
        ' with the report header and data setup.
        IsReportHeader = True
        IsPageHeader = True

        cmd1 = Nothing
        dtRd1 = Nothing
        cmd2 = Nothing
        dtRd2 = Nothing

        ' Closed last; the next run reopens it at the report header.
        MyConnG.Close()
    End Sub

    ''' <summary>
    ''' Prepares the flags, alignment and page layout, then hands PD to PP, so PD_PrintPage is what
    ''' actually draws the pages.
    ''' </summary>
    Private Sub PrintReport()

        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False

        ' RightAline is set to Far, so the amount columns are right-aligned in their 100-wide
        ' boxes.
        RightAline.Alignment = StringAlignment.Far
        CentreAline.Alignment = StringAlignment.Center

        ' Set the Print setting For PD --- Console
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_SFD_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_SFD_TM", "**")
        PD.DefaultPageSettings.Margins.Bottom = 100
        ' PaperSize takes width and height in hundredths of an inch, so 850 is 8.5 inches wide and
        ' the stored length sets the height.
        PD.DefaultPageSettings.PaperSize = New PaperSize("FullPage", 850, GetEnvironment("PR_SFD_PL", "**"))


        PP.Document = PD

        ' The global preview flag chooses between showing PP as a dialog and printing straight
        ' away.
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If


    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        ' The form stays at 492 high while margins are being edited, and cmdSave_Click sets it
        ' back to 305.
        Me.Height = 492
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_SFD_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_SFD_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_SFD_PL", "**")

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The top margin is capped at 150 and the page length raised to at least 550; for example
        ' 200 becomes 150 and 400 becomes 550. The text is compared as a number through implicit
        ' conversion.
        If Trim(txtTopMargin.Text) <> "" AndAlso txtTopMargin.Text > 150 Then
            txtTopMargin.Text = 150
        End If
        If Trim(txtPageLength.Text) <> "" AndAlso txtPageLength.Text < 550 Then
            txtPageLength.Text = 550
        End If
        ' A blank field leaves its stored setting unchanged; the left margin is saved as typed,
        ' with no limit.
        If Trim(txtTopMargin.Text) <> "" Then
            Call SetEnvironment("PR_SFD_TM", Trim(txtTopMargin.Text), "**", "")
        End If
        If Trim(txtLeftMargin.Text) <> "" Then
            Call SetEnvironment("PR_SFD_LM", Trim(txtLeftMargin.Text), "**", "")
        End If
        If Trim(txtPageLength.Text) <> "" Then
            Call SetEnvironment("PR_SFD_PL", Trim(txtPageLength.Text), "**", "")
        End If
        Me.Height = 305
        cmdSetup.Enabled = True
    End Sub

    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Same digit filter as the registration box: a key code returned as zero is suppressed.
        GetDigit(txtLeftMargin.Text, KeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Same digit filter, so only keys GetDigit leaves non-zero reach the page-length box.
        GetDigit(txtPageLength.Text, KeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Same digit filter for the top-margin box, whose value cmdSave_Click caps at 150.
        GetDigit(txtTopMargin.Text, KeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

End Class
