Option Explicit On 
Imports ADODB
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.VisualBasic

Module CommonLibrary
    Public Const CodeStr As String = " ~ "
    Public ISLOAD As Boolean
    Public Const YES As Int16 = 1, NO As Int16 = 0, GC__PREVIEW As Int16 = 3, GC__DIRECTONPRINTER As Int16 = 4, GC__EXIT As Int16 = 5, ESCAPE As Int16 = 2
    Public MYQUIT As Byte
    Public Const NOOFMENUITEM As Int16 = 15, FIXEDACCOUNTGROUP As Int16 = 31
    'License Detail
    Public USEANDTHROW As String, Tmp__USEANDTHROW2 As String
    Public G__COMPANYNAME As String
    Public G__COMPANYADDRESSLINE1 As String
    Public G__COMPANYADDRESSLINE2 As String
    Public G__NOOFUSERS As Integer
    Public G__EXPDATE As Date
    Public G__ISDEMOSTR As String
    Public G__CREATEDATE As Date
    Public G__CREATEHOUR As Integer
    Public Const GC__PRODUCTCODE As String = "Pay-v1.0"
    Public G__PRODUCTCODE As String
    Public G__LICENSENUMBER As String
    Public Const G__CSTNO As String = "XX1234567 DT 01-01-2000"
    Public Const G__LSTNO As String = "XX1234567 DT 01-01-2000"
    Public Const G__PANNO As String = "XX1234567 DT 01-01-2000"
    Public G__PHONENUMBEROFFICE As String
    Public G__PHONENUMBERRESIDENT As String
    'Session Detail
    Public G__SESSIONGROUPDESCRIPTION As String
    Public G__CURRENT_UID As String
    Public G__CURRENT_UNAME As String
    Public G__CURRENT_UTYPE As String
    Public G__CUR_DATE As Date
    Public G__ADMIN_LOCK_DATE As Date
    Public G__CUR_DATE_POLICY As String
    Public G__VOUCHER_DATE_POLICY As String
    Public G__VOUCHER_NUMBER_POLICY As String
    Public G__DESKTOPIMAGEFILE As String
    Public G__XXdi As Integer
    Public G__YYdi As Integer
    Public G__SHOWPRINTPREVIEW As String
    Public G__tmpDATE1 As Date
    Public G__PAYARREARTYPE As String

    Public G__DATABASE_ENV As Byte
    Public Enum Mode
        SignedInt = 1
        Unsignedint = 2
        SignedFloat = 3
        UnsignedFloat = 4
    End Enum
    Public Enum CharMode
        Alphabetic = 0
        AlphaNumeric = 1
    End Enum
    Public G__SHOWCOVERPAGE As String
    Public Const GC__MSACCESS As Int16 = 1, GC__MSSQLSERVER As Int16 = 2

    Public Class PrintReport
        Private Shadows sf As StringFormat = StringFormat.GenericTypographic
        Public Shadows CurLine As Single
        Private CurCol As Single
        Private StartCol As Single
        Private ColGap As Single
        Private LineGap As Single
        Private CurLineWidth As Single
        Private actual As New SizeF
        Public Sub New()
            sf.FormatFlags = StringFormatFlags.LineLimit
            sf.Trimming = StringTrimming.Word
            CurLineWidth = 0
            LineGap = 0
            ColGap = 0
        End Sub
        Public Sub StartPrintFrom(ByVal x_Start As Single, ByVal y_Start As Single)
            CurLine = y_Start
            CurCol = x_Start
            StartCol = x_Start
            CurLineWidth = 0
        End Sub
        Public Sub NewLine(ByVal RowGap As Single)
            LineGap = RowGap
            CurLine = CurLine + CurLineWidth + LineGap
            CurCol = StartCol
            CurLineWidth = 0
        End Sub
        Public Sub PrintField(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal strValue As String, _
        ByVal ColWidth As Single, ByVal FieldGapAfter As Single, _
        ByVal Aligment As Byte, ByVal fnt As Font, ByVal Colour As Brush)

            ColGap = FieldGapAfter
            If Aligment = 1 Then
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Near
            ElseIf Aligment = 2 Then
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
            Else
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Far
            End If

            actual = e.Graphics.MeasureString(strValue, fnt, New SizeF(ColWidth, 500), sf)
            e.Graphics.DrawString(strValue, fnt, Colour, _
                 New RectangleF(CurCol, CurLine, ColWidth, actual.Height + 1), sf)
            CurCol = CurCol + ColWidth + ColGap
            If actual.Height > CurLineWidth Then
                CurLineWidth = actual.Height
            End If
        End Sub
    End Class
    Public Function Encrypt_v1_1(ByVal strText As String) As String
        Dim p1 As Single
        Dim T1 As String, T2 As Byte, T3 As Byte, T4 As Byte, P2 As Single
        Dim ESt As String = ""
        T3 = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Str(Rnd), 1)
        T4 = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Str(Rnd), 1)
        If T3 = 0 Then
            T3 = 1
        End If
        If T4 = 0 Then
            T4 = 9
        End If
        T2 = (T3 * 10) + T4
        p1 = 1
        P2 = Len(strText)
        While (p1 <= P2)
            T1 = Microsoft.VisualBasic.Chr(Asc(Mid(strText, p1, 1)) + T2)
            ESt = ESt & T1
            p1 = p1 + 1
        End While
        ESt = Chr(T3) + ESt + Chr(T4)
        Return (ESt)
    End Function
    Public Function Decrypt_v1_1(ByVal strText As String) As String
        Dim p1 As Single
        Dim T1 As String, T2 As Byte, T3 As Byte, T4 As Byte, P2 As Single
        Dim ESt As String = ""
        P2 = Len(strText)
        T3 = Asc(Mid(strText, 1, 1))
        T4 = Asc(Mid(strText, P2, 1))
        T2 = (T3 * 10) + T4
        p1 = 2
        While (p1 < P2)
            T1 = Chr(Asc(Mid(strText, p1, 1)) - T2)
            ESt = ESt & T1
            p1 = p1 + 1
        End While
        Return (ESt)
    End Function
    Public Sub SetLicenseEnv()
        Dim Onee As String
        Dim i As Int16
        Dim tmpYr, tmpMn, tmpDt As Integer
        Dim tmpCreateDate As Date
        Dim tmpDay, tmpMonth, tmpYear, tmpHour As Integer
        Dim tmpExpDate As Date
        Try
            Onee = "                                      "
            i = FreeFile()
            FileOpen(i, My.Application.Info.DirectoryPath & "\License.int", OpenMode.Input)
            Input(i, Onee)
            G__PRODUCTCODE = Decrypt_v1_1(Trim(Onee))
            Input(i, Onee)
            G__COMPANYNAME = Decrypt_v1_1(Trim(Onee))
            Input(i, Onee)
            G__LICENSENUMBER = Decrypt_v1_1(Trim(Onee))

            'Expiry Date
            Input(i, Onee)
            tmpDay = Integer.Parse(Decrypt_v1_1(Trim(Onee)))
            Input(i, Onee)
            Input(i, Onee)
            tmpDt = Integer.Parse(Decrypt_v1_1(Trim(Onee)))

            Input(i, Onee)
            G__COMPANYADDRESSLINE1 = Decrypt_v1_1(Trim(Onee))

            Input(i, Onee)
            tmpMonth = Integer.Parse(Decrypt_v1_1(Trim(Onee)))
            Input(i, Onee)
            tmpHour = Integer.Parse(Decrypt_v1_1(Trim(Onee)))
            Input(i, Onee)
            tmpMn = Integer.Parse(Decrypt_v1_1(Trim(Onee)))

            Input(i, Onee)
            tmpYear = Integer.Parse(Decrypt_v1_1(Trim(Onee)))
            Input(i, Onee)
            G__ISDEMOSTR = IIf(Trim(Decrypt_v1_1(Trim(Onee))) = "No", "", "Demo Version")
            Input(i, Onee)
            tmpYr = Integer.Parse(Decrypt_v1_1(Trim(Onee)))

            'Address line 2
            Input(i, Onee)
            G__COMPANYADDRESSLINE2 = Decrypt_v1_1(Trim(Onee))

            Input(i, Onee)
            Input(i, Onee)
            G__NOOFUSERS = Decrypt_v1_1(Trim(Onee))

            tmpExpDate = New Date(tmpYear, tmpMonth, tmpDay)
            G__EXPDATE = tmpExpDate
            tmpCreateDate = New Date(tmpYr, tmpMn, tmpDt)
            G__CREATEDATE = tmpCreateDate
            G__CREATEHOUR = tmpHour
            FileClose(i)
        Catch ex As Exception
            MsgBox("Error in reading license file.", MsgBoxStyle.Critical)
            End
        End Try
    End Sub
    Public Function GetRawdataOfImage(ByVal sPath As String) As Byte()
        Dim bffr As Byte() = Nothing
        Dim myFile As New System.IO.FileInfo(sPath)
        Dim numBytes As Long = myFile.Length
        Dim fstream As New FileStream(sPath, FileMode.Open, FileAccess.Read)
        Dim breader As New BinaryReader(fstream)
        bffr = breader.ReadBytes(numBytes)
        breader.Close()
        fstream.Close()
        GetRawdataOfImage = bffr
    End Function
    Public Function GetImageFromRawdata(ByVal RawData() As Byte) As Image
        Dim ms As New MemoryStream(RawData, 0, RawData.Length)
        GetImageFromRawdata = Image.FromStream(ms, True)
    End Function
    Public Sub ConstantFill(ByRef Lst As System.Windows.Forms.ListBox, ByVal ParamArray Pa() As System.Object)
        Dim i As Byte
        Lst.Items.Clear()
        For i = LBound(Pa) To UBound(Pa)
            Lst.Items.Add(Pa(i))
        Next
    End Sub
    Public Sub SetMiddle(ByRef Fo As System.Windows.Forms.Form, ByVal Po As String)
        With Fo
            If UCase(Po) = "RB" Then
                .Left = 800
                .Top = 600
            ElseIf UCase(Po) = "RT" Then
                .Left = 800
                .Top = 0
            ElseIf UCase(Po) = "LB" Then
                .Left = 0
                .Top = 600
            ElseIf UCase(Po) = "LT" Then
                .Left = 0
                .Top = 0
            Else
                .StartPosition = FormStartPosition.CenterParent
            End If
        End With
    End Sub
    Public Sub ShowQuit(ByRef Bt As Byte)
        If ISLOAD = False Then
            ISLOAD = True
            Dim tmpOP As Byte
            tmpOP = G__OPERATION
            G__OPERATION = Bt
            frmQuit.ShowDialog()
            G__OPERATION = tmpOP
            ISLOAD = False
        End If
    End Sub
    Public Sub ShowWaitWindow()
        frmWaitWindow.Show()
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Public Sub HideWaitWindow()
        frmWaitWindow.Close()
    End Sub

    Public Function ProperText(ByRef St As String) As String
        Dim i As Int16, Je As Byte, Jt As Byte, Ot As String
        Je = 1: Jt = 0: ProperText = ""
        For i = 1 To Len(St)
            Ot = Mid(St, i, 1)
            If Ot = Chr(32) Then
                Je = 1
            ElseIf Je <> 0 Then
                If Jt <> 0 Then
                    ProperText = ProperText & Chr(32)
                End If
                Jt = 1
                ProperText = ProperText & UCase(Ot): Je = 0
            Else
                ProperText = ProperText & LCase(Ot)
            End If
        Next i
    End Function
    Public Sub MSHGridFind(ByRef Co As AxMSFlexGridLib.AxMSFlexGrid, ByVal Txt As String, ByVal BColoum As Byte)
        Dim N As Integer, i As Integer
        i = Co.FixedRows: N = Len(Trim(Txt))
        Txt = UCase(Trim(Txt))
        While i < Co.Rows
            If Txt = UCase(Mid(Co.get_TextMatrix(i, BColoum), 1, N)) Then
                Co.Row = i
                Co.ColSel = Co.Cols - 1
                Exit While
            End If
            i = i + 1
        End While
        If (i = Co.Rows) Or (N = 0) Then
            Co.Row = 0
            Co.ColSel = 0
        Else
            If i < Co.Rows Then Co.TopRow = i
        End If
    End Sub
    Public Sub MoveUpDown(ByRef Co As AxMSFlexGridLib.AxMSFlexGrid, ByVal KeyCode As Integer)
        Dim i As Integer
        If TypeOf Co Is AxMSFlexGridLib.AxMSFlexGrid Then
            With DirectCast(Co, AxMSFlexGridLib.AxMSFlexGrid)
                i = Co.FixedRows
                If .Rows > i Then
                    If KeyCode = 38 Then
                        .Row = IIf(.Row > i, .Row - 1, .Rows - 1)
                    ElseIf KeyCode = 40 Then
                        .Row = IIf(.Row < .Rows - 1, .Row + 1, i)
                    End If
                    .ColSel = .Cols - 1
                End If
            End With
        End If
    End Sub

    Public Function TrimAll(ByRef St As String) As String
        Dim i As Int16, Je As Byte, Jt As Byte, Ot As String
        Je = 1: Jt = 0: TrimAll = ""
        For i = 1 To Len(St)
            Ot = Mid(St, i, 1)
            If Ot = Chr(32) Then
                Je = 1
            ElseIf Je <> 0 Then
                If Jt <> 0 Then
                    TrimAll = TrimAll & Chr(32)
                End If
                Jt = 1
                TrimAll = TrimAll & Ot : Je = 0
            Else
                TrimAll = TrimAll & Ot
            End If
        Next i
    End Function
    Public Function Strcmp(ByRef s1 As String, ByRef s2 As String) As Int16
        Dim i As Int16
        i = 1
        While i <= Len(s1) And i <= Len(s2)
            If Asc(Mid(s1, i, 1)) <> Asc(Mid(s2, i, 1)) Then
                Exit While
            End If
            i = i + 1
        End While
        If Len(s1) <> Len(s2) Then
            If i - 1 = Len(s1) Then
                Strcmp = -1
            ElseIf (i - 1 = Len(s2)) Then
                Strcmp = 1
            Else
                Strcmp = Asc(Mid(s1, i, 1)) - Asc(Mid(s2, i, 1))
            End If
        Else
            If (i - 1 <> Len(s1)) Then
                Strcmp = Asc(Mid(s1, i, 1)) - Asc(Mid(s2, i, 1))
            Else
                Strcmp = 0
            End If
        End If
    End Function
    Public Sub GetDigit(ByRef St As String, ByRef KeyAscii As Int16, ByRef Mo As Mode)
        Dim i As Int16
        If KeyAscii = Keys.Back Then Exit Sub
        If (Len(St) = 0) And (Chr(KeyAscii) Like "[-]") And ((Mo = Mode.SignedInt) Or (Mo = Mode.SignedFloat)) Then Exit Sub
        If Chr(KeyAscii) Like "[0-9]" Then Exit Sub
        If (Chr(KeyAscii) Like "[.]") And ((Mo = Mode.SignedFloat) Or (Mo = Mode.UnsignedFloat)) Then
            For i = 1 To Len(St)
                If Mid(St, i, 1) = Chr(46) Then
                    KeyAscii = 0 : Exit For
                End If
            Next i
        Else
            KeyAscii = 0
        End If
    End Sub
    Public Sub ClearTextBox(ByRef Fr As System.Windows.Forms.Form)
        Dim J As System.Windows.Forms.Control
        For Each J In Fr.Controls
            If TypeOf J Is TextBox Then
                J.Text = ""
            End If
        Next
    End Sub

    Public Function FormatNum(ByVal Num As Double, ByVal Dec As Byte) As String
        Dim P1 As Byte, P3 As Byte, Te As String
        Dim P2 As Byte, P4 As Byte, P5 As Byte
        Dim Ee As String : FormatNum = ""
        If Num = 0 Then Return ("")
        Num = System.Math.Round(Num, Dec, System.MidpointRounding.AwayFromZero)
        Te = Str(Num) : Ee = TrimAll(Te)
        P3 = Len(Ee)
        If Num < 0 Then Ee = Right(Ee, P3 - 1) : P3 = P3 - 1
        If Mid(Ee, 1, 1) = "." Then
            Ee = "0" & Ee : P3 = P3 + 1
        End If
        P4 = InStr(1, Ee, ".")
        If P4 > 0 Then
            P5 = P4 - 1 : P1 = P3 - (P5 + 1)
        Else
            P5 = P3 : P1 = 0
        End If
        If P5 <= 3 Then
            FormatNum = Mid(Ee, 1, P5)
        Else
            P2 = 1
            If (P5 Mod 2) = 0 Then
                FormatNum = Mid(Ee, P2, 1) + ","
                P2 = P2 + 1
            End If
            While P2 < (P5 - 3)
                FormatNum = FormatNum & Mid(Ee, P2, 2) & ","
                P2 = P2 + 2
            End While
            FormatNum = FormatNum & Mid(Ee, (P5 - 2), 3)
        End If
        If Dec > 0 Then
            If P1 >= Dec Then
                FormatNum = FormatNum & "." & Mid(Ee, P4 + 1, Dec)
            Else
                FormatNum = FormatNum & "." & Mid(Ee, P4 + 1, P1)
                P2 = P1
                While P2 < Dec
                    FormatNum = FormatNum & "0"
                    P2 = P2 + 1
                End While
            End If
        End If
        If Num < 0 Then FormatNum = "-" & FormatNum
    End Function
    Public Function DeformatNum(ByVal St As String) As Double
        Dim Ot As String, i As Int16
        Dim Ue As String : Ue = ""
        For i = 1 To Len(St)
            Ot = Mid(St, i, 1)
            If Ot <> "," And Ot <> " " Then
                Ue = Ue & Ot
            End If
        Next i
        DeformatNum = Val(Ue)
    End Function
    Public Function MSNum(ByVal strNum As String) As Double
        If Trim(strNum) = "" Then
            MSNum = 0
        Else
            MSNum = DeformatNum(strNum)
        End If
    End Function
    Public Function MFNum(ByVal dblNum As Double) As String
        If dblNum = 0 Then
            MFNum = "0.00"
        Else
            MFNum = FormatNum(dblNum, 2)
        End If
    End Function
    Public Function StrInRight(ByRef Str_Renamed As String, ByRef Width As Byte) As String
        Dim i As Byte, J As Byte
        StrInRight = "": J = Len(Trim(Str_Renamed))
        If Width <= J Then
            StrInRight = Trim(Str_Renamed)
        Else
            For i = 1 To Width - J
                StrInRight = StrInRight & " "
            Next i
            StrInRight = StrInRight & Trim(Str_Renamed)
        End If
    End Function
    Public Function StrInCenter(ByRef Str_Renamed As String, ByRef Width As Byte) As String
        Dim i As Byte, J As Byte
        StrInCenter = "": J = Len(Trim(Str_Renamed))
        If Width <= J Then
            StrInCenter = Trim(Str_Renamed)
        Else
            For i = 1 To Int((Width - J) / 2)
                StrInCenter = StrInCenter & " "
            Next i
            StrInCenter = StrInCenter & Trim(Str_Renamed)
        End If
    End Function
    Public Function GetMonthName(ByRef MonthNum As Byte) As String
        GetMonthName = ""
        If MonthNum = 1 Then
            GetMonthName = "January"
        ElseIf MonthNum = 2 Then
            GetMonthName = "February"
        ElseIf MonthNum = 3 Then
            GetMonthName = "March"
        ElseIf MonthNum = 4 Then
            GetMonthName = "April"
        ElseIf MonthNum = 5 Then
            GetMonthName = "May"
        ElseIf MonthNum = 6 Then
            GetMonthName = "June"
        ElseIf MonthNum = 7 Then
            GetMonthName = "July"
        ElseIf MonthNum = 8 Then
            GetMonthName = "August"
        ElseIf MonthNum = 9 Then
            GetMonthName = "September"
        ElseIf MonthNum = 10 Then
            GetMonthName = "October"
        ElseIf MonthNum = 11 Then
            GetMonthName = "November"
        ElseIf MonthNum = 12 Then
            GetMonthName = "December"
        End If
    End Function
    Public Function GetShortMonthName(ByRef MonthNum As Byte) As String
        GetShortMonthName = ""
        If MonthNum = 1 Then
            GetShortMonthName = "Jan"
        ElseIf MonthNum = 2 Then
            GetShortMonthName = "Feb"
        ElseIf MonthNum = 3 Then
            GetShortMonthName = "Mar"
        ElseIf MonthNum = 4 Then
            GetShortMonthName = "Apr"
        ElseIf MonthNum = 5 Then
            GetShortMonthName = "May"
        ElseIf MonthNum = 6 Then
            GetShortMonthName = "Jun"
        ElseIf MonthNum = 7 Then
            GetShortMonthName = "Jul"
        ElseIf MonthNum = 8 Then
            GetShortMonthName = "Aug"
        ElseIf MonthNum = 9 Then
            GetShortMonthName = "Sep"
        ElseIf MonthNum = 10 Then
            GetShortMonthName = "Oct"
        ElseIf MonthNum = 11 Then
            GetShortMonthName = "Nov"
        ElseIf MonthNum = 12 Then
            GetShortMonthName = "Dec"
        End If
    End Function
    Public Function GetMonthNumber(ByRef strMonthName As String) As Byte
        GetMonthNumber = 0
        If Trim(UCase(strMonthName)) = "JANUARY" Then
            GetMonthNumber = 1
        ElseIf Trim(UCase(strMonthName)) = "FEBRUARY" Then
            GetMonthNumber = 2
        ElseIf Trim(UCase(strMonthName)) = "MARCH" Then
            GetMonthNumber = 3
        ElseIf Trim(UCase(strMonthName)) = "APRIL" Then
            GetMonthNumber = 4
        ElseIf Trim(UCase(strMonthName)) = "MAY" Then
            GetMonthNumber = 5
        ElseIf Trim(UCase(strMonthName)) = "JUNE" Then
            GetMonthNumber = 6
        ElseIf Trim(UCase(strMonthName)) = "JULY" Then
            GetMonthNumber = 7
        ElseIf Trim(UCase(strMonthName)) = "AUGUST" Then
            GetMonthNumber = 8
        ElseIf Trim(UCase(strMonthName)) = "SEPTEMBER" Then
            GetMonthNumber = 9
        ElseIf Trim(UCase(strMonthName)) = "OCTOBER" Then
            GetMonthNumber = 10
        ElseIf Trim(UCase(strMonthName)) = "NOVEMBER" Then
            GetMonthNumber = 11
        ElseIf Trim(UCase(strMonthName)) = "DECEMBER" Then
            GetMonthNumber = 12
        End If
    End Function
    Public Function NumWord(ByVal Num As Double) As String
        Dim n2 As Long
        Dim Pos As Integer
        Dim Te As String
        Dim RupeesTe As String, paisatext As String
        Dim PaisaStr As String : PaisaStr = ""
        Num = System.Math.Round(Num, 2, System.MidpointRounding.AwayFromZero)
        RupeesTe = NumWordInt(System.Math.Floor(Num))

        Te = Trim(Str(Num))
        Pos = InStr(Te, ".")
        If Pos > 0 Then
            Pos = Len(Te) - Pos
            Te = Microsoft.VisualBasic.Right(Te, Pos)
            If Len(Te) = 1 Then
                Te = Te & "0"
            End If
            n2 = Te
            PaisaStr = NumWordInt(n2)
        End If
        paisatext = ""
        If Trim(RupeesTe) <> "" Then
            paisatext = RupeesTe & " Rupees."
        End If

        If Trim(PaisaStr) <> "" Then
            paisatext = paisatext & " And " & Trim(PaisaStr) & " Paisa."
        End If

        NumWord = paisatext

    End Function
    Public Function NumWordInt(ByVal Num As Long) As String
        On Error GoTo ErrHandle
        Dim Nume(20) As String
        Dim Tens(8) As String
        Dim loc(10) As String
        Dim [Rem] As String 'Remaining
        Dim TensPlace As String
        Dim UntPlace As String
        Dim HundPlace As String
        Dim Unit As Byte, TensDigit As Byte
        Dim TripConst As Byte, Hundred As Byte

        Dim i As Byte, Len1 As Byte, CheClenght As Byte
        Dim CheckCounter As Byte
        Dim VNumberW As String 'var number word

        CheckCounter = 0 : VNumberW = ""

        If Len(Trim(Str(Num))) > 9 Then
            NumWordInt = "TOO MUCH LONG PARAMETER"
            Exit Function
        End If

        Nume(1) = " "
        Nume(2) = "One"
        Nume(3) = "Two"
        Nume(4) = "Three"
        Nume(5) = "Four"
        Nume(6) = "Five"
        Nume(7) = "Six"
        Nume(8) = "Seven"
        Nume(9) = "Eight"
        Nume(10) = "Nine"
        Nume(11) = "Ten"
        Nume(12) = "Eleven"
        Nume(13) = "Twelve"
        Nume(14) = "Thirteen"
        Nume(15) = "Fourteen"
        Nume(16) = "Fifteen"
        Nume(17) = "Sixteen"
        Nume(18) = "Seventeen"
        Nume(19) = "Eighteen"
        Nume(20) = "Nineteen"

        Tens(1) = "Twenty"
        Tens(2) = "Thirty"
        Tens(3) = "Fourty"
        Tens(4) = "Fifty"
        Tens(5) = "Sixty"
        Tens(6) = "Seventy"
        Tens(7) = "Eighty"
        Tens(8) = "Ninety"

        loc(1) = " "
        loc(2) = " "
        loc(3) = " "
        loc(4) = " "
        loc(5) = "Thousand"
        loc(6) = " "
        loc(7) = "Lakh"
        loc(8) = " "
        loc(9) = "Crore"

        [Rem] = " " & Trim(Str(Num))
        CheClenght = Len([Rem])
        While CheckCounter < CheClenght
            CheckCounter = CheckCounter + 2
            UntPlace = Mid([Rem], CheClenght + 1 - CheckCounter, 2)
            Unit = Val(Trim(UntPlace))
            If Unit < 20 Then
                VNumberW = Trim(Nume(Unit + 1)) & " " & IIf(Nume(Unit + 1) = " ", "", Trim(loc(CheckCounter))) & " " & Trim(VNumberW)
            Else
                TensPlace = Mid(Trim(UntPlace), 1, 1)
                UntPlace = Mid(Trim(UntPlace), 2, 1)
                TensDigit = Val(TensPlace) : Unit = Val(UntPlace)
                VNumberW = Trim(Tens(TensDigit - 1)) & " " & Trim(Nume(Unit + 1)) & " " & IIf(Nume(TensDigit + 1) = " " And Nume(TripConst + 1) = " ", "", Trim(loc(CheckCounter))) & " " & Trim(VNumberW)
            End If
            If CheckCounter + 1 = 3 Then
                CheckCounter = CheckCounter + 1
                HundPlace = Mid([Rem], CheClenght + 1 - 3, 1)
                TripConst = Val(Trim(HundPlace))
                If TripConst <> 0 Then
                    VNumberW = Trim(Nume(TripConst + 1)) & " " & "Hundred" & " " & VNumberW
                End If
            End If
        End While
        NumWordInt = VNumberW
        Exit Function
ErrHandle:
        NumWordInt = VNumberW
    End Function
    Public Function MakeDateConstForDisp(ByVal dt As Date, ByVal DbEnv As Byte) As String
        MakeDateConstForDisp = ""
        If DbEnv = GC__MSACCESS Then
            MakeDateConstForDisp = "#" & Format(dt, "dd-MMM-yyyy") & "#"
        ElseIf DbEnv = GC__MSSQLSERVER Then
            MakeDateConstForDisp = "'" & Format(dt, "dd-MMM-yyyy") & "'"
        End If
    End Function
    Public Function MakeDateConstForUpdt(ByVal dt As Date, ByVal DbEnv As Byte) As String
        MakeDateConstForUpdt = ""
        If DbEnv = GC__MSACCESS Then
            MakeDateConstForUpdt = "'" & Format(dt, "dd-MMM-yyyy") & "'"
        ElseIf DbEnv = GC__MSSQLSERVER Then
            MakeDateConstForUpdt = "'" & Format(dt, "dd-MMM-yyyy") & "'" 'ex.date2:="10-Aug-1999"
        End If
    End Function
    Public Function MakeDateTimeConstForDisp(ByVal dt As Date, ByVal DbEnv As Byte) As String
        MakeDateTimeConstForDisp = ""
        If DbEnv = GC__MSACCESS Then
            MakeDateTimeConstForDisp = "#" & Format(dt, "dd-MMM-yyyy HH:mm:ss") & "#"
        ElseIf DbEnv = GC__MSSQLSERVER Then
            MakeDateTimeConstForDisp = "'" & Format(dt, "dd-MMM-yyyy HH:mm:ss") & "'"
        End If
    End Function
    Public Function MakeDateTimeConstForUpdt(ByVal dt As Date, ByVal DbEnv As Byte) As String
        MakeDateTimeConstForUpdt = ""
        If DbEnv = GC__MSACCESS Then
            MakeDateTimeConstForUpdt = "'" & Format(dt, "dd-MMM-yyyy HH:mm:ss") & "'"
        ElseIf DbEnv = GC__MSSQLSERVER Then
            MakeDateTimeConstForUpdt = "'" & Format(dt, "dd-MMM-yyyy HH:mm:ss") & "'"
        End If
    End Function
    Public Function Encrypt_v1(ByVal strText As String) As String
        Dim p1 As Single
        Dim T1 As String, T2 As Byte, T3 As Byte, T4 As Byte, P2 As Single
        Dim ESt As String = ""
        T3 = Microsoft.VisualBasic.Right(Trim(Microsoft.VisualBasic.Str(Rnd)), 1)
        T4 = Microsoft.VisualBasic.Right(Trim(Microsoft.VisualBasic.Str(Rnd)), 1)
        If T3 = 0 Then
            T3 = 1
        End If
        If T4 = 0 Then
            T4 = 9
        End If
        T2 = (T3 * 10) + T4
        p1 = 1
        P2 = Len(Trim(strText))
        While (p1 <= P2)
            T1 = Microsoft.VisualBasic.Chr(Asc(Mid(Trim(strText), p1, 1)) + T2)
            ESt = Trim(ESt) & Trim(T1)
            p1 = p1 + 1
        End While
        ESt = Chr(T3) & Trim(ESt) & Chr(T4)
        Return (ESt)
    End Function
    Public Function Decrypt_v1(ByVal strText As String) As String
        Dim p1 As Single
        Dim T1 As String, T2 As Byte, T3 As Byte, T4 As Byte, P2 As Single
        Dim ESt As String = ""
        P2 = Len(Trim(strText))
        T3 = Asc(Mid(Trim(strText), 1, 1))
        T4 = Asc(Mid(Trim(strText), P2, 1))
        T2 = (T3 * 10) + T4
        p1 = 2
        While (p1 < P2)
            T1 = Chr(Asc(Mid(Trim(strText), p1, 1)) - T2)
            ESt = Trim(ESt) & Trim(T1)
            p1 = p1 + 1
        End While
        Return (ESt)
    End Function
    Public Function IsValidNumber(ByVal strNum As String) As Boolean
        Try
            Dim i As Integer
            i = Convert.ToInt32(Trim(strNum))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function IsValidDouble(ByVal strNum As String) As Boolean
        Try
            Dim i As Double
            i = Convert.ToDouble(Trim(strNum))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function IsValidDate(ByVal strNum As String) As Boolean
        Try
            Dim i As Date
            i = Convert.ToDateTime(Trim(strNum))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function ExcelCol(ByVal iCol As Int32) As String
        Dim sReturn As String
        sReturn = ""
        If iCol <= 90 Then
            sReturn = Chr(iCol)
        Else
            sReturn = "A" & Chr(iCol - 26)
        End If
        Return sReturn
    End Function
End Module
