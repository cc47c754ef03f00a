Imports AxMSFlexGridLib

Module CommonLibrary

    Public Enum Mode
        SignedInt = 1
        Unsignedint = 2
        SignedFloat = 3
        UnsignedFloat = 4
    End Enum
    Public Enum CharMode
        Alphabetic
        AlphaNumeric
    End Enum

    Public Const YES As Short = 1
    Public Const NO As Short = 0

    Public Const GC__PREVIEW As Short = 3
    Public Const GC__DIRECTONPRINTER As Short = 4
    Public Const GC__EXIT As Short = 5

    Public Const ESCAPE As Short = 2

    ' VB6's key codes, which are the same numbers as the Keys values.
    Public Const vbKeyReturn As Integer = Keys.Return, vbKeyEscape As Integer = Keys.Escape, vbKeyPageUp As Integer = Keys.PageUp, vbKeyPageDown As Integer = Keys.PageDown
    Public Const vbKeyLeft As Integer = Keys.Left, vbKeyUp As Integer = Keys.Up, vbKeyRight As Integer = Keys.Right, vbKeyDown As Integer = Keys.Down
    Public Const vbKey1 As Integer = Keys.D1, vbKeyD As Integer = Keys.D, vbKeyF As Integer = Keys.F, vbKeyS As Integer = Keys.S

    ''' <summary>Service numbers (ServiceNo of P_ServiceAuthentication) named in code.</summary>
    Public Enum CCCID As Short
        __SETTING = 460
    End Enum

    Public Const NOOFMENUITEM As Short = 15
    Public Const FIXEDACCOUNTGROUP As Short = 31

    Public ISLOAD As Boolean
    Public MYQUIT As Byte

    Public USEANDTHROW As String
    Public Tmp__USEANDTHROW2 As String

    Public G__COMPANYNAME As String
    Public G__COMPANYADDRESSLINE1 As String
    Public G__COMPANYADDRESSLINE2 As String
    Public G__NOOFUSERS As Integer
    Public G__EXPDATE As Date
    Public G__ISDEMOSTR As String
    Public G__CREATEDATE As Date
    Public G__CREATEHOUR As Integer

    Public Const GC__PRODUCTCODE As String = "OSy-v1.0"
    Public G__PRODUCTCODE As String
    Public G__LICENSENUMBER As String
    Public G__PHONENUMBEROFFICE As String
    Public G__PHONENUMBERRESIDENT As String

    Public G__SESSIONGROUPDESCRIPTION As String
    Public G__CURRENT_UID, G__CURRENT_UNAME, G__CURRENT_UTYPE As String

    Public G__CUR_SESSIONCODE As Byte
    Public G__CUR_SESSIONDESC As String
    Public G__CUR_FINYEARCODE As Short
    Public G__CUR_FINYEARDESC As String
    Public G__CUR_DATE, G__ADMIN_LOCK_DATE As Date
    Public G__CUR_DATE_POLICY, G__VOUCHER_DATE_POLICY, G__VOUCHER_NUMBER_POLICY As String
    Public G__DESKTOPIMAGEFILE As String
    Public G__XXdi, G__YYdi As Integer
    Public G__SHOWPRINTPREVIEW As String
    Public G__TRANSPORT_V_TYPE As Byte
    Public G__TRANSPORT_FEE_HEAD As String
    Public Const G__MARKS_ABS As Short = -9999
    Public Const G__MARKS_NUL As Short = -8888

    Public G__DATABASE_ENV As Byte
    Public Const GC__MSACCESS As Short = 1
    Public Const GC__MSSQLSERVER As Short = 2
    Public G__SHOWCOVERPAGE As String

    Public Const CodeStr As String = " ~ "

    Public Function getX_Coordinate(ByVal RotationDegree As Double, ByVal X_Coordinate As Double, ByVal Y_Coordinate As Double) As Double
        RotationDegree = (-1) * RotationDegree
        Dim RotationInRadian, X_After_Rotation As Double

        'Convert RotationDegree to radian
        RotationInRadian = (RotationDegree * Math.PI) / 180
        X_After_Rotation = X_Coordinate * Math.Cos(RotationInRadian) - Y_Coordinate * Math.Sin(RotationInRadian)

        getX_Coordinate = X_After_Rotation
    End Function

    Public Function getY_Coordinate(ByVal RotationDegree As Double, ByVal X_Coordinate As Double, ByVal Y_Coordinate As Double) As Double
        RotationDegree = (-1) * RotationDegree
        Dim RotationInRadian, Y_After_Rotation As Double

        'Convert RotationDegree to radian
        RotationInRadian = (RotationDegree * Math.PI) / 180
        Y_After_Rotation = X_Coordinate * Math.Sin(RotationInRadian) + Y_Coordinate * Math.Cos(RotationInRadian)

        getY_Coordinate = Y_After_Rotation
    End Function

    Public Sub SetCurFinYear(ByVal dtCurDate As Date)
        Dim FinYearCode As Short

        FinYearCode = dtCurDate.Year
        If dtCurDate.Month >= 1 And dtCurDate.Month <= 3 Then
            FinYearCode = FinYearCode - 1
        End If
        G__CUR_FINYEARCODE = FinYearCode
        G__CUR_FINYEARDESC = Trim(Str(G__CUR_FINYEARCODE)) & "-" & Right(Trim(Str(G__CUR_FINYEARCODE + 1)), 2)

        'Update Title of Form : This is main form of program
        frmMenu.lblFinYear.Text = "Financial Year : " & Trim(G__CUR_FINYEARDESC)
    End Sub
    Public Function IsVDateIsCurFinYear(ByVal dtVDate As Date) As Boolean
        Dim FinYearCode As Short

        FinYearCode = dtVDate.Year
        If dtVDate.Month >= 1 And dtVDate.Month <= 3 Then
            FinYearCode = FinYearCode - 1
        End If
        If G__CUR_FINYEARCODE = FinYearCode Then
            IsVDateIsCurFinYear = True
        Else
            IsVDateIsCurFinYear = False
        End If
    End Function

    Public Function GetFinYearByDate(ByVal dtVDate As Date) As Short
        Dim FinYearCode As Short

        FinYearCode = dtVDate.Year
        If dtVDate.Month >= 1 And dtVDate.Month <= 3 Then
            FinYearCode = FinYearCode - 1
        End If
        GetFinYearByDate = FinYearCode
    End Function

    Public Function Encrypt_v1_1(ByVal strText As String) As String
        Dim strTemp As String
        Dim strStr As String = ""
        Dim i As Single
        Dim bytHK, bytLK1, bytLK2 As Byte

        bytLK1 = CType(Right(Str(Rnd()), 1), Byte)
        bytLK2 = CType(Right(Str(Rnd()), 1), Byte)
        If bytLK1 = 0 Then
            bytLK1 = 1
        End If
        If bytLK2 = 0 Then
            bytLK2 = 9
        End If
        bytHK = bytLK1 * 10 + bytLK2

        For i = 1 To Len(strText)
            strTemp = Chr(Asc(Mid(strText, i, 1)) + bytHK)
            strStr = strStr & strTemp
        Next i

        strStr = Chr(bytLK1) & strStr & Chr(bytLK2)
        Encrypt_v1_1 = strStr

    End Function

    Public Function Decrypt_v1_1(ByVal strText As String) As String
        Dim strTemp As String
        Dim strStr As String = ""
        Dim i As Single
        Dim bytHK, bytLK1, bytLK2 As Byte
        Dim lLen As Single
        lLen = Len(strText)

        bytLK1 = Asc(Mid(strText, 1, 1))
        bytLK2 = Asc(Mid(strText, lLen, 1))
        bytHK = bytLK1 * 10 + bytLK2

        For i = 2 To lLen - 1
            strTemp = Chr(Asc(Mid(strText, i, 1)) - bytHK)
            strStr = strStr & strTemp
        Next i

        Decrypt_v1_1 = strStr
    End Function

    Public Sub SetLicenseEnv()
        Dim FFno As Short
        Dim InputStr As String
        Dim nExpDate, nExpMonth, nExpYear As Integer
        Dim nCreateDate, nCreateMonth, nCreateYear As Integer
        Dim nCreateHour As Integer

        Try
            InputStr = "                                      "
            FFno = FreeFile()
            FileOpen(FFno, My.Application.Info.DirectoryPath & "\License.int", OpenMode.Input)

            'INPUT PRODUCTCODE : 1
            Input(FFno, InputStr)
            G__PRODUCTCODE = Decrypt_v1_1(Trim(InputStr))

            'Input COMPANY NAME : 2
            Input(FFno, InputStr)
            G__COMPANYNAME = Decrypt_v1_1(Trim(InputStr))

            'INPUT LICENSE NUMBER : 3
            Input(FFno, InputStr)
            G__LICENSENUMBER = Decrypt_v1_1(Trim(InputStr))

            'Input EXPIRY DATE : 4
            Input(FFno, InputStr)
            nExpDate = Integer.Parse(Decrypt_v1_1(Trim(InputStr)))

            Input(FFno, InputStr)

            'Input CREATION DATE : 6
            Input(FFno, InputStr)
            nCreateDate = Integer.Parse(Decrypt_v1_1(Trim(InputStr)))

            'Input COMPANY ADDRESSLINE 1 : 7
            Input(FFno, InputStr)
            G__COMPANYADDRESSLINE1 = Decrypt_v1_1(Trim(InputStr))

            'Expiry Month, Format is : MM : 8
            Input(FFno, InputStr)
            nExpMonth = Integer.Parse(Decrypt_v1_1(Trim(InputStr)))

            'Format is : Hour : 9
            Input(FFno, InputStr)
            nCreateHour = Integer.Parse(Decrypt_v1_1(Trim(InputStr)))

            'Creation Month, Format is : MM : 10
            Input(FFno, InputStr)
            nCreateMonth = Integer.Parse(Decrypt_v1_1(Trim(InputStr)))

            'Expiry Year, Format is : YYYY : 11
            Input(FFno, InputStr)
            nExpYear = Integer.Parse(Decrypt_v1_1(Trim(InputStr)))

            'Is This Demo Version : 12
            Input(FFno, InputStr)
            G__ISDEMOSTR = IIf(Trim(Decrypt_v1_1(Trim(InputStr))) = "No", "", "Demo Version")

            'Creation Year, Format is : YYYY : 13
            Input(FFno, InputStr)
            nCreateYear = Integer.Parse(Decrypt_v1_1(Trim(InputStr)))

            'INPUT COMPANY ADDRESSLINE 2 : 14
            Input(FFno, InputStr)
            G__COMPANYADDRESSLINE2 = Decrypt_v1_1(Trim(InputStr))

            Input(FFno, InputStr)

            'Input NO OF USERS : 16
            Input(FFno, InputStr)
            G__NOOFUSERS = Decrypt_v1_1(Trim(InputStr))

            G__EXPDATE = New Date(nExpYear, nExpMonth, nExpDate)
            G__CREATEDATE = New Date(nCreateYear, nCreateMonth, nCreateDate)
            G__CREATEHOUR = nCreateHour

            FileClose(FFno)

        Catch Ex As Exception
            MsgBox("Error in reading license file.", MsgBoxStyle.Critical)
            End
        End Try
    End Sub

    Public Function GetRawdataOfImage(ByVal sPath As String) As Byte()
        Dim RawData() As Byte = Nothing
        Dim Filelen As New IO.FileInfo(sPath)
        Dim Filesize As Long = Filelen.Length
        Dim FS As New IO.FileStream(sPath, IO.FileMode.Open, IO.FileAccess.Read)
        Dim BR As New IO.BinaryReader(FS)
        RawData = BR.ReadBytes(Filesize)
        BR.Close()
        GetRawdataOfImage = RawData
    End Function
    Public Function GetImageFromRawdata(ByVal RawData() As Byte) As Image
        Dim ms As New IO.MemoryStream(RawData, 0, RawData.Length)
        GetImageFromRawdata = Image.FromStream(ms, True)
    End Function

    Public Sub ConstantFill(ByRef Lst As ListBox, ByVal ParamArray Pa() As Object)
        Dim Ind As Byte

        Lst.Items.Clear()
        For Ind = LBound(Pa) To UBound(Pa)
            Lst.Items.Add(Pa(Ind))
        Next
    End Sub

    Public Sub SetMiddle(ByRef Fo As Form, ByVal Po As String)
        With Fo
            If UCase(Po) = "RB" Then
                .Left = 800
                .Top = 600
            Else
                If UCase(Po) = "RT" Then
                    .Left = 800
                    .Top = 0
                Else
                    If UCase(Po) = "LB" Then
                        .Left = 0
                        .Top = 600
                    Else
                        If UCase(Po) = "LT" Then
                            .Left = 0
                            .Top = 0
                        Else
                            .StartPosition = FormStartPosition.CenterParent
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    Public Sub ShowQuit(ByRef Bt As Byte)
        Dim OP As Byte

        Try
            If Not ISLOAD Then
                ISLOAD = True
                OP = G__OPERATION
                G__OPERATION = Bt
                frmQuit.ShowDialog()
                G__OPERATION = OP
                ISLOAD = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub ShowWaitWindow()
        frmWaitWindow.Show()
        Application.DoEvents()
    End Sub
    Public Sub HideWaitWindow()
        frmWaitWindow.Close()
    End Sub
    Public Function ProperText(ByRef St As String) As String
        Dim Ind As Short
        Dim Tmp As String
        Dim BWF As Byte
        Dim BName As Byte
        Dim ProText As String

        BWF = 1
        Ind = 1
        BName = 0
        ProText = ""
        Do While Ind <= Len(St)
            Tmp = Mid(St, Ind, 1)
            If Tmp = " " Then
                BWF = 1
            Else
                If BWF Then
                    If BName Then
                        ProText = ProText & " "
                    End If
                    BName = 1
                    ProText = ProText & UCase(Tmp)
                    BWF = 0
                Else
                    ProText = ProText & LCase(Tmp)
                End If
            End If
            Ind = Ind + 1
        Loop
        ProperText = ProText
    End Function

    Public Sub MSHGridFind(ByRef Co As AxMSFlexGrid, ByVal Txt As String, ByVal BColoum As Byte)
        Dim Rw As Integer
        Dim TLen As Integer

        Rw = Co.FixedRows
        TLen = Len(Trim(Txt))
        Txt = UCase(Trim(Txt))
        Do While Rw < Co.Rows
            If Txt = UCase(Mid(Co.get_TextMatrix(Rw, BColoum), 1, TLen)) Then
                Co.Row = Rw
                Co.ColSel = Co.Cols - 1
                Exit Do
            Else
                Rw = Rw + 1
            End If
        Loop
        If Rw = Co.Rows Or TLen = 0 Then
            Co.Row = 0
            Co.ColSel = 0
        Else
            If Rw < Co.Rows Then
                Co.TopRow = Rw
            End If

        End If
    End Sub

    Public Sub MoveUpDown(ByRef Co As AxMSFlexGrid, ByVal KeyCode As Integer)
        Dim FixRows As Integer
        If TypeOf (Co) Is AxMSFlexGrid Then
            FixRows = Co.FixedRows
            With Co
                If .Rows > FixRows Then
                    If KeyCode = Keys.Up Then
                        .Row = IIf(.Row > FixRows, .Row - 1, .Rows - 1)
                    Else
                        If KeyCode = Keys.Down Then
                            .Row = IIf(.Row < .Rows - 1, .Row + 1, FixRows)
                        End If
                    End If
                    .ColSel = Co.Cols - 1
                End If
            End With
        End If
    End Sub

    ''' <summary>A grid column width in twips for the given number of characters (140 twips each).</summary>
    Public Function SetColWidth(ByVal Chars As Integer) As Integer
        Return Chars * 140
    End Function

    Public Function TrimAll(ByRef St As String) As String
        Dim Ind As Short
        Dim Tmp, TrimStr As String
        Dim BWF, BName As Byte
        Ind = 1
        BWF = 1
        BName = 0
        TrimStr = ""
        Do While (Ind <= Len(St))
            Tmp = Mid(St, Ind, 1)
            If (Tmp = " ") Then
                BWF = 1
            ElseIf BWF Then
                If BName Then TrimStr = TrimStr + " "
                BName = 1
                TrimStr = TrimStr + Tmp
                BWF = 0
            Else
                TrimStr = TrimStr + Tmp
            End If
            Ind = Ind + 1
        Loop
        TrimAll = TrimStr
    End Function

    Public Function Strcmp(ByRef s1 As String, ByRef s2 As String) As Short
        Dim I As Short
        I = 1
        Do While (I <= Len(s1) And I <= Len(s2))
            If (Asc(Mid(s1, I, 1)) <> Asc(Mid(s2, I, 1))) Then Exit Do
            I = I + 1
        Loop
        If (Len(s1) <> Len(s2)) Then
            If (I - 1 = Len(s1)) Then
                Strcmp = -1
            ElseIf (I - 1 = Len(s2)) Then
                Strcmp = 1
            Else
                Strcmp = Asc(Mid(s1, I, 1)) - Asc(Mid(s2, I, 1))
            End If
        ElseIf (I - 1 <> Len(s1)) Then
            Strcmp = Asc(Mid(s1, I, 1)) - Asc(Mid(s2, I, 1))
        Else
            Strcmp = 0
        End If
    End Function

    Public Sub GetDigit(ByRef St As String, ByRef KeyAscii As Short, ByRef Mo As Mode)
        If (KeyAscii = 8) Then Exit Sub
        If Len(St) = 0 And Chr(KeyAscii) Like "[-]" And (Mo = Mode.SignedInt Or Mo = Mode.SignedFloat) Then Exit Sub
        If (Chr(KeyAscii) Like "[0-9]") Then Exit Sub
        If (Chr(KeyAscii) Like "[.]" And (Mo = Mode.SignedFloat Or Mo = Mode.UnsignedFloat)) Then
            Dim I As Short
            For I = 1 To Len(St)
                If (Mid(St, I, 1) = ".") Then
                    KeyAscii = 0
                    Exit Sub
                End If
            Next I
        Else
            KeyAscii = 0
        End If
    End Sub
    Public Sub GetDigitForMarks(ByRef St As String, ByRef KeyAscii As Short, ByRef Mo As Mode)
        If (KeyAscii = 8) Then Exit Sub
        If Len(St) = 0 And Chr(KeyAscii) Like "[aA]" Then Exit Sub
        If (Len(St) = 1) And UCase(St) = "A" Then
            KeyAscii = 0
            Exit Sub
        End If

        If Len(St) = 0 And Chr(KeyAscii) Like "[-]" And (Mo = Mode.SignedInt Or Mo = Mode.SignedFloat) Then Exit Sub
        If (Chr(KeyAscii) Like "[0-9]") Then Exit Sub
        If (Chr(KeyAscii) Like "[.]" And (Mo = Mode.SignedFloat Or Mo = Mode.UnsignedFloat)) Then
            Dim I As Short
            For I = 1 To Len(St)
                If (Mid(St, I, 1) = ".") Then
                    KeyAscii = 0
                    Exit Sub
                End If
            Next I
        Else
            KeyAscii = 0
        End If
    End Sub

    Public Sub ClearTextBox(ByRef Fr As System.Windows.Forms.Form)
        Dim ctl_Contrl As System.Windows.Forms.Control
        For Each ctl_Contrl In Fr.Controls
            If TypeOf (ctl_Contrl) Is System.Windows.Forms.TextBox Then
                ctl_Contrl.Text = ""
            End If
        Next ctl_Contrl
    End Sub

    Public Function FormatNum(ByVal Num As Double, ByVal Dec As Byte) As String
        Dim St, StS As String
        Dim Ind As Byte
        Dim DPos, Len1, LenI, LenD As Byte
        St = ""
        If (Num = 0) Then
            FormatNum = ""
            Exit Function
        End If
        Num = System.Math.Round(Num, Dec, System.MidpointRounding.AwayFromZero)
        StS = TrimAll(Str(Num))
        Len1 = Len(StS)
        If (Num < 0) Then
            StS = Right(StS, Len1 - 1)
            Len1 = Len1 - 1
        End If
        If (Mid(StS, 1, 1) = ".") Then
            StS = "0" & StS
            Len1 = Len1 + 1
        End If
        DPos = InStr(1, StS, ".")

        If DPos > 0 Then
            LenI = DPos - 1
            LenD = Len1 - LenI - 1
        Else
            LenI = Len1
            LenD = 0
        End If

        If LenI <= 3 Then
            St = Mid(StS, 1, LenI)
        Else
            Ind = 1
            If LenI Mod 2 = 0 Then
                St = Mid(StS, Ind, 1) & ","
                Ind = Ind + 1
            End If
            Do While Ind < LenI - 3
                St = St & Mid(StS, Ind, 2) & ","
                Ind = Ind + 2
            Loop
            St = St & Mid(StS, LenI - 2, 3)
        End If
        If (Dec > 0) Then
            If LenD >= Dec Then
                St = St & "." & Mid(StS, DPos + 1, Dec)
            Else
                St = St & "." & Mid(StS, DPos + 1, LenD)
                Ind = LenD
                Do While Ind < Dec
                    St = St & "0"
                    Ind = Ind + 1
                Loop
            End If
        End If
        If (Num < 0) Then
            St = "-" & St
        End If
        FormatNum = St
    End Function

    Public Function DeformatNum(ByVal St As String) As Double
        Dim Ind As Short
        Dim FNum As String
        Dim Tmp As String
        FNum = ""
        For Ind = 1 To Len(St)
            Tmp = Mid(St, Ind, 1)
            If ((Tmp <> ",") And (Tmp <> " ")) Then FNum = FNum & Tmp
        Next Ind
        DeformatNum = Val(FNum)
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
        Dim Ind As Short, Len_Renamed As Byte
        Dim NewStr As String
        NewStr = ""
        Len_Renamed = Len(Trim(Str_Renamed))
        If (Width <= Len_Renamed) Then
            StrInRight = Trim(Str_Renamed)
        Else
            For Ind = Width - Len_Renamed To 1 Step -1
                NewStr = NewStr & " "
            Next Ind
            StrInRight = NewStr & Trim(Str_Renamed)
        End If
    End Function

    Public Function StrInCenter(ByRef Str_Renamed As String, ByRef Width As Byte) As String
        Dim Ind As Short, Len_Renamed As Byte
        Dim NewStr As String
        NewStr = ""
        Len_Renamed = Len(Trim(Str_Renamed))
        If (Width <= Len_Renamed) Then
            StrInCenter = Trim(Str_Renamed)
        Else
            For Ind = Int((Width - Len_Renamed) / 2) To 1 Step -1
                NewStr = NewStr & " "
            Next Ind
            StrInCenter = NewStr & Trim(Str_Renamed)
        End If
    End Function

    Public Function GetMonthName(ByRef MonthNum As Byte) As String
        Dim MnName As String
        MnName = ""
        If MonthNum = 1 Then
            MnName = "January"
        ElseIf MonthNum = 2 Then
            MnName = "February"
        ElseIf MonthNum = 3 Then
            MnName = "March"
        ElseIf MonthNum = 4 Then
            MnName = "April"
        ElseIf MonthNum = 5 Then
            MnName = "May"
        ElseIf MonthNum = 6 Then
            MnName = "June"
        ElseIf MonthNum = 7 Then
            MnName = "July"
        ElseIf MonthNum = 8 Then
            MnName = "August"
        ElseIf MonthNum = 9 Then
            MnName = "September"
        ElseIf MonthNum = 10 Then
            MnName = "October"
        ElseIf MonthNum = 11 Then
            MnName = "November"
        ElseIf MonthNum = 12 Then
            MnName = "December"
        End If
        GetMonthName = MnName
    End Function

    Public Function GetShortMonthName(ByRef MonthNum As Byte) As String
        Dim MnName As String
        MnName = ""
        If MonthNum = 1 Then
            MnName = "Jan"
        ElseIf MonthNum = 2 Then
            MnName = "Feb"
        ElseIf MonthNum = 3 Then
            MnName = "Mar"
        ElseIf MonthNum = 4 Then
            MnName = "Apr"
        ElseIf MonthNum = 5 Then
            MnName = "May"
        ElseIf MonthNum = 6 Then
            MnName = "Jun"
        ElseIf MonthNum = 7 Then
            MnName = "Jul"
        ElseIf MonthNum = 8 Then
            MnName = "Aug"
        ElseIf MonthNum = 9 Then
            MnName = "Sep"
        ElseIf MonthNum = 10 Then
            MnName = "Oct"
        ElseIf MonthNum = 11 Then
            MnName = "Nov"
        ElseIf MonthNum = 12 Then
            MnName = "Dec"
        End If
        GetShortMonthName = MnName
    End Function

    Public Function GetMonthNumber(ByRef strMonthName As String) As Byte
        Dim bMnNo As Byte
        bMnNo = 0
        If Trim(UCase(strMonthName)) = "JANUARY" Then
            bMnNo = 1
        ElseIf Trim(UCase(strMonthName)) = "FEBRUARY" Then
            bMnNo = 2
        ElseIf Trim(UCase(strMonthName)) = "MARCH" Then
            bMnNo = 3
        ElseIf Trim(UCase(strMonthName)) = "APRIL" Then
            bMnNo = 4
        ElseIf Trim(UCase(strMonthName)) = "MAY" Then
            bMnNo = 5
        ElseIf Trim(UCase(strMonthName)) = "JUNE" Then
            bMnNo = 6
        ElseIf Trim(UCase(strMonthName)) = "JULY" Then
            bMnNo = 7
        ElseIf Trim(UCase(strMonthName)) = "AUGUST" Then
            bMnNo = 8
        ElseIf Trim(UCase(strMonthName)) = "SEPTEMBER" Then
            bMnNo = 9
        ElseIf Trim(UCase(strMonthName)) = "OCTOBER" Then
            bMnNo = 10
        ElseIf Trim(UCase(strMonthName)) = "NOVEMBER" Then
            bMnNo = 11
        ElseIf Trim(UCase(strMonthName)) = "DECEMBER" Then
            bMnNo = 12
        End If
        GetMonthNumber = bMnNo
    End Function

    Public Function NumWord(ByVal Num As Double) As String
        Dim Tmp As String
        Dim Bg, Sm As String
        Dim Len1 As Integer
        Dim lNum As Long
        Bg = ""
        Num = System.Math.Round(Num, 2, System.MidpointRounding.AwayFromZero)
        Tmp = NumWordInt(Int(Num))
        Sm = Trim(Str(Num))
        Len1 = InStr(Sm, ".")
        If (Len1 > 0) Then
            Len1 = Len(Sm) - Len1
            Sm = Right(Sm, Len1)
            If (Len(Sm) = 1) Then Sm = Sm & "0"
            lNum = CLng(Sm)
            Bg = NumWordInt(lNum)
        End If
        Sm = ""
        If (Trim(Tmp) <> "") Then
            Sm = Tmp + " Rupees."
        End If
        If (Trim(Bg) <> "") Then
            Sm = Sm & " And " & Trim(Bg) + " Paisa."
        End If
        NumWord = Sm
    End Function

    Public Function NumWordInt(ByVal Num As Long) As String
        On Error GoTo L0
        Dim NumWord(20) As String
        Dim NumDOWord(8) As String
        Dim NumCarrier(10) As String
        Dim Sm, Em, Hm, Em1, Em2 As String
        Dim Len1 As Byte
        Dim Num1, Num11, Num2, Num3 As Byte
        Dim Creat As Byte
        Dim Tmp As String
        Creat = 0
        Tmp = ""
        If Len(Trim(Str(Num))) > 9 Then
            NumWordInt = "TOO MUCH LONG PARAMETER"
            Exit Function
        End If

        NumWord(1) = " "
        NumWord(2) = "One"
        NumWord(3) = "Two"
        NumWord(4) = "Three"
        NumWord(5) = "Four"
        NumWord(6) = "Five"
        NumWord(7) = "Six"
        NumWord(8) = "Seven"
        NumWord(9) = "Eight"
        NumWord(10) = "Nine"
        NumWord(11) = "Ten"
        NumWord(12) = "Eleven"
        NumWord(13) = "Twelve"
        NumWord(14) = "Thirteen"
        NumWord(15) = "Fourteen"
        NumWord(16) = "Fifteen"
        NumWord(17) = "Sixteen"
        NumWord(18) = "Seventeen"
        NumWord(19) = "Eighteen"
        NumWord(20) = "Nineteen"

        NumDOWord(1) = "Twenty"
        NumDOWord(2) = "Thirty"
        NumDOWord(3) = "Forty"
        NumDOWord(4) = "Fifty"
        NumDOWord(5) = "Sixty"
        NumDOWord(6) = "Seventy"
        NumDOWord(7) = "Eighty"
        NumDOWord(8) = "Ninety"

        NumCarrier(1) = " "
        NumCarrier(2) = " "
        NumCarrier(3) = " "
        NumCarrier(4) = " "
        NumCarrier(5) = "Thousand"
        NumCarrier(6) = " "
        NumCarrier(7) = "Lakh"
        NumCarrier(8) = " "
        NumCarrier(9) = "Crore"

        Sm = " " & Trim(Str(Num))
        Len1 = Len(Sm)
        Do While (Creat < Len1)
            Creat = Creat + 2
            Em = Mid(Sm, Len1 + 1 - Creat, 2)
            Num11 = Val(Trim(Em))
            If Num11 < 20 Then
                Tmp = Trim(NumWord(Num11 + 1)) & " " + IIf(NumWord(Num11 + 1) = " ", "", Trim(NumCarrier(Creat))) + " " + Trim(Tmp)
            Else
                Em1 = Mid(Trim(Em), 1, 1)
                Em2 = Mid(Trim(Em), 2, 1)
                Num1 = Val(Em1)
                Num2 = Val(Em2)
                Tmp = Trim(NumDOWord(Num1 - 1)) & " " & Trim(NumWord(Num2 + 1)) & " " + IIf(NumWord(Num1 + 1) = " " And NumWord(Num3 + 1) = " ", "", Trim(NumCarrier(Creat))) + " " + Trim(Tmp)
            End If
            If (Creat + 1) = 3 Then
                Creat = Creat + 1
                Hm = Mid(Sm, Len1 + 1 - 3, 1)
                Num3 = Val(Trim(Hm))
                If Num3 <> 0 Then
                    Tmp = Trim(NumWord(Num3 + 1)) & " Hundred " & Tmp
                End If
            End If
        Loop
        NumWordInt = Tmp
        Exit Function
L0:
        NumWordInt = Tmp
    End Function

    Public Function MakeDateConstForDisp(ByVal dt As Date, ByVal DbEnv As Byte) As String
        Dim StrCondDate As String
        StrCondDate = ""

        If DbEnv = GC__MSACCESS Then
            StrCondDate = "#" & Format(dt, "dd-MMM-yyyy") & "#"
        ElseIf DbEnv = GC__MSSQLSERVER Then
            StrCondDate = "'" & Format(dt, "dd-MMM-yyyy") & "'"
        End If
        MakeDateConstForDisp = StrCondDate
    End Function
    Public Function MakeDateConstForUpdt(ByVal dt As Date, ByVal DbEnv As Byte) As String
        Dim StrCondDate As String
        StrCondDate = ""

        If DbEnv = GC__MSACCESS Then
            StrCondDate = "'" & Format(dt, "dd-MMM-yyyy") & "'"
        ElseIf DbEnv = GC__MSSQLSERVER Then
            StrCondDate = "'" & Format(dt, "dd-MMM-yyyy") & "'"
        End If
        MakeDateConstForUpdt = StrCondDate
    End Function
    Public Function MakeDateTimeConstForDisp(ByVal dt As Date, ByVal DbEnv As Byte) As String
        Dim StrCondDate As String
        StrCondDate = ""

        If DbEnv = GC__MSACCESS Then
            StrCondDate = "#" & Format(dt, "dd-MMM-yyyy HH:mm:ss") & "#"
        ElseIf DbEnv = GC__MSSQLSERVER Then
            StrCondDate = "'" & Format(dt, "dd-MMM-yyyy HH:mm:ss") & "'"
        End If
        MakeDateTimeConstForDisp = StrCondDate
    End Function

    Public Function MakeDateTimeConstForUpdt(ByVal dt As Date, ByVal DbEnv As Byte) As String
        Dim StrCondDate As String
        StrCondDate = ""

        If DbEnv = GC__MSACCESS Then
            StrCondDate = "'" & Format(dt, "dd-MMM-yyyy HH:mm:ss") & "'"
        ElseIf DbEnv = GC__MSSQLSERVER Then
            StrCondDate = "'" & Format(dt, "dd-MMM-yyyy HH:mm:ss") & "'"
        End If
        MakeDateTimeConstForUpdt = StrCondDate
    End Function


    Public Function Encrypt_v1(ByVal strText As String) As String
        Dim strTemp As String
        Dim strStr As String = ""
        Dim i As Single
        Dim bytHK, bytLK1, bytLK2 As Byte

        bytLK1 = CType(Right(Trim(Str(Rnd())), 1), Byte)
        bytLK2 = CType(Right(Trim(Str(Rnd())), 1), Byte)
        If bytLK1 = 0 Then
            bytLK1 = 1
        End If
        If bytLK2 = 0 Then
            bytLK2 = 9
        End If
        bytHK = bytLK1 * 10 + bytLK2

        For i = 1 To Len(Trim(strText))
            strTemp = Chr(Asc(Mid(Trim(strText), i, 1)) + bytHK)
            strStr = Trim(strStr) & Trim(strTemp)
        Next i

        strStr = Chr(bytLK1) & Trim(strStr) & Chr(bytLK2)
        Encrypt_v1 = strStr

    End Function

    Public Function Decrypt_v1(ByVal strText As String) As String
        Dim strTemp As String
        Dim strStr As String = ""
        Dim i As Single
        Dim bytHK, bytLK1, bytLK2 As Byte
        Dim lLen As Single
        lLen = Len(Trim(strText))

        bytLK1 = Asc(Mid(Trim(strText), 1, 1))
        bytLK2 = Asc(Mid(Trim(strText), lLen, 1))
        bytHK = bytLK1 * 10 + bytLK2

        For i = 2 To lLen - 1
            strTemp = Chr(Asc(Mid(Trim(strText), i, 1)) - bytHK)
            strStr = Trim(strStr) & Trim(strTemp)
        Next i

        Decrypt_v1 = strStr
    End Function
    Public Sub AddCoockie(ByVal strKey As String, ByVal strValue As String)
        Dim Inputs(0) As String
        Dim intCount As Integer = 0
        Dim objReader As System.IO.StreamReader
        Dim strReadKey As String = ""
        Dim strReadAll As String = ""
        Dim strFile As String
        Dim intSeparetePos As Integer

        strFile = My.Application.Info.DirectoryPath & "\MeltaRex.Txt"
        Try
            If System.IO.File.Exists(strFile) Then
                objReader = New System.IO.StreamReader(strFile)
                Do
                    strReadAll = objReader.ReadLine()
                    intCount = intCount + 1
                    ReDim Preserve Inputs(intCount)
                    Inputs(intCount) = strReadAll
                Loop Until objReader.EndOfStream
                objReader.Close()
            End If
            intCount = 1
            Do While intCount < Inputs.Length
                intSeparetePos = Inputs(intCount).IndexOf(":")
                If intSeparetePos > 0 Then
                    strReadKey = Inputs(intCount).Substring(0, intSeparetePos)
                    If Trim(strReadKey) = Trim(strKey) Then
                        Inputs(intCount) = Trim(strKey) & ":" & Trim(strValue)
                        Exit Do
                    End If
                End If
                intCount = intCount + 1
            Loop
            If intCount >= Inputs.Length Then
                ReDim Preserve Inputs(Inputs.Length)
                Inputs(Inputs.Length - 1) = Trim(strKey) & ":" & Trim(strValue)
            End If
            Dim objStream As System.IO.FileStream
            objStream = New System.IO.FileStream(strFile, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            Dim objWriter As New System.IO.StreamWriter(objStream)

            intCount = 1
            Do While intCount < Inputs.Length
                objWriter.WriteLine(Trim(Inputs(intCount)))
                intCount = intCount + 1
            Loop
            objWriter.Close()
            objStream = Nothing
            objWriter = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Function GetCoockie(ByVal strKey) As String
        Dim intSeparetePos As Integer
        Dim strReadKey As String = ""
        Dim strReadAll As String = ""
        Dim objReader As System.IO.StreamReader = Nothing
        Dim strFile As String
        Dim strReadValue As String = "<Not Found>"
        strFile = My.Application.Info.DirectoryPath & "\MeltaRex.Txt"

        Try
            objReader = New System.IO.StreamReader(strFile)
            While True
                strReadAll = objReader.ReadLine()
                intSeparetePos = strReadAll.IndexOf(":")
                If intSeparetePos > 0 Then
                    strReadKey = strReadAll.Substring(0, intSeparetePos)
                    If Trim(strReadKey) = Trim(strKey) Then
                        strReadValue = strReadAll.Substring(intSeparetePos + 1)
                        Exit While
                    End If
                End If
                If objReader.EndOfStream Then
                    Exit While
                End If
            End While
            objReader.Close()
        Catch ex As Exception
        Finally
            If objReader IsNot Nothing Then objReader.Close()
        End Try
        GetCoockie = strReadValue
    End Function

    Public Function IsValidNumber(ByVal strNum As String) As Boolean
        Dim iNum As Integer
        Try
            iNum = Convert.ToInt32(Trim(strNum))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function IsValidDouble(ByVal strNum As String) As Boolean
        Dim iNum As Double
        Try
            iNum = Convert.ToDouble(Trim(strNum))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function IsValidDate(ByVal strNum As String) As Boolean
        Dim dtMyDate As Date
        Try
            dtMyDate = Convert.ToDateTime(Trim(strNum))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function getRomanNumber(ByVal byteNum As Byte) As String
        Dim Roman(8) As String

        Roman(0) = ""
        Roman(1) = "I"
        Roman(2) = "II"
        Roman(3) = "III"
        Roman(4) = "IV"
        Roman(5) = "V"
        Roman(6) = "VI"
        Roman(7) = "VII"
        Roman(8) = "VIII"

        If byteNum >= 0 And byteNum <= 8 Then
            getRomanNumber = Roman(byteNum)
        Else
            getRomanNumber = ""
        End If

    End Function

    Public Function ExcelCol(ByVal iCol As Integer) As String
        Dim strCol As String = ""
        If iCol <= 90 Then
            strCol = Chr(iCol)
        Else
            strCol = "A" + Chr(iCol - 26)
        End If
        Return strCol
    End Function

    Public Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Public Class PrintReport
        ' Alignment codes of PrintField: 1 near, 2 centre, any other far.
        Public Const LeftAline As Byte = 1, RightAline As Byte = 3
        Private sf As StringFormat = StringFormat.GenericTypographic
        Public CurLine As Single
        Private CurCol, StartCol, ColGap, LineGap, CurLineWidth As Single
        Private actual As New SizeF
        Public Sub New()
            sf.FormatFlags = StringFormatFlags.LineLimit
            sf.Trimming = StringTrimming.Word
            CurLineWidth = 0
            LineGap = 0
            ColGap = 0
        End Sub

        Public Sub StartPrintFrom(ByVal x_Start As Single, ByVal y_Start As Single)
            Me.CurLine = y_Start
            Me.CurCol = x_Start
            StartCol = x_Start
            Me.CurLineWidth = 0
        End Sub
        Public Sub NewLine(ByVal RowGap As Single)
            LineGap = RowGap
            Me.CurLine = Me.CurLine + Me.CurLineWidth + Me.LineGap
            Me.CurCol = StartCol
            Me.CurLineWidth = 0
        End Sub

        Public Sub PrintField(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal strValue As String, ByVal ColWidth As Single, ByVal FieldGapAfter As Single, ByVal Aligment As Byte, ByVal fnt As Font, ByVal Colour As Brush)
            Me.ColGap = FieldGapAfter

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
            e.Graphics.DrawString(strValue, fnt, Colour, New RectangleF(Me.CurCol, Me.CurLine, ColWidth, actual.Height + 1), sf)

            Me.CurCol = Me.CurCol + ColWidth + Me.ColGap
            If actual.Height > Me.CurLineWidth Then Me.CurLineWidth = actual.Height
        End Sub

        Public Sub PrintFieldR(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal strValue As String, ByVal ColWidth As Single, ByVal FieldGapAfter As Single, ByVal Aligment As Byte, ByVal fnt As Font, ByVal Colour As Brush, ByVal Degree As Double, Optional ByVal X_Adjust As Integer = 0, Optional ByVal Y_Adjust As Integer = 0, Optional ByVal Width_Adjust As Integer = 0)
            Me.ColGap = FieldGapAfter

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
            e.Graphics.RotateTransform(Degree)

            e.Graphics.DrawString(strValue, fnt, Colour, New RectangleF(getX_Coordinate(Degree, Me.CurCol, Me.CurLine) + X_Adjust, getY_Coordinate(Degree, Me.CurCol, Me.CurLine) + Y_Adjust, ColWidth + Width_Adjust, actual.Height + 1), sf)

            e.Graphics.RotateTransform(360 - Degree)
            Me.CurCol = Me.CurCol + ColWidth + Me.ColGap
            If actual.Height > Me.CurLineWidth Then Me.CurLineWidth = actual.Height
        End Sub
    End Class
End Module
