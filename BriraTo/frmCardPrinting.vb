' Lets a user filter the students of a session into a ticked grid and then lay the ticked ones out
' as cards on 8.5 by 11 inch pages, either drawn on the print page or saved as PNG files.
' cmdShowList fills the grid. A card button sets CardType and calls PrintReport, which fixes
' margins, card size and the paging counters before showing PD through PP. Each PD.PrintPage event
' resumes at the shared row index iRw, draws at most one page of cards and then either asks for
' another page or resets the counters. Card text is queried one student at a time from the student
' tables, and photos come over a second connection to the image database.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>
''' Lists students by the chosen filters and prints the ticked ones as bus cards (CardType 1),
''' library cards (2) or identity cards (CardType 3). A card's fields are drawn where its
''' ViewLayout entry places them.
''' </summary>
Public Class frmCardPrinting
    ''' <summary>
    ''' Running page number appended to saved file names; PrintReport sets it to 1 and it grows only
    ''' when a page is saved before a page break.
    ''' </summary>
    Dim Page As Int64
    Dim MyFont As Font, MyTempFont As Font
    ''' <summary>
    ''' Top-left corner of the card being drawn. Every layout position is added to these, they
    ''' advance card by card, and each page event starts them at the margin bounds.
    ''' </summary>
    Dim YCo_ordinate As Single, LeftMarg As Single, RightMarg As Single
    Dim RightAline As New StringFormat, CenterAline As New StringFormat
    ''' <summary>
    ''' Card width, height and spacing in page units, set per card type by PrintReport; the next
    ''' card's corner is the previous one plus size plus gap.
    ''' </summary>
    Dim Wdth As Integer, Hight As Integer, Gap As Integer
    ''' <summary>
    ''' Paging state kept across PrintPage events: iRw is the next grid row to examine, iRow the
    ''' card row on the page and iCol the card column. PrintReport and the end of each print routine
    ''' reset them.
    ''' </summary>
    Dim iRw As Integer, iRow As Integer, iCol As Byte
    ''' <summary>
    ''' Command and reader shared by the queries for each card; each query replaces them.
    ''' </summary>
    Dim cmd1 As OleDb.OleDbCommand
    Dim dtRd1 As OleDb.OleDbDataReader
    ''' <summary>
    ''' Drawing target: the page graphics, or in print-to-file mode a bitmap and its graphics that
    ''' are saved and disposed at each page end.
    ''' </summary>
    Dim PrintBmp As Bitmap, Gr As Graphics
    Dim sf As StringFormat = StringFormat.GenericTypographic
    ''' <summary>
    ''' Extra filter text built by cmdShowList; its ? placeholders need parameters added in the same
    ''' order.
    ''' </summary>
    Dim SessionCode As Byte, strCond As String
    ''' <summary>
    ''' 1 bus card, 2 library card, 3 identity card; set by the card buttons, then read by
    ''' PrintReport and PD_PrintPage to choose sizes and routine.
    ''' </summary>
    Dim TransPoint As String, CardType As Byte

    ''' <summary>
    ''' Fills the session, fee head and course lists over one connection, preselects the current
    ''' session from the globals and sets grid column widths.
    ''' </summary>
    Private Sub frmCardPrinting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cn As Object = New OleDb.OleDbConnection, Cmd As OleDb.OleDbCommand
        Dim dtRd As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString : Cn.Open()
        MdiParent = MDIParent1

        Cmd = New OleDb.OleDbCommand("Select SessionCode From P_Session", Cn) : dtRd = Cmd.ExecuteReader
        Do While dtRd.Read
            cmbSessionCode.Items.Add(Trim(dtRd.GetByte(0)))
        Loop
        Cmd = Nothing : dtRd = Nothing

        ' Starts on the application's current session, so the list and the cards use it unless
        ' another is picked.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE) : lblSessionDesc.Text = G__CUR_SESSIONDESC : SessionCode = G__CUR_SESSIONCODE

        Cmd = New OleDb.OleDbCommand("Select FH_Code From P_FeeHeads", Cn) : dtRd = Cmd.ExecuteReader
        cmbFHCode.Items.Clear()
        Do While dtRd.Read
            cmbFHCode.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        Cmd = Nothing : dtRd = Nothing


        Cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course", Cn) : dtRd = Cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        Do While dtRd.Read
            cmbCourseCode.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        Cmd = Nothing : dtRd = Nothing

        Grid.Columns(0).Width = 50 : Grid.Columns(1).Width = 80 : Grid.Columns(2).Width = 100
        Grid.Columns(3).Width = 100 : Grid.Columns(4).Width = 200 : Grid.Columns(5).Width = 200

        Cn.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form and Enter moves focus as Tab does; other keys pass through unchanged.
    ''' </summary>
    Private Sub frmCardPrinting_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = vbKeyEscape Then 'if Escape Key is pressed
            Call ExitPoint() 'Exit
        ElseIf KeyAscii = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the description label and the SessionCode field in step with the chosen session; the
    ''' text converts implicitly to Byte.
    ''' </summary>
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text) : SessionCode = cmbSessionCode.Text
    End Sub

    Private Sub cmbFHCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFHCode.TextChanged
        txtHeadDescription.Text = GetFH_DescToFH_Code(cmbFHCode.Text)
    End Sub

    ''' <summary>
    ''' Reloads the parts of the chosen course; with a blank course the part list keeps its previous
    ''' items.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Cn As Object = New OleDb.OleDbConnection, Cmd As OleDb.OleDbCommand
        Dim dtRd As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString : Cn.Open()

        If Trim(cmbCourseCode.Text) <> "" Then
            Cmd = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))

            dtRd = Cmd.ExecuteReader
            cmbPart.Items.Clear()
            Do While dtRd.Read
                cmbPart.Items.Add(Trim(dtRd.GetString(0)))
            Loop
        End If

        Cn.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from students enrolled in the chosen session, narrowed by whichever of fee
    ''' head, registration range, course and part are filled in.
    ''' </summary>
    Private Sub cmdShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowList.Click
        Dim Cn As Object = New OleDb.OleDbConnection, Cmd As OleDb.OleDbCommand
        Dim dtRd As OleDb.OleDbDataReader
        Dim Count As Int32

        Cn.ConnectionString = ConString : Cn.Open()

        ' Begins with a space so each optional clause can be appended as And after the session
        ' condition.
        strCond = " "
        If Trim(cmbFHCode.Text) <> "" Then
            ' Ticked, the fee must be paid on a voucher of the chosen session; unticked, the
            ' voucher date must lie between dtFrom and dtTo inclusive. Either way only a positive
            ' deposited amount counts.
            If chkWithinSession.CheckState = CheckState.Checked Then
                strCond = strCond + " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher,P_FeeVoucherDetails Where FH_Code=? And SessionCode = " + cmbSessionCode.Text + " And Amt_Deposited > 0 And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type) "
            Else
                strCond = strCond + " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher,P_FeeVoucherDetails Where FH_Code=? And V_Date >=" + MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) + " And V_Date <=" + MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) + " And Amt_Deposited > 0 And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type) "
            End If
        End If

        ' A blank bound leaves that side open; with only From = 100, registration numbers of 100
        ' and above are kept.
        If Trim(txtRegNoFrom.Text) <> "" Then
            strCond = strCond + " And P_Student.Registration_No >=? "
        End If

        If Trim(txtRegNoTo.Text) <> "" Then
            strCond = strCond + " And P_Student.Registration_No<=? "
        End If

        If Trim(cmbCourseCode.Text) <> "" Then
            strCond = strCond + " And CourseCode=? "
        End If

        ' The part becomes its sequence number written into the text, so it adds no placeholder
        ' and no parameter.
        If Trim(cmbPart.Text) <> "" Then
            strCond = strCond + " And Part_Seq_No=" + CStr(GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)) + " "
        End If

        Cmd = New OleDb.OleDbCommand("Select P_Student.Registration_No,CourseCode,Part_Seq_No,StudentName,FatherName From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" + cmbSessionCode.Text + strCond, Cn)
        ' OleDb matches ? placeholders by position, so parameters follow the order the clauses
        ' were appended: fee head, From, To, course. With only From and course filled, strCond is
        ' " And ...>=? And CourseCode=? " and those two parameters follow in that order.
        If Trim(cmbFHCode.Text) <> "" Then
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
        End If
        If Trim(txtRegNoFrom.Text) <> "" Then
            ' Val reads the leading number of the text, so "120a" gives 120 and text without
            ' leading digits gives 0.
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@RegNoFrom", Val(txtRegNoFrom.Text)))
        End If
        If Trim(txtRegNoTo.Text) <> "" Then
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@RegNoTo", Val(txtRegNoTo.Text)))
        End If
        If Trim(cmbCourseCode.Text) <> "" Then
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        End If

        ' Setting RowCount to 0 makes each run replace the previous list; Count is both the insert
        ' position and the row index.
        dtRd = Cmd.ExecuteReader() : Count = 0 : Grid.RowCount = 0
        Do While dtRd.Read = True
            Grid.Rows.Insert(Count)
            ' Every listed student starts ticked. Column 0 is the tick the print routines test and
            ' column 1 the registration number they query by.
            Grid.Item(0, Count).Value = True
            Grid.Item(1, Count).Value = dtRd.GetInt64(0)
            Grid.Item(2, Count).Value = dtRd.GetString(1)
            ' Column 3 shows the part name looked up from course and sequence number, not the raw
            ' number.
            Grid.Item(3, Count).Value = GetPart(dtRd.GetString(1), dtRd.GetByte(2))
            Grid.Item(4, Count).Value = dtRd.GetString(3)
            Grid.Item(5, Count).Value = dtRd.GetString(4)
            Count = Count + 1
        Loop
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Sets every row's tick to match ChkAll, overriding ticks changed by hand.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        Dim i As Int32, Select_All As Boolean

        If ChkAll.CheckState = CheckState.Checked Then
            Select_All = True
        Else
            Select_All = False
        End If

        For i = 0 To Grid.RowCount - 1
            Grid.Item(0, i).Value = Select_All
        Next
    End Sub

    Private Sub cmdBusCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBusCard.Click
        CardType = 1 : Call PrintReport()
    End Sub

    ''' <summary>
    ''' Library cards (2) are drawn like identity cards (3), from their own layout.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' Any other CardType draws nothing on the page.
        If CardType = 1 Then
            Call PD_PrintBC(sender, e)
        ElseIf CardType = 3 Or CardType = 2 Then
            Call PD_PrintIC(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of bus cards, two across and up to five down, resuming at iRw. For each
    ''' ticked row it draws the stored top picture, the photo and each text field whose layout has a
    ''' non-blank ViewName, offset from the card's corner.
    ''' </summary>
    Private Sub PD_PrintBC(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Cn As Object, Cn_Img As Object
        ' Each ViewLayout gives one field's position, size, font and alignment on the Bus Card
        ' view; a blank ViewName leaves that field off the card.
        Dim vl_Bus As New ViewLayoutSetting.ViewLayout("Bus Card", "Registration No."), vl_SName As New ViewLayoutSetting.ViewLayout("Bus Card", "Student Name")
        Dim vl_FName As New ViewLayoutSetting.ViewLayout("Bus Card", "Father Name"), vl_CCode As New ViewLayoutSetting.ViewLayout("Bus Card", "Course Code")
        Dim vl_CName As New ViewLayoutSetting.ViewLayout("Bus Card", "Course Name"), vl_CPart As New ViewLayoutSetting.ViewLayout("Bus Card", "Course Part")
        Dim vl_ContactNo As New ViewLayoutSetting.ViewLayout("Bus Card", "Contact Numbers"), vl_BusStop As New ViewLayoutSetting.ViewLayout("Bus Card", "Bus Stop")
        Dim vl_SPhoto As New ViewLayoutSetting.ViewLayout("Bus Card", "Student Photo")

        Cn = New OleDb.OleDbConnection : Cn.ConnectionString = ConString : Cn.Open()
        ' Photos come from a separate image database, hence the second connection.
        Cn_Img = New OleDb.OleDbConnection : Cn_Img.ConnectionString = OfficeSysImageConString : Cn_Img.Open()

        MyTempFont = Nothing : MyTempFont = New Font("Times New Roman", 14, FontStyle.Bold, GraphicsUnit.Pixel)
        YCo_ordinate = e.MarginBounds.Top : LeftMarg = e.MarginBounds.Left
        ' Print-to-file needs both a path and the tick; the bitmap is six times the page size in
        ' each direction and starts white.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp = New Bitmap(e.PageBounds.Width * 6, e.PageBounds.Height * 6, e.Graphics)
            Gr = Graphics.FromImage(PrintBmp) : Gr.Clear(Color.White)
        Else
            Gr = e.Graphics
        End If

        ' Because iRw is a field, the loop picks up where the previous page event stopped;
        ' unticked rows are skipped without using a card slot.
        Do While iRw < Grid.RowCount
            If Grid.Item(0, iRw).Value = True Then
                Try
                    ' The background is drawn first so fields and photo land on top; a failure is
                    ' shown in a message but the card goes on.
                    cmd1 = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='BusCardTop'", Cn) : dtRd1 = cmd1.ExecuteReader
                    If dtRd1.Read Then
                        Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg, YCo_ordinate)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try : cmd1 = Nothing : dtRd1 = Nothing

                Try
                    ' Errors while loading the photo are ignored, so a student without a readable
                    ' photo still gets a card, just without it.
                    If Trim(vl_SPhoto.ViewName) <> "" Then
                        cmd1 = New OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where Registration_No=" + CStr(Grid.Item(1, iRw).Value) + " ", Cn_Img) : dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("PassportPhoto")), LeftMarg + vl_SPhoto.LeftPosition, YCo_ordinate + vl_SPhoto.TopPositon, vl_SPhoto.Width, vl_SPhoto.Height)
                        End If
                    End If
                Catch ex As Exception
                End Try : cmd1 = Nothing : dtRd1 = Nothing
                ' Details are read per student for the session in cmbSessionCode; if no row
                ' matches, the card has only its pictures but still takes its slot.
                cmd1 = New OleDb.OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName,Address,Location,City,State,PIN,Contact_No1,Contact_No2,Email,CourseCode,Part_Seq_No,P_StudentInPart.SessionCode,PartSection,HostelAlloted From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" + cmbSessionCode.Text + " And P_Student.Registration_No=" + CStr(Grid.Item(1, iRw).Value) + " ", Cn)
                dtRd1 = cmd1.ExecuteReader
                If dtRd1.Read = True Then
                    If Trim(vl_SName.ViewName) <> "" Then
                        Gr.DrawString(" " + Trim(dtRd1.Item("StudentName")), vl_SName.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_SName.LeftPosition, YCo_ordinate + vl_SName.TopPositon, vl_SName.Width, vl_SName.Height), vl_SName.Alignment)
                    End If
                    If Trim(vl_Bus.ViewName) <> "" Then
                        Gr.DrawString(" " & Grid.Item(1, iRw).Value, vl_Bus.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_Bus.LeftPosition, YCo_ordinate + vl_Bus.TopPositon, vl_Bus.Width, vl_Bus.Height), vl_Bus.Alignment)
                    End If
                    If Trim(vl_CCode.ViewName) <> "" Then
                        Gr.DrawString("  " + dtRd1.Item("CourseCode"), vl_CCode.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_CCode.LeftPosition, YCo_ordinate + vl_CCode.TopPositon, vl_CCode.Width, vl_CCode.Height), vl_CCode.Alignment)
                    End If
                    If Trim(vl_CPart.ViewName) <> "" Then
                        Gr.DrawString("  " + GetPart(dtRd1.Item("CourseCode"), dtRd1.Item("Part_Seq_No")), vl_CPart.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_CPart.LeftPosition, YCo_ordinate + vl_CPart.TopPositon, vl_CPart.Width, vl_CPart.Height), vl_CPart.Alignment)
                    End If
                    If Trim(vl_CName.ViewName) <> "" Then
                        Gr.DrawString("  " + GetCourseDescToCourseCode(dtRd1.Item("CourseCode")), vl_CName.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_CName.LeftPosition, YCo_ordinate + vl_CName.TopPositon, vl_CName.Width, vl_CName.Height), vl_CName.Alignment)
                    End If
                    If Trim(vl_FName.ViewName) <> "" Then
                        Gr.DrawString("  " + dtRd1.Item("FatherName"), vl_FName.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_FName.LeftPosition, YCo_ordinate + vl_FName.TopPositon, vl_FName.Width, vl_FName.Height), vl_FName.Alignment)
                    End If

                    If Trim(vl_BusStop.ViewName) <> "" Then
                        ' Ordinal 13 is P_StudentInPart.SessionCode in this column list, so adding
                        ' or reordering columns before it changes what is passed. A blank
                        ' transport point prints the student's Location instead.
                        TransPoint = GetTransportPointOfStudent(dtRd1.GetInt64(0), dtRd1.GetByte(13))
                        If Trim(TransPoint) = "" Then
                            Gr.DrawString("  " + Trim(dtRd1.Item("Location")), vl_BusStop.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_BusStop.LeftPosition, YCo_ordinate + vl_BusStop.TopPositon, vl_BusStop.Width, vl_BusStop.Height), vl_BusStop.Alignment)
                        Else
                            Gr.DrawString("  " + Trim(TransPoint), vl_BusStop.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_BusStop.LeftPosition, YCo_ordinate + vl_BusStop.TopPositon, vl_BusStop.Width, vl_BusStop.Height), vl_BusStop.Alignment)
                        End If
                    End If

                    If Trim(vl_ContactNo.ViewName) <> "" Then
                        Gr.DrawString("  " + Trim(dtRd1.Item("Contact_No1")) + "," + Trim(dtRd1.Item("Contact_No2")), vl_ContactNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_ContactNo.LeftPosition, YCo_ordinate + vl_ContactNo.TopPositon, vl_ContactNo.Width, vl_ContactNo.Height), vl_ContactNo.Alignment)
                    End If
                End If
                ' Moves to the next slot. With left margin 100, Wdth 315 and Gap 20, column 1
                ' starts at 100 and column 2 at 435; after column 2 the next row starts 190 + 20 =
                ' 210 lower, back at the margin.
                If iCol = 1 Then
                    iCol = 2 : LeftMarg = LeftMarg + Wdth + Gap
                Else : iCol = 1 : LeftMarg = e.MarginBounds.Left : YCo_ordinate = YCo_ordinate + Hight + Gap
                    ' After the fifth row the page holds 10 cards. The break is taken only if a
                    ' ticked row lies ahead, so no empty trailing page is requested; iRw is
                    ' advanced here because Exit Sub skips the increment at the loop's foot.
                    If iRow = 5 AndAlso TickedRowAfter(iRw + 1) Then
                        iRow = 1
                        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
                            ' Str puts a leading space before positive numbers, which Trim
                            ' removes: path "cards" gives cards1.png, cards2.png and so on, while
                            ' a name already ending in .png gives cards.png1.png.
                            PrintBmp.Save(Trim(lblPath.Text) + Trim(Str(Page)) + ".png") : Page = Page + 1 : Gr.Dispose() : PrintBmp.Dispose() : PrintBmp = Nothing : Gr = Nothing
                        End If
                        iRw = iRw + 1 : e.HasMorePages = True : Cn.Close() : Cn_Img.Close() : Exit Sub
                    Else : iRow = iRow + 1
                    End If
                End If
            End If
            iRw = iRw + 1
        Loop

        ' The last or only page is saved here; Page is not advanced since the run ends.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp.Save(Trim(lblPath.Text) + Trim(Str(Page)) + ".png") : Gr.Dispose() : PrintBmp.Dispose() : PrintBmp = Nothing : Gr = Nothing
        End If

        ' Resetting the counters lets a later run of the page events start again from the first
        ' row and page 1.
        iRw = 0 : iRow = 1 : iCol = 1 : Page = 1 : Cn.Close() : Cn_Img.Close()
    End Sub

    ''' <summary>
    ''' Draws one page of library or identity cards, three across and up to three down, like
    ''' PD_PrintBC but with the layout view chosen by CardType and extra fields for birth date,
    ''' address, transport and session.
    ''' </summary>
    Private Sub PD_PrintIC(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Cn As Object, Cn_Img As Object
        ' CardType 2 takes the Library Card layout and any other value here the Identity Card
        ' layout; both share this drawing code.
        Dim View As String = IIf(CardType = 2, "Library Card", "Identity Card")
        Dim vl_Bus As New ViewLayoutSetting.ViewLayout(View, "Registration No."), vl_SName As New ViewLayoutSetting.ViewLayout(View, "Student Name")
        Dim vl_FName As New ViewLayoutSetting.ViewLayout(View, "Father Name"), vl_CCode As New ViewLayoutSetting.ViewLayout(View, "Course Code")
        Dim vl_CName As New ViewLayoutSetting.ViewLayout(View, "Course Name"), vl_CPart As New ViewLayoutSetting.ViewLayout(View, "Course Part")
        Dim vl_ContactNo As New ViewLayoutSetting.ViewLayout(View, "Contact Numbers"), vl_Address As New ViewLayoutSetting.ViewLayout(View, "Address")
        Dim vl_DOB As New ViewLayoutSetting.ViewLayout(View, "Date of Birth"), vl_Bus_Stop As New ViewLayoutSetting.ViewLayout(View, "Transport")
        Dim vl_SPhoto As New ViewLayoutSetting.ViewLayout(View, "Student Photo"), vl_Session As New ViewLayoutSetting.ViewLayout(View, "Session")

        Cn = New OleDb.OleDbConnection : Cn.ConnectionString = ConString : Cn.Open()
        Cn_Img = New OleDb.OleDbConnection : Cn_Img.ConnectionString = OfficeSysImageConString : Cn_Img.Open()

        MyTempFont = Nothing : MyTempFont = New Font("Times New Roman", 14, FontStyle.Bold, GraphicsUnit.Pixel)
        YCo_ordinate = e.MarginBounds.Top
        LeftMarg = e.MarginBounds.Left

        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp = New Bitmap(e.PageBounds.Width * 6, e.PageBounds.Height * 6, e.Graphics)
            Gr = Graphics.FromImage(PrintBmp) : Gr.Clear(Color.White)
        Else : Gr = e.Graphics
        End If

        Do While iRw < Grid.RowCount

            If Grid.Item(0, iRw).Value = True Then
                Try
                    ' Both card types draw the same stored I_Card background; only their field
                    ' layouts differ.
                    cmd1 = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='I_Card'", Cn) : dtRd1 = cmd1.ExecuteReader
                    If dtRd1.Read Then
                        Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg, YCo_ordinate)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try : cmd1 = Nothing : dtRd1 = Nothing

                Try
                    If Trim(vl_SPhoto.ViewName) <> "" Then
                        cmd1 = New OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where Registration_No=" + CStr(Grid.Item(1, iRw).Value) + " ", Cn_Img) : dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("PassportPhoto")), LeftMarg + vl_SPhoto.LeftPosition, YCo_ordinate + vl_SPhoto.TopPositon, vl_SPhoto.Width, vl_SPhoto.Height)
                        End If
                    End If
                Catch ex As Exception
                End Try : cmd1 = Nothing : dtRd1 = Nothing
                ' DOB at ordinal 2 shifts SessionCode to ordinal 14, where the transport lookup
                ' reads it.
                cmd1 = New OleDb.OleDbCommand("Select P_Student.Registration_No,StudentName,DOB,FatherName,Address,Location,City,State,PIN,Contact_No1,Contact_No2,Email,CourseCode,Part_Seq_No,P_StudentInPart.SessionCode,PartSection,HostelAlloted From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" + cmbSessionCode.Text + " And P_Student.Registration_No=" + CStr(Grid.Item(1, iRw).Value) + " ", Cn)
                dtRd1 = cmd1.ExecuteReader
                If dtRd1.Read = True Then
                    If Trim(vl_SName.ViewName) <> "" Then
                        ' The name is printed in upper case on these cards.
                        Gr.DrawString(UCase(Trim(dtRd1.Item("StudentName"))), vl_SName.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_SName.LeftPosition, YCo_ordinate + vl_SName.TopPositon, vl_SName.Width, vl_SName.Height), vl_SName.Alignment)
                    End If
                    If Trim(vl_Bus.ViewName) <> "" Then
                        Gr.DrawString(" " & Grid.Item(1, iRw).Value, vl_Bus.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_Bus.LeftPosition, YCo_ordinate + vl_Bus.TopPositon, vl_Bus.Width, vl_Bus.Height), vl_Bus.Alignment)
                    End If
                    If Trim(vl_CCode.ViewName) <> "" Then
                        Gr.DrawString("  " + dtRd1.Item("CourseCode"), vl_CCode.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_CCode.LeftPosition, YCo_ordinate + vl_CCode.TopPositon, vl_CCode.Width, vl_CCode.Height), vl_CCode.Alignment)
                    End If
                    If Trim(vl_CPart.ViewName) <> "" Then
                        Gr.DrawString("  " + GetPart(dtRd1.Item("CourseCode"), dtRd1.Item("Part_Seq_No")), vl_CPart.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_CPart.LeftPosition, YCo_ordinate + vl_CPart.TopPositon, vl_CPart.Width, vl_CPart.Height), vl_CPart.Alignment)
                    End If
                    If Trim(vl_CName.ViewName) <> "" Then
                        Gr.DrawString("  " + GetCourseDescToCourseCode(dtRd1.Item("CourseCode")), vl_CName.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_CName.LeftPosition, YCo_ordinate + vl_CName.TopPositon, vl_CName.Width, vl_CName.Height), vl_CName.Alignment)
                    End If
                    If Trim(vl_FName.ViewName) <> "" Then
                        Gr.DrawString("  " + dtRd1.Item("FatherName"), vl_FName.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_FName.LeftPosition, YCo_ordinate + vl_FName.TopPositon, vl_FName.Width, vl_FName.Height), vl_FName.Alignment)
                    End If

                    If Trim(vl_ContactNo.ViewName) <> "" Then
                        Gr.DrawString("  " + Trim(dtRd1.Item("Contact_No1")) + "," + Trim(dtRd1.Item("Contact_No2")), vl_ContactNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_ContactNo.LeftPosition, YCo_ordinate + vl_ContactNo.TopPositon, vl_ContactNo.Width, vl_ContactNo.Height), vl_ContactNo.Alignment)
                    End If
                    If Trim(vl_DOB.ViewName) <> "" Then
                        ' Shown as day, short month name and four-digit year.
                        Gr.DrawString("  " + Format(dtRd1.Item("DOB"), "dd-MMM-yyyy"), vl_DOB.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_DOB.LeftPosition, YCo_ordinate + vl_DOB.TopPositon, vl_DOB.Width, vl_DOB.Height), vl_DOB.Alignment)
                    End If
                    If Trim(vl_Address.ViewName) <> "" Then
                        ' Address, City and State are joined with comma and space.
                        Gr.DrawString("  " + Trim(dtRd1.Item("Address")) + ", " + Trim(dtRd1.Item("City")) + ", " + Trim(dtRd1.Item("State")), vl_Address.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_Address.LeftPosition, YCo_ordinate + vl_Address.TopPositon, vl_Address.Width, vl_Address.Height), vl_Address.Alignment)
                    End If
                    If Trim(vl_Bus_Stop.ViewName) <> "" Then
                        ' Here the transport ID is printed rather than the stop, with N/A when
                        ' none is found.
                        TransPoint = GetTransportIDOfStudent(dtRd1.GetInt64(0), dtRd1.GetByte(14))
                        If Trim(TransPoint) = "" Then
                            Gr.DrawString("  N/A", vl_Bus_Stop.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_Bus_Stop.LeftPosition, YCo_ordinate + vl_Bus_Stop.TopPositon, vl_Bus_Stop.Width, vl_Bus_Stop.Height), vl_Bus_Stop.Alignment)
                        Else
                            Gr.DrawString("  " + Trim(TransPoint), vl_Bus_Stop.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_Bus_Stop.LeftPosition, YCo_ordinate + vl_Bus_Stop.TopPositon, vl_Bus_Stop.Width, vl_Bus_Stop.Height), vl_Bus_Stop.Alignment)
                        End If
                    End If
                    If Trim(vl_Session.ViewName) <> "" Then
                        ' Prints the description of the session chosen in cmbSessionCode.
                        Gr.DrawString(Trim(GetSessionDesciption(cmbSessionCode.Text)), vl_Session.fntFont, Brushes.Black, New RectangleF(LeftMarg + vl_Session.LeftPosition, YCo_ordinate + vl_Session.TopPositon, vl_Session.Width, vl_Session.Height), vl_Session.Alignment)
                    End If
                End If
                ' Three columns: with left margin 80, Wdth 210 and Gap 20 the cards start at 80,
                ' 310 and 540, and each new row is 340 + 20 = 360 lower.
                If iCol = 1 Then
                    iCol = 2 : LeftMarg = LeftMarg + Wdth + Gap
                ElseIf iCol = 2 Then
                    iCol = 3 : LeftMarg = LeftMarg + Wdth + Gap
                Else
                    iCol = 1 : LeftMarg = e.MarginBounds.Left : YCo_ordinate = YCo_ordinate + Hight + Gap
                    ' Three rows fill the page with nine cards; the break follows the same rules
                    ' as in the bus-card routine.
                    If iRow = 3 AndAlso TickedRowAfter(iRw + 1) Then
                        iRow = 1
                        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
                            PrintBmp.Save(Trim(lblPath.Text) + Trim(Str(Page)) + ".png")
                            Page = Page + 1
                            Gr.Dispose()
                            PrintBmp.Dispose()
                            PrintBmp = Nothing
                            Gr = Nothing
                        End If
                        iRw = iRw + 1
                        e.HasMorePages = True

                        Cn.Close() : Cn_Img.Close() : Exit Sub
                    Else
                        iRow = iRow + 1
                    End If
                End If
            End If
            iRw = iRw + 1
        Loop

        ' The last or only page is saved here without advancing Page.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp.Save(Trim(lblPath.Text) + Trim(Str(Page)) + ".png")
            Gr.Dispose()
            PrintBmp.Dispose()
            PrintBmp = Nothing
            Gr = Nothing

        End If

        ' Resetting lets a later run begin again at the first grid row.
        iRw = 0 : iRow = 1 : iCol = 1 : Page = 1
        Cn.Close() : Cn_Img.Close()
    End Sub

    ''' <summary>
    ''' Checks the file target, sets margins, paper, font and card geometry for CardType, resets the
    ''' paging counters and shows PD through PP; the page events do the drawing.
    ''' </summary>
    Private Sub PrintReport()
        ' In print-to-file mode a path is required, so focus moves to the folder button.
        If Trim(lblPath.Text) = "" And chkPrintToFile.Checked = True Then
            MsgBox("Must select the file in which you want to print.", MsgBoxStyle.Critical)
            cmdInFolder.Focus()
            Exit Sub
        End If

        RightAline.Alignment = StringAlignment.Far
        CenterAline.Alignment = StringAlignment.Center
        sf.FormatFlags = StringFormatFlags.LineLimit
        sf.Trimming = StringTrimming.Word
        If CardType = 1 Then
            PD.DefaultPageSettings.Margins.Left = 100
            PD.DefaultPageSettings.Margins.Top = 30
            PD.DefaultPageSettings.Margins.Bottom = 10

            ' PaperSize takes hundredths of an inch, so 850 by 1100 is 8.5 by 11 inches. Five
            ' bus-card rows from a top of 30 end at 30 + 4 × 210 + 190 = 1060.
            PD.DefaultPageSettings.PaperSize = New PaperSize("FullPage", 850, 1100)

            MyFont = Nothing
            MyFont = New Font("Times New Roman", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            Wdth = 315 : Hight = 190 : Gap = 20
            ' Counters restart so each new run begins with the first grid row and page 1.
            iRw = 0 : iRow = 1 : iCol = 1 : Page = 1
        ElseIf CardType = 3 Or CardType = 2 Then
            PD.DefaultPageSettings.Margins.Left = 80
            PD.DefaultPageSettings.Margins.Top = 10
            PD.DefaultPageSettings.Margins.Bottom = 10

            PD.DefaultPageSettings.PaperSize = New PaperSize("FullPage", 850, 1100)

            MyFont = Nothing
            MyFont = New Font("Times New Roman", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Three rows from a top of 10 end at 10 + 2 × 360 + 340 = 1070; three columns from 80
            ' end at 540 + 210 = 750.
            Wdth = 210 : Hight = 340 : Gap = 20
            iRw = 0 : iRow = 1 : iCol = 1 : Page = 1
        End If
        PP.Document = PD
        PP.ShowDialog()

    End Sub

    Private Sub cmdInFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInFolder.Click
        ' The chosen name is used as a prefix: the page number and .png are appended when pages
        ' are saved.
        SaveFileDialog1.ShowDialog()
        lblPath.Text = SaveFileDialog1.FileName
    End Sub

    Private Sub cmdIdentityCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIdentityCard.Click
        CardType = 3 : Call PrintReport()
    End Sub

    ''' <summary>
    ''' True if any row from Row to the end of the grid is ticked; a start past the last row gives
    ''' False. The print routines use it to decide whether another page is needed.
    ''' </summary>
    Private Function TickedRowAfter(ByVal Row As Integer) As Boolean
        Dim i As Integer
        For i = Row To Grid.RowCount - 1
            If Grid.Item(0, i).Value = True Then Return True
        Next
        Return False
    End Function

    Private Sub cmLibraryCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmLibraryCard.Click
        CardType = 2 : Call PrintReport()
    End Sub

End Class
