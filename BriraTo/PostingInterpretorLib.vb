''' <summary>
''' Works out the amount of a transaction head for a ledger and a date range by turning the head's
''' stored formula into arithmetic text and evaluating that text. GetTransHeadValue reads the head's
''' voucher type, course and part. ConvertExpressionInDigitExpression then splits the head text at
''' operators and parentheses and handles each token: numbers are kept, receipt heads are replaced
''' by summed voucher amounts, and any other head is replaced by its own bracketed formula, expanded
''' recursively. Everything is appended to the shared G__DigitStr, and heads flagged for rounding
''' are wrapped in R…S markers. SecondPhasePipe resolves those markers, the last Evaluate gives the
''' Double, and each database lookup opens and closes its own OleDb connection.
''' </summary>
Module PostingInterpretorLib
    ''' <summary>
    ''' Shared output buffer for the recursive conversion: every level appends to it rather than
    ''' returning text, so it must be emptied before each top-level conversion, and only one
    ''' calculation can be built at a time.
    ''' </summary>
    Public G__DigitStr As String
    ''' <summary>
    ''' Returns the evaluated amount, or 0 after a message when the final text cannot be evaluated.
    ''' Convert, then SecondPhasePipe, then Evaluate must run in that order.
    ''' </summary>
    Public Function GetTransHeadValue(ByVal TransHeadID As String, _
                ByVal LedgerID As String, ByVal TransDateFrom As Date, ByVal TransDateTo As Date) As Double
        Dim Jobj As New SelvoRix.JClass

        Dim Val As Double

        Dim Course As String
        Dim CourseSeq As Byte
        Dim VoucherTyepe As Byte


        ' These are the settings of the head itself under this ledger. A missing row gives 0 for
        ' the byte values.
        VoucherTyepe = GetEffectedV_Type(TransHeadID, LedgerID)
        Course = GetEffectedCourseCode(TransHeadID, LedgerID)
        CourseSeq = GetEffectedPartSeqNo(TransHeadID, LedgerID)

        ' Emptied here because ConvertExpressionInDigitExpression only ever appends.
        G__DigitStr = ""
        ' The head ID itself is passed as the expression. With no operator in it, the whole ID
        ' becomes the single tail token, which is then priced as a receipt head or expanded into
        ' its stored formula.
        ConvertExpressionInDigitExpression( _
        TransHeadID, _
        LedgerID, _
        TransDateFrom, _
        TransDateTo, _
        VoucherTyepe, _
        Course, _
        CourseSeq _
        )

        ' Factor 1 means F and B markers change nothing. This call sits outside the Try below, so
        ' an error while evaluating a marked part reaches this function's caller instead of the
        ' message.
        G__DigitStr = SecondPhasePipe(G__DigitStr, 1)

        Try
            ' A failure evaluating the final text is told, and gives 0, which leaves the head
            ' unticked in the posting list.
            Val = Jobj.Evaluate(G__DigitStr)
        Catch e As Exception
            MsgBox("The amount of head " & Trim(TransHeadID) & " could not be worked out: " & e.Message, MsgBoxStyle.Exclamation)
            Val = 0
        End Try
        GetTransHeadValue = Val
    End Function
    ''' <summary>
    ''' Scans the expression one character at a time. Characters are gathered into a token until an
    ''' operator or parenthesis is met, then the token is converted and followed by that delimiter.
    ''' The voucher type, course and part apply to receipt heads met at this level; nested heads get
    ''' their own.
    ''' </summary>
    Private Sub ConvertExpressionInDigitExpression( _
            ByVal strHeadExpr As String, _
            ByVal LedgerID As String, _
            ByVal TransDate As Date, _
            ByVal TransDateTo As Date, _
            ByVal EffectedVType As Byte, _
            ByVal EffectedCourse As String, _
            ByVal EffectedPart As Byte _
                                    )
        Dim RoundBegin As String = ""
        Dim RoundEnd As String = ""

        Dim StrDig As String
        Dim Exprs As String = Trim(strHeadExpr)
        Dim Len_Renamed As Integer = Exprs.Length
        ' Starts at 1 because Mid is 1-based.
        Dim CharCnt As Integer = 1

        StrDig = ""
        Do While CharCnt <= Len_Renamed
            ' Only + - * / and parentheses end a token, so spaces and any other characters stay
            ' inside the token text.
            If IsOperator(Mid(Exprs, CharCnt, 1)) Or IsParenthesis(Mid(Exprs, CharCnt, 1)) Then
                If IsStrDigits(StrDig) Then

                    ' Example: for "10+H", the token "10" at "+" makes the buffer " 10 +", which
                    ' the next append trims to "10 +".
                    G__DigitStr = Trim(G__DigitStr) & " " & Trim(StrDig) & " " & Mid(Exprs, CharCnt, 1)
                Else

                    ' A blank token (two delimiters together, or a delimiter first) still reaches
                    ' these lookups.
                    If IsRoundOffPH(LedgerID, StrDig) Then
                        RoundBegin = "R"
                        RoundEnd = "S"
                    Else
                        RoundBegin = ""
                        RoundEnd = ""
                    End If

                    If IsReceiptHead(EffectedVType, StrDig) Then

                        ' IIf evaluates both arms, so GetTHDoubleValue runs even for a blank token
                        ' and only its text is dropped. Str puts a leading space before a positive
                        ' number. Continuing the example with H rounded and worth 12.6 gives "10
                        ' +R  12.6 S".
                        G__DigitStr = Trim(G__DigitStr) & Trim(RoundBegin) & " " & _
                                    IIf(Trim(StrDig) = "", "", Str(GetTHDoubleValue(EffectedVType, StrDig, TransDate, TransDateTo, EffectedCourse, EffectedPart))) & " " & _
                                    Trim(RoundEnd) & Mid(Exprs, CharCnt, 1)
                    Else
                        If Trim(StrDig) <> "" Then  'it may be a expressibale trans head
                            G__DigitStr = Trim(G__DigitStr) & Trim(RoundBegin)
                            ' Not a receipt head, so its stored formula is expanded in brackets.
                            ' The bracketing keeps the formula's precedence intact inside the
                            ' outer expression, and the R…S markers written around this call
                            ' enclose the whole expansion.
                            ConvertExpressionInDigitExpression( _
                                        "(" & Trim(GetTransHeadExpression(StrDig, LedgerID)) & ")", _
                                        LedgerID, _
                                        TransDate, TransDateTo, _
                                        GetEffectedV_Type(StrDig, LedgerID), _
                                        GetEffectedCourseCode(StrDig, LedgerID), _
                                        GetEffectedPartSeqNo(StrDig, LedgerID))
                            G__DigitStr = Trim(G__DigitStr) & Trim(RoundEnd)
                            G__DigitStr = Trim(G__DigitStr) & " " & Mid(Exprs, CharCnt, 1)
                        Else
                            G__DigitStr = Trim(G__DigitStr) & " " & Mid(Exprs, CharCnt, 1)
                        End If
                    End If
                End If
                ' Cleared after every delimiter so the next token starts fresh.
                StrDig = ""
            Else
                StrDig = StrDig & Mid(Exprs, CharCnt, 1)
            End If
            CharCnt = CharCnt + 1
        Loop

        ' Handles the token left after the last delimiter. Here CharCnt is past the end, so Mid
        ' returns "" and no delimiter is added.
        If IsStrDigits(StrDig) Then

            G__DigitStr = Trim(G__DigitStr) & " " & Trim(StrDig) & " " & Mid(Exprs, CharCnt, 1)

        Else

            If IsRoundOffPH(LedgerID, StrDig) Then
                RoundBegin = "R"
                RoundEnd = "S"
            Else
                RoundBegin = ""
                RoundEnd = ""
            End If

            If IsReceiptHead(EffectedVType, StrDig) Then

                G__DigitStr = Trim(G__DigitStr) & Trim(RoundBegin) & " " & _
                            IIf(Trim(StrDig) = "", "", Str(GetTHDoubleValue(EffectedVType, StrDig, TransDate, TransDateTo, EffectedCourse, EffectedPart))) & " " & _
                            Trim(RoundEnd) & Mid(Exprs, CharCnt, 1)
            Else
                If Trim(StrDig) <> "" Then  'it may be a expressibale trans head
                    G__DigitStr = Trim(G__DigitStr) & Trim(RoundBegin)
                    ConvertExpressionInDigitExpression( _
                                        "(" & Trim(GetTransHeadExpression(StrDig, LedgerID)) & ")", _
                                        LedgerID, _
                                        TransDate, TransDateTo, _
                                        GetEffectedV_Type(StrDig, LedgerID), _
                                        GetEffectedCourseCode(StrDig, LedgerID), _
                                        GetEffectedPartSeqNo(StrDig, LedgerID))
                    G__DigitStr = Trim(G__DigitStr) & Trim(RoundEnd)
                    G__DigitStr = Trim(G__DigitStr) & " " & Mid(Exprs, CharCnt, 1)
                Else
                    G__DigitStr = Trim(G__DigitStr) & " " & Mid(Exprs, CharCnt, 1)
                End If
            End If




        End If
    End Sub

    ''' <summary>
    ''' Returns the Boolean as text, "True" when no S marker remains. The caller's comparison with
    ''' False converts it back.
    ''' </summary>
    Private Function IsFinalConversion(ByVal strExpr As String) As String
        Dim CntCh As Integer = 1
        Dim Len_Renamed As Integer = strExpr.Length
        Dim retVal As Boolean

        retVal = True
        Do While CntCh <= Len_Renamed
            If Mid(strExpr, CntCh, 1) = "S" Then

                retVal = False
                Exit Do

            End If
            CntCh = CntCh + 1
        Loop
        IsFinalConversion = CStr(retVal)
    End Function

    ''' <summary>
    ''' Resolves exactly one marked part per call. The text between a marker and the first S is
    ''' evaluated: R rounds it half away from zero, F multiplies it by AttendanceFactor, and B does
    ''' both. The result then replaces the span from the marker through the S. The caller must only
    ''' call this while an S exists, because FinalExpr stays "" otherwise.
    ''' </summary>
    Private Function RoundOffAndFactor(ByVal strExpr As String, ByVal AttendanceFactor As Double) As String
        Dim currCh As String
        Dim AmtVal As Double
        Dim Jobj As New SelvoRix.JClass
        Dim CntCh As Integer
        Dim StrLen As Integer
        Dim RoundPos As Integer
        Dim Tmp_Expr As String
        Dim Tmp_CurrIndx As Integer
        Dim FinalExpr, OperationStr As String
        Dim Exprs As String = strExpr
        StrLen = Exprs.Length
        CntCh = 1

        FinalExpr = ""
        OperationStr = ""

        Do While CntCh <= StrLen
            currCh = Mid(Exprs, CntCh, 1)
            ' RoundPos moves to each marker met before the first S. The first S is therefore
            ' paired with the nearest marker before it, so nested pairs resolve inside out.
            If Trim(currCh) = "R" Or Trim(currCh) = "F" Or Trim(currCh) = "B" Then

                RoundPos = CntCh
                Tmp_CurrIndx = 0
                OperationStr = Trim(currCh)
            End If

            If Trim(currCh) = "S" Then

                ' Tmp_CurrIndx equals CntCh minus RoundPos here, so this takes exactly the
                ' characters between the marker and the S. For "10 +R  12.6 S", R is at 5 and S at
                ' 13, which gives "  12.6 ".
                Tmp_Expr = Mid(Exprs, RoundPos + 1, Tmp_CurrIndx - 1)
                AmtVal = Jobj.Evaluate(Tmp_Expr)
                If Trim(OperationStr) = "F" Then
                    AmtVal = AmtVal * AttendanceFactor
                ElseIf Trim(OperationStr) = "B" Then
                    AmtVal = AmtVal * AttendanceFactor
                    AmtVal = Math.Round(AmtVal, 0, MidpointRounding.AwayFromZero)
                ElseIf Trim(OperationStr) = "R" Then
                    AmtVal = Math.Round(AmtVal, 0, MidpointRounding.AwayFromZero)
                End If
                ' Splices the value in place of the span, dropping the marker and the S. The
                ' example becomes "10 +13".
                FinalExpr = Left(Exprs, RoundPos - 1) & AmtVal.ToString & Right(Exprs, StrLen - CntCh)

                Exit Do
            End If
            CntCh = CntCh + 1
            Tmp_CurrIndx = Tmp_CurrIndx + 1
        Loop

        RoundOffAndFactor = FinalExpr
    End Function

    ''' <summary>
    ''' Repeats single-pair resolution until no S remains. Each pass removes one S, so the loop ends
    ''' after as many passes as there are pairs.
    ''' </summary>
    Public Function SecondPhasePipe(ByVal strExpr As String, ByVal AttendanceFactor As Double) As String
        Dim RetValXpr As String = strExpr
        While IsFinalConversion(RetValXpr) = False
            RetValXpr = RoundOffAndFactor(RetValXpr, AttendanceFactor)
        End While
        SecondPhasePipe = RetValXpr
    End Function

    ''' <summary>
    ''' Returns the stored formula of a head under a ledger. An error, including a value that cannot
    ''' convert to text, gives "".
    ''' </summary>
    Public Function GetTransHeadExpression(ByVal strTH_ID As String, ByVal strLedgerID As String) As String


        Dim conIMS As Object = New System.Data.OleDb.OleDbConnection
        conIMS.ConnectionString = DatabaseLibrary.ConString
        conIMS.open()

        Dim cmdIMS As System.Data.OleDb.OleDbCommand
        cmdIMS = New System.Data.OleDb.OleDbCommand _
                ("Select Expression From P_LedgerAutoDetails Where TH_ID=? And LedgerID=?", conIMS)
        ' OleDb binds ? placeholders by position, not by name, so parameters must be added in the
        ' order they appear in the SQL.
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@TH_ID", Trim(strTH_ID)))
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@LedgerID", Trim(strLedgerID)))

        Try
            GetTransHeadExpression = cmdIMS.ExecuteScalar
        Catch ErrExp As Exception
            GetTransHeadExpression = ""
        End Try

        conIMS.Close()

    End Function

    ''' <summary>
    ''' A missing row makes ExecuteScalar return Nothing, which becomes 0 as a Byte. An
    ''' unconvertible value is caught and also gives 0. The course and part lookups below follow the
    ''' same pattern.
    ''' </summary>
    Public Function GetEffectedV_Type(ByVal strTH_ID As String, ByVal strLedgerID As String) As Byte

        Dim conIMS As Object = New System.Data.OleDb.OleDbConnection
        conIMS.ConnectionString = DatabaseLibrary.ConString
        conIMS.open()

        Dim cmdIMS As System.Data.OleDb.OleDbCommand
        cmdIMS = New System.Data.OleDb.OleDbCommand _
                ("Select EffectedVoucherTypeCode From P_LedgerAutoDetails Where TH_ID=? And LedgerID=?", conIMS)
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@TH_ID", Trim(strTH_ID)))
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@LedgerID", Trim(strLedgerID)))


        Try
            GetEffectedV_Type = cmdIMS.ExecuteScalar
        Catch ErrExp As Exception
            GetEffectedV_Type = 0
        End Try
        conIMS.Close()

    End Function

    Public Function GetEffectedCourseCode(ByVal strTH_ID As String, ByVal strLedgerID As String) As String

        Dim conIMS As Object = New System.Data.OleDb.OleDbConnection
        conIMS.ConnectionString = DatabaseLibrary.ConString
        conIMS.open()

        Dim cmdIMS As System.Data.OleDb.OleDbCommand
        cmdIMS = New System.Data.OleDb.OleDbCommand _
                ("Select CourseCode From P_LedgerAutoDetails Where TH_ID=? And LedgerID=?", conIMS)
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@TH_ID", Trim(strTH_ID)))
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@LedgerID", Trim(strLedgerID)))


        Try
            GetEffectedCourseCode = cmdIMS.ExecuteScalar
        Catch ErrExp As Exception
            GetEffectedCourseCode = ""
        End Try
        conIMS.Close()

    End Function

    Public Function GetEffectedPartSeqNo(ByVal strTH_ID As String, ByVal strLedgerID As String) As Byte

        Dim conIMS As Object = New System.Data.OleDb.OleDbConnection
        conIMS.ConnectionString = DatabaseLibrary.ConString
        conIMS.open()

        Dim cmdIMS As System.Data.OleDb.OleDbCommand
        cmdIMS = New System.Data.OleDb.OleDbCommand _
                ("Select PartSeqNo From P_LedgerAutoDetails Where TH_ID=? And LedgerID=?", conIMS)
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@TH_ID", Trim(strTH_ID)))
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@LedgerID", Trim(strLedgerID)))


        Try
            GetEffectedPartSeqNo = cmdIMS.ExecuteScalar
        Catch ErrExp As Exception
            GetEffectedPartSeqNo = 0
        End Try
        conIMS.Close()

    End Function

    ''' <summary>
    ''' Decides whether a token is priced from voucher tables under the given voucher type. It
    ''' checks the token against the head tables that type uses: 101/102 within that voucher type,
    ''' 103 across all types, 112 in the receipt heads, and 111 by name only.
    ''' </summary>
    Public Function IsReceiptHead(ByVal VoucherTypeNo As Byte, ByVal Rec_Head As String) As Boolean

        Dim conIMS As Object = New System.Data.OleDb.OleDbConnection
        Dim cmdIMS As System.Data.OleDb.OleDbCommand

        conIMS.ConnectionString = DatabaseLibrary.ConString
        conIMS.open()

        ' This starts as True, so "All" and any voucher type outside the branches below count as
        ' receipt heads. Such types then reach GetTHDoubleValue, which gives 0 for them.
        IsReceiptHead = True

        If Trim(Rec_Head) = "All" Then
            conIMS.Close()
            Exit Function
        End If

        If VoucherTypeNo = 101 Or VoucherTypeNo = 102 Then

            cmdIMS = New System.Data.OleDb.OleDbCommand _
                    ("Select FH_Code From P_FH_InVoucher Where V_Type=? And FH_Code=?", conIMS)
            cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@V_Type", VoucherTypeNo))
            cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FH_Code", Rec_Head))
            ' With no matching row, Trim(Nothing) is "", so a blank token counts as a receipt head
            ' for 101, 102, 103 and 112.
            If Trim(cmdIMS.ExecuteScalar) = Trim(Rec_Head) Then
                IsReceiptHead = True
            Else
                IsReceiptHead = False
            End If
        ElseIf VoucherTypeNo = 112 Then

            cmdIMS = New System.Data.OleDb.OleDbCommand _
                    ("Select RC_Code From P_ReceiptHead Where RC_Code=?", conIMS)
            cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RC_Code", Rec_Head))
            If Trim(cmdIMS.ExecuteScalar) = Trim(Rec_Head) Then
                IsReceiptHead = True
            Else
                IsReceiptHead = False
            End If
        ElseIf VoucherTypeNo = 103 Then

            cmdIMS = New System.Data.OleDb.OleDbCommand _
                    ("Select FH_Code From P_FH_InVoucher Where FH_Code=?", conIMS)
            cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FH_Code", Rec_Head))
            If Trim(cmdIMS.ExecuteScalar) = Trim(Rec_Head) Then
                IsReceiptHead = True
            Else
                IsReceiptHead = False
            End If
        ElseIf VoucherTypeNo = 111 Then
            ' Type 111 runs no query; only this literal name matches.
            If Trim(Rec_Head) = "FormSaleAmount" Then
                IsReceiptHead = True
            Else
                IsReceiptHead = False
            End If
        End If
        conIMS.Close()

    End Function
    ''' <summary>
    ''' Sums posted amounts for one receipt head between the two dates, inclusive. Only rows with
    ''' Flag 'O' are counted, and the voucher tables are joined on V_No and V_Type. A sum over no
    ''' rows returns a database null, whose conversion fails, so the Catch yields 0.
    ''' </summary>
    Private Function GetTHDoubleValue(ByVal VoucherTypeNo As Byte, ByVal Rec_Head As String, ByVal Rec_Date As Date, ByVal Rec_DateTo As Date, ByVal CourseCode As String, ByVal PartSeqNo As Byte) As Double

        Dim conIMS As Object = New System.Data.OleDb.OleDbConnection
        Dim cmdIMS As System.Data.OleDb.OleDbCommand

        conIMS.ConnectionString = DatabaseLibrary.ConString
        conIMS.open()

        ' Voucher types other than 101, 102, 103, 111 and 112 run no query and keep this 0.
        GetTHDoubleValue = 0

        Dim str As String = ""

        If VoucherTypeNo = 101 Or VoucherTypeNo = 102 Then


            ' "All" skips the course filter, and the matching parameter below is left out.
            If Trim(CourseCode) <> "All" Then
                str = str & " And CourseCode=? "
            End If

            If PartSeqNo <> 0 Then
                ' The part number is written into the SQL text rather than bound, so it adds no ?
                ' and does not shift parameter order.
                str = str & " And Part_Seq_No=" & PartSeqNo & " "
            End If



            cmdIMS = New System.Data.OleDb.OleDbCommand _
                    ("Select Sum(Amt_Deposited) From P_FeeVoucher,P_FeeVoucherDetails Where P_FeeVoucherDetails.V_Type=? And FH_Code=? And V_Date >=" & _
                    CommonLibrary.MakeDateConstForDisp(Rec_Date, CommonLibrary.G__DATABASE_ENV) & _
                    " And V_Date <=" & CommonLibrary.MakeDateConstForDisp(Rec_DateTo, CommonLibrary.G__DATABASE_ENV) & _
                    " And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And Flag='O' " & str, conIMS)
            ' Added in placeholder order: voucher type and head first, then the optional course,
            ' which is the last ? in the text.
            cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@V_Type", VoucherTypeNo))
            cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FH_Code", Rec_Head))
            If Trim(CourseCode) <> "All" Then
                cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
            End If
            Try
                GetTHDoubleValue = cmdIMS.ExecuteScalar
            Catch ExpErrVal As Exception
                GetTHDoubleValue = 0.0
            End Try

        ElseIf VoucherTypeNo = 112 Then
            ' Here "All" drops the head filter and sums every receipt head. Types 101 and 102 have
            ' no such case and look up "All" as a head code.
            If Trim(Rec_Head) <> "All" Then
                cmdIMS = New System.Data.OleDb.OleDbCommand _
                        ("Select Sum(Amount) From P_ReceiptVoucher,P_ReceiptVoucherDetails Where RC_Code=? And V_Date >=" & _
                        CommonLibrary.MakeDateConstForDisp(Rec_Date, CommonLibrary.G__DATABASE_ENV) & _
                        " And V_Date <=" & CommonLibrary.MakeDateConstForDisp(Rec_DateTo, CommonLibrary.G__DATABASE_ENV) & _
                        " And P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And Flag='O'", conIMS)
                cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RC_Code", Rec_Head))

            Else
                cmdIMS = New System.Data.OleDb.OleDbCommand _
                        ("Select Sum(Amount) From P_ReceiptVoucher,P_ReceiptVoucherDetails Where V_Date >=" & _
                        CommonLibrary.MakeDateConstForDisp(Rec_Date, CommonLibrary.G__DATABASE_ENV) & _
                        " And V_Date <=" & CommonLibrary.MakeDateConstForDisp(Rec_DateTo, CommonLibrary.G__DATABASE_ENV) & _
                        " And P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And Flag='O'", conIMS)
            End If
            Try
                GetTHDoubleValue = cmdIMS.ExecuteScalar
            Catch ExpErrVal As Exception
                GetTHDoubleValue = 0.0
            End Try
        ElseIf VoucherTypeNo = 103 Then
            If Trim(Rec_Head) <> "All" Then
                cmdIMS = New System.Data.OleDb.OleDbCommand _
                        ("Select Sum(AmtRefunded) From P_RefundVoucher,P_RefundAgainstDetails Where FH_Code=? And V_Date >=" & _
                        CommonLibrary.MakeDateConstForDisp(Rec_Date, CommonLibrary.G__DATABASE_ENV) & _
                        " And V_Date <=" & CommonLibrary.MakeDateConstForDisp(Rec_DateTo, CommonLibrary.G__DATABASE_ENV) & _
                        " And P_RefundVoucher.V_No=P_RefundAgainstDetails.V_No And P_RefundVoucher.V_Type=P_RefundAgainstDetails.V_Type And Flag='O'", conIMS)
                cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FH_Code", Rec_Head))
            Else
                cmdIMS = New System.Data.OleDb.OleDbCommand _
                        ("Select Sum(AmtRefunded) From P_RefundVoucher,P_RefundAgainstDetails Where V_Date >=" & _
                        CommonLibrary.MakeDateConstForDisp(Rec_Date, CommonLibrary.G__DATABASE_ENV) & _
                        " And V_Date <=" & CommonLibrary.MakeDateConstForDisp(Rec_DateTo, CommonLibrary.G__DATABASE_ENV) & _
                        " And P_RefundVoucher.V_No=P_RefundAgainstDetails.V_No And P_RefundVoucher.V_Type=P_RefundAgainstDetails.V_Type And Flag='O'", conIMS)
            End If

            Try
                GetTHDoubleValue = cmdIMS.ExecuteScalar
            Catch ExpErrVal As Exception
                GetTHDoubleValue = 0.0
            End Try
        ElseIf VoucherTypeNo = 111 Then

            ' Type 111 ignores the head, course and part, and sums all form sales in the range.
            cmdIMS = New System.Data.OleDb.OleDbCommand _
            ("Select Sum(Amount) From P_FormSale Where V_Date >=" & _
            CommonLibrary.MakeDateConstForDisp(Rec_Date, CommonLibrary.G__DATABASE_ENV) & _
            " And V_Date <=" & CommonLibrary.MakeDateConstForDisp(Rec_DateTo, CommonLibrary.G__DATABASE_ENV) & _
            " And Flag='O'", conIMS)
            Try
                GetTHDoubleValue = cmdIMS.ExecuteScalar
            Catch ExpErrVal As Exception
                GetTHDoubleValue = 0
            End Try

        End If

        conIMS.Close()

    End Function

    ''' <summary>
    ''' A single character is tested. A space trims to "" and so is not an operator.
    ''' </summary>
    Public Function IsOperator(ByVal strExp As String) As Boolean
        If Trim(strExp) = "+" Or Trim(strExp) = "-" Or Trim(strExp) = "*" Or Trim(strExp) = "/" Then
            IsOperator = True
        Else
            IsOperator = False
        End If
    End Function
    Public Function IsParenthesis(ByVal strExp As String) As Boolean
        If Trim(strExp) = "(" Or Trim(strExp) = ")" Then
            IsParenthesis = True
        Else
            IsParenthesis = False
        End If
    End Function

    ''' <summary>
    ''' True when the trimmed text is non-empty and made only of digits and dots. A sign is never
    ''' part of it, since "-" already splits tokens.
    ''' </summary>
    Public Function IsStrDigits(ByVal strDgt As String) As Boolean
        Dim strSrchVal As String = Trim(strDgt)
        Dim LenVal As Integer = strSrchVal.Length
        Dim CntVal As Integer = 1
        Dim ByVal_Renamed As String = ""

        Dim AllCharsDigits_Renamed As Boolean

        AllCharsDigits_Renamed = True

        If Trim(strSrchVal) = "" Then
            AllCharsDigits_Renamed = False
            GoTo ExitLoop
        End If

        Do While CntVal <= LenVal
            ByVal_Renamed = Mid(strSrchVal, CntVal, 1)

            If Trim(ByVal_Renamed) = "0" Or Trim(ByVal_Renamed) = "1" Or Trim(ByVal_Renamed) = "2" _
            Or Trim(ByVal_Renamed) = "3" Or Trim(ByVal_Renamed) = "4" Or Trim(ByVal_Renamed) = "5" _
            Or Trim(ByVal_Renamed) = "6" Or Trim(ByVal_Renamed) = "7" Or Trim(ByVal_Renamed) = "8" _
            Or Trim(ByVal_Renamed) = "9" Or Trim(ByVal_Renamed) = "." Then
            Else
                AllCharsDigits_Renamed = False
                GoTo ExitLoop
            End If
            CntVal = CntVal + 1
        Loop
ExitLoop:
        If AllCharsDigits_Renamed Then
            IsStrDigits = True
        Else
            IsStrDigits = False
        End If
    End Function

    ''' <summary>
    ''' True only when the IsRoundOff column trims to "Y". A missing row gives Nothing, which trims
    ''' to "" and so gives False, and an error gives "N". Parameters follow this query's own order:
    ''' ledger first, then head.
    ''' </summary>
    Public Function IsRoundOffPH(ByVal LedgerID As String, ByVal TH_ID As String) As Boolean

        Dim conIMS As Object = New System.Data.OleDb.OleDbConnection
        conIMS.ConnectionString = DatabaseLibrary.ConString
        conIMS.open()

        Dim cmdIMS As System.Data.OleDb.OleDbCommand
        cmdIMS = New System.Data.OleDb.OleDbCommand _
                ("Select IsRoundOff From P_LedgerAutoDetails Where LedgerID=? And TH_ID=?", conIMS)

        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
        cmdIMS.Parameters.Add(New System.Data.OleDb.OleDbParameter("@TH_ID", Trim(TH_ID)))


        Dim result As String

        Try
            result = cmdIMS.ExecuteScalar
        Catch ExpErr As Exception
            result = "N"
        End Try

        conIMS.Close()
        If Trim(result) = "Y" Then
            IsRoundOffPH = True
        Else
            IsRoundOffPH = False
        End If

    End Function
End Module
