' Fills the shared DBH_* lookup arrays with distinct values for the admission and voucher forms,
' draws one bank challan onto a print page, and looks up the part sequence number of a subject.
' Each method opens its own OleDb connection from ConString and closes it before it returns. The
' two fill routines share the module-level counter DBH_indx and reset it to 1 before each list, so
' every array is filled from index 1 upward. PD_PrintChallan takes the PrintPage event args, reads
' one P_BankChalan row, paints a stored background picture, and then draws every field three times
' across the page at fixed horizontal offsets.
Imports ADODB

Partial Module DatabaseLibrary

    ''' <summary>
    ''' Loads eleven lookup lists, one query after another on a single connection, with each reader
    ''' closed before the next command runs. The connection is opened before the Try, so only
    ''' failures after Open reach the Finally that closes it.
    ''' </summary>
    Public Sub setDBHindsForAdmition()
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.open()
        Dim rst As OleDb.OleDbDataReader
        Try
        ' DBH_indx starts at 1 and ReDim Preserve grows the array by one slot per stored row.
        ' Three rows give an upper bound of 3 with values in slots 1 to 3, and slot 0 is never
        ' written. If a query returns no usable rows, the array is never redimensioned and keeps
        ' whatever it held before.
        DBH_indx = 1
        Dim cmd2 As New OleDb.OleDbCommand("Select Distinct Location From P_Student Order By Location", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            ' A null row is skipped without advancing DBH_indx, so the stored values stay
            ' contiguous.
            If rst.IsDBNull(0) Then Continue Do
            ReDim Preserve DBH_Locations(DBH_indx)
            ' Distinct is applied by the database before Trim, so two values that differ only by
            ' surrounding spaces both end up in the array as equal strings.
            DBH_Locations(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        cmd2 = New OleDb.OleDbCommand("Select Distinct City From P_Student Order By City", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            If rst.IsDBNull(0) Then Continue Do
            ReDim Preserve DBH_City(DBH_indx)
            DBH_City(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        ' There is no null check in this loop, so every State value must be non-null for this list
        ' and the ones after it to load.
        cmd2 = New OleDb.OleDbCommand("Select Distinct State From P_States Order By State", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            ReDim Preserve DBH_State(DBH_indx)
            DBH_State(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        ' There is no Order By here, so the list keeps whatever order the database returns.
        cmd2 = New OleDb.OleDbCommand("Select Distinct Citizenship From P_Student", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            If rst.IsDBNull(0) Then Continue Do
            ReDim Preserve DBH_Citizenship(DBH_indx)
            DBH_Citizenship(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        cmd2 = New OleDb.OleDbCommand("Select Distinct Religion From P_Student", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            If rst.IsDBNull(0) Then Continue Do
            ReDim Preserve DBH_Religion(DBH_indx)
            DBH_Religion(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        ' Only categories flagged Active='Y' are listed, and GetString requires CategoryName to be
        ' non-null.
        cmd2 = New OleDb.OleDbCommand("Select Distinct CategoryName From P_Category Where Active='Y'", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            ReDim Preserve DBH_Category(DBH_indx)
            DBH_Category(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        cmd2 = New OleDb.OleDbCommand("Select Distinct PreviousSchool From P_DSSInfoOfStudent", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            If rst.IsDBNull(0) Then Continue Do
            ReDim Preserve DBH_Preschool(DBH_indx)
            DBH_Preschool(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        cmd2 = New OleDb.OleDbCommand("Select FormTypeDesc From P_FormType Where Active='Y'", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            ReDim Preserve DBH_FormTypeDesc(DBH_indx)
            DBH_FormTypeDesc(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        cmd2 = New OleDb.OleDbCommand("Select SessionCode From P_Session", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            ReDim Preserve DBH_SessionCode(DBH_indx)
            ' GetByte requires SessionCode to be a byte-sized column. Trim turns the byte into its
            ' text form before it is stored.
            DBH_SessionCode(DBH_indx) = Trim(rst.GetByte(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        cmd2 = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y' Order By CourseCode", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            ReDim Preserve DBH_CourseCode(DBH_indx)
            DBH_CourseCode(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        ' Same pattern as Location and City: nulls are skipped and values are sorted by the
        ' database before trimming.
        cmd2 = New OleDb.OleDbCommand("Select Distinct StudCast From P_Student Order By StudCast", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            If rst.IsDBNull(0) Then Continue Do
            ReDim Preserve DBH_StudCast(DBH_indx)
            DBH_StudCast(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing
        cmd2 = Nothing

        rst = Nothing
        Finally
        ' The Finally closes the connection whether the loads finish or one of the reads throws
        ' part way through.
        cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads bank names and in-favour-of names from P_ChequeDDInfo with the same grow-by-one
    ''' filling from index 1. Neither loop checks for nulls, so both columns must hold non-null
    ''' values. There is no Try block, so nothing here runs a cleanup step if a read throws.
    ''' </summary>
    Public Sub setDBHindsForVouchers()
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.open()
        Dim rst As OleDb.OleDbDataReader

        DBH_indx = 1
        Dim cmd2 As New OleDb.OleDbCommand("Select Distinct BankName From P_ChequeDDInfo Order By BankName", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            ReDim Preserve DBH_BankName(DBH_indx)
            DBH_BankName(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        rst.Close()
        cmd2 = Nothing

        DBH_indx = 1
        cmd2 = New OleDb.OleDbCommand("Select Distinct InFavorOf From P_ChequeDDInfo Order By InFavorOf", cn)
        rst = cmd2.ExecuteReader
        Do While rst.Read
            ReDim Preserve DBH_InFevourOf(DBH_indx)
            DBH_InFevourOf(DBH_indx) = Trim(rst.GetString(0))
            DBH_indx = DBH_indx + 1
        Loop
        cmd2 = Nothing

        cmd2 = Nothing

        rst = Nothing
        cn.Close()

    End Sub

    ''' <summary>
    ''' ChalanNo is a Long that is concatenated straight into the SQL, so only digits and an
    ''' optional minus sign reach the query text. sender is not used.
    ''' </summary>
    Public Sub PD_PrintChallan(ByRef sender As System.Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal ChalanNo As Long)
        Dim AddJustify As StringFormat = New StringFormat
        AddJustify.Alignment = StringAlignment.Near
        Dim AddJustifyCenter As StringFormat = New StringFormat
        AddJustifyCenter.Alignment = StringAlignment.Center

        Dim CenterSpacing, MarginSpacing As Single

        Dim cn = New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        Dim FontVerdana15Pixel As Font = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim FontVerdana18Pixel As Font = New Font("Verdana", 18, FontStyle.Bold, GraphicsUnit.Pixel)
        Dim FontVerdana10Pixel As Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Pixel)
        Try
        Dim rsp As OleDb.OleDbDataReader
        Dim cmdp As OleDb.OleDbCommand
        Dim rs As OleDb.OleDbDataReader
        Dim cmd As OleDb.OleDbCommand
        Dim cmdSub1, cmdSub2, PrintString As String
        Dim l_r, t_r As Single

        ' l_r stays fixed at the left margin. t_r is the running baseline, and after each row it
        ' moves down by the height of the font that row used.
        l_r = e.MarginBounds.Left
        t_r = e.MarginBounds.Top

        ' The three copies are drawn at offsets 0, 280 and 560 from the left margin. For example,
        ' a left margin of 100 places the columns at 100, 380 and 660, and each titled rectangle
        ' is 275 wide, which leaves a 5-unit gap between columns.
        CenterSpacing = 280.0
        MarginSpacing = 560.0

        cmd = New OleDb.OleDbCommand("Select ChalanNo,Chalan_Date,V_Type,FinYearCode,SessionCode,Registration_No,CourseCode,CourseName,Part_Seq_No,PartName,StudentName,FatherName,DOB,Installment_no,Installment_noTo,ChalanAmount,AmountInWord,VoucherName,SessionName,PayStatus,Remark,UserCode " & _
                                        "From P_BankChalan Where ChalanNo=" & ChalanNo & " ", cn)
        rs = cmd.ExecuteReader
        ' If no challan has this number, nothing is drawn and the page stays blank.
        If rs.Read Then
            Try
                ' A missing or unreadable background is reported in a message box and printing
                ' continues without it.
                cmdp = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='ChallanBG'", cn)
                rsp = cmdp.ExecuteReader
                If rsp.Read Then
                    ' The background is stretched from the page origin to the full paper size. It
                    ' is drawn before any text so the text sits on top of it.
                    e.Graphics.DrawImage(GetImageFromRawdata(rsp.Item("Picture")), 0, 0, e.PageSettings.PaperSize.Width, e.PageSettings.PaperSize.Height)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            cmdp = Nothing
            rsp = Nothing
            ' Column indexes follow the SELECT list: 17 is VoucherName and 18 is SessionName, so
            ' the "Session Code" row shows the session name.
            e.Graphics.DrawString("Challan for " & Trim(rs.GetString(17)), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            e.Graphics.DrawString("Challan for " & Trim(rs.GetString(17)), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r + CenterSpacing, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            e.Graphics.DrawString("Challan for " & Trim(rs.GetString(17)), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r + MarginSpacing, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            e.Graphics.DrawString("Session Code: " & Trim(rs.GetString(18)), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            e.Graphics.DrawString("Session Code: " & Trim(rs.GetString(18)), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r + CenterSpacing, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            e.Graphics.DrawString("Session Code: " & Trim(rs.GetString(18)), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r + MarginSpacing, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            ' Indexes 13 and 14 are Installment_no and Installment_noTo, read with GetByte, so
            ' both columns must be byte-sized and non-null.
            e.Graphics.DrawString("From Inst. No: " & rs.GetByte(13) & " To " & rs.GetByte(14), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            e.Graphics.DrawString("From Inst. No: " & rs.GetByte(13) & " To " & rs.GetByte(14), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r + CenterSpacing, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            e.Graphics.DrawString("From Inst. No: " & rs.GetByte(13) & " To " & rs.GetByte(14), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r + MarginSpacing, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustifyCenter)
            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================", FontVerdana15Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("=====================", FontVerdana15Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("=====================", FontVerdana15Pixel, Brushes.Black, l_r + MarginSpacing, t_r)
            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)

            ' Index 0 is ChalanNo, drawn in the bold 18-pixel font, so the step that follows uses
            ' that font's height instead of the 15-pixel one.
            e.Graphics.DrawString("Challan No: " & rs.GetInt64(0), FontVerdana18Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Challan No: " & rs.GetInt64(0), FontVerdana18Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Challan No: " & rs.GetInt64(0), FontVerdana18Pixel, Brushes.Black, l_r + MarginSpacing, t_r)
            t_r = t_r + FontVerdana18Pixel.GetHeight(e.Graphics)
            ' The date is built from its parts with no padding. The fifth day of the third month
            ' prints as 5/3/ followed by the year, regardless of the machine's culture settings.
            e.Graphics.DrawString("Challan Date: " & rs.GetDateTime(1).Day & "/" & rs.GetDateTime(1).Month & "/" & rs.GetDateTime(1).Year, FontVerdana15Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Challan Date: " & rs.GetDateTime(1).Day & "/" & rs.GetDateTime(1).Month & "/" & rs.GetDateTime(1).Year, FontVerdana15Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Challan Date: " & rs.GetDateTime(1).Day & "/" & rs.GetDateTime(1).Month & "/" & rs.GetDateTime(1).Year, FontVerdana15Pixel, Brushes.Black, l_r + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            ' Index 5 is Registration_No as Int64. The same value is reused further down to look
            ' up the chosen subjects.
            e.Graphics.DrawString("Reg. No.: " & rs.GetInt64(5), FontVerdana18Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Reg. No.: " & rs.GetInt64(5), FontVerdana18Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Reg. No.: " & rs.GetInt64(5), FontVerdana18Pixel, Brushes.Black, l_r + MarginSpacing, t_r)
            t_r = t_r + FontVerdana18Pixel.GetHeight(e.Graphics)

            e.Graphics.DrawString("Student's Name: ", FontVerdana15Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Student's Name: ", FontVerdana15Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Student's Name: ", FontVerdana15Pixel, Brushes.Black, l_r + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            ' Values are drawn 20 units right of their label and one line below it. Index 10 is
            ' StudentName, shown in the larger bold font.
            e.Graphics.DrawString(rs.GetString(10), FontVerdana18Pixel, Brushes.Black, l_r + 20, t_r)
            e.Graphics.DrawString(rs.GetString(10), FontVerdana18Pixel, Brushes.Black, l_r + 20 + CenterSpacing, t_r)
            e.Graphics.DrawString(rs.GetString(10), FontVerdana18Pixel, Brushes.Black, l_r + 20 + MarginSpacing, t_r)

            t_r = t_r + FontVerdana18Pixel.GetHeight(e.Graphics)
            e.Graphics.DrawString("Course: ", FontVerdana15Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Course: ", FontVerdana15Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Course: ", FontVerdana15Pixel, Brushes.Black, l_r + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            ' Index 7 is CourseName. CourseCode at index 6 is only used later, for the
            ' subject-printing check.
            e.Graphics.DrawString(rs.GetString(7), FontVerdana15Pixel, Brushes.Black, l_r + 20, t_r)
            e.Graphics.DrawString(rs.GetString(7), FontVerdana15Pixel, Brushes.Black, l_r + 20 + CenterSpacing, t_r)
            e.Graphics.DrawString(rs.GetString(7), FontVerdana15Pixel, Brushes.Black, l_r + 20 + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            ' Index 9 is PartName.
            e.Graphics.DrawString("Part: " & rs.GetString(9), FontVerdana15Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Part: " & rs.GetString(9), FontVerdana15Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Part: " & rs.GetString(9), FontVerdana15Pixel, Brushes.Black, l_r + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            e.Graphics.DrawString("Father's Name: ", FontVerdana15Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Father's Name: ", FontVerdana15Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Father's Name: ", FontVerdana15Pixel, Brushes.Black, l_r + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            ' Index 11 is FatherName.
            e.Graphics.DrawString(rs.GetString(11), FontVerdana15Pixel, Brushes.Black, l_r + 20, t_r)
            e.Graphics.DrawString(rs.GetString(11), FontVerdana15Pixel, Brushes.Black, l_r + 20 + CenterSpacing, t_r)
            e.Graphics.DrawString(rs.GetString(11), FontVerdana15Pixel, Brushes.Black, l_r + 20 + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================", FontVerdana15Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("=====================", FontVerdana15Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("=====================", FontVerdana15Pixel, Brushes.Black, l_r + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            ' Index 15 is ChalanAmount read as Double and converted with default formatting. 1500
            ' prints as "1500" and 1500.5 as "1500.5", with no fixed decimal places.
            e.Graphics.DrawString("Amount Rs.: " & rs.GetDouble(15), FontVerdana18Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Amount Rs.: " & rs.GetDouble(15), FontVerdana18Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Amount Rs.: " & rs.GetDouble(15), FontVerdana18Pixel, Brushes.Black, l_r + MarginSpacing, t_r)

            t_r = t_r + FontVerdana18Pixel.GetHeight(e.Graphics)
            e.Graphics.DrawString("Amount In Words: ", FontVerdana15Pixel, Brushes.Black, l_r, t_r)
            e.Graphics.DrawString("Amount In Words: ", FontVerdana15Pixel, Brushes.Black, l_r + CenterSpacing, t_r)
            e.Graphics.DrawString("Amount In Words: ", FontVerdana15Pixel, Brushes.Black, l_r + MarginSpacing, t_r)

            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            ' Index 16 is AmountInWord, left-aligned in a rectangle two lines high so long wording
            ' can wrap. The two advances after it clear both lines.
            e.Graphics.DrawString(rs.GetString(16), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustify)
            e.Graphics.DrawString(rs.GetString(16), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r + CenterSpacing, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustify)
            e.Graphics.DrawString(rs.GetString(16), FontVerdana15Pixel, Brushes.Black, New RectangleF(l_r + MarginSpacing, t_r, 275, FontVerdana15Pixel.GetHeight(e.Graphics) * 2), AddJustify)
            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            'Add Subjects for printing on Bank Voucher
            If IsPrintSubjectsOnVoucher(rs.GetString(6), rs.GetByte(8)) Then
                ' Part number p is mapped to semesters 2p-1 and 2p, so Part_Seq_No 2 asks for the
                ' subjects of semesters 3 and 4 for this registration number.
                cmdSub1 = getSubjectListChoosen(rs.GetInt64(5), rs.GetByte(8), (rs.GetByte(8) * 2) - 1)
                cmdSub2 = getSubjectListChoosen(rs.GetInt64(5), rs.GetByte(8), (rs.GetByte(8) * 2))
                ' When both semester lists come back blank, the lookup is repeated with semester 0
                ' and labelled by part, for example "Part-2:" followed by that list. Otherwise two
                ' SEM lines are printed.
                If Trim(cmdSub1) = "" And Trim(cmdSub2) = "" Then
                    cmdSub1 = getSubjectListChoosen(rs.GetInt64(5), rs.GetByte(8), 0)
                    PrintString = "Part-" & rs.GetByte(8) & ":" & cmdSub1
                Else
                    PrintString = "SEM-" & ((rs.GetByte(8) * 2) - 1) & ":" & cmdSub1 & vbNewLine & "SEM-" & (rs.GetByte(8) * 2) & ":" & cmdSub2
                End If
                ' Subjects go only on the left and centre copies, not on the third. They use the
                ' 10-pixel font in a rectangle 265 wide and five 15-pixel lines tall, but t_r
                ' advances by only two lines because nothing is drawn after them.
                e.Graphics.DrawString("Subjects: " & Trim(PrintString), FontVerdana10Pixel, Brushes.Black, New RectangleF(l_r, t_r, 265, FontVerdana15Pixel.GetHeight(e.Graphics) * 5), AddJustify)
                e.Graphics.DrawString("Subjects: " & Trim(PrintString), FontVerdana10Pixel, Brushes.Black, New RectangleF(l_r + CenterSpacing, t_r, 265, FontVerdana15Pixel.GetHeight(e.Graphics) * 5), AddJustify)
                t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
                t_r = t_r + FontVerdana15Pixel.GetHeight(e.Graphics)
            End If
        End If
        cmd = Nothing
        rs = Nothing
        Finally
        ' The fonts and string formats are created on every call, so they are disposed here
        ' together with closing the connection, whether or not the drawing threw.
        cn.Close()
        FontVerdana15Pixel.Dispose()
        FontVerdana18Pixel.Dispose()
        FontVerdana10Pixel.Dispose()
        AddJustify.Dispose()
        AddJustifyCenter.Dispose()
        FontVerdana15Pixel = Nothing
        FontVerdana18Pixel = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns the Part_Seq_No of the first P_Course_Subject row read for the subject code, or 0
    ''' when there is none. If the code appears in several rows, the query sets no order, so which
    ''' row's value comes back is up to the database.
    ''' </summary>
    Public Function GetPartSeqNoToSubjectCode(ByVal SubjectCode As String) As Byte
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.open()

        ' OleDb binds ? placeholders by position, so the "@SubjectCode" name only labels the
        ' single parameter.
        Dim cmd As New OleDb.OleDbCommand("Select Part_Seq_No From P_Course_Subject Where SubjectCode=?", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", SubjectCode))
        Dim rst As OleDb.OleDbDataReader
        rst = cmd.ExecuteReader
        ' 0 is the result whenever no row matches, so callers cannot tell a missing subject from a
        ' stored part number of 0.
        GetPartSeqNoToSubjectCode = 0
        If rst.Read Then
            GetPartSeqNoToSubjectCode = rst.GetByte(0)
        End If

        cn.Close()
    End Function
    Partial Public Class PermissionOnCCC
    End Class

End Module
