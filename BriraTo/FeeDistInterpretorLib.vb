''' <summary>
''' Computes the numeric value of a fee-distribution head for one column and date range by turning
''' its stored formula into an arithmetic string and evaluating it. GetTransHeadValueFD drives the
''' work. ConvertExpressionInDigitExpressionFD splits a formula into tokens and replaces each
''' receipt head with an amount summed by GetTHDoubleValueFD. It expands every other head
''' recursively from its own formula in P_FeeDistributionExp, wrapping round-off heads in R…S
''' markers. SecondPhasePipeFD then collapses each marked span to a number, and SelvoRix.JClass
''' evaluates what remains; all expansion appends to the shared G__DigitStr buffer.
''' </summary>
Module FeeDistInterpretorLib

''' <summary>
''' Output buffer for the expression being built; nested calls of
''' ConvertExpressionInDigitExpressionFD append to it in order, so one conversion must finish before
''' another starts.
''' </summary>
Public G__DigitStr As String

''' <summary>
''' Returns the value of TransHeadID for ColID between the two dates, inclusive on both ends since
''' the SQL uses &gt;= and &lt;=. The head ID itself is passed as the expression, so the converter
''' sees it as one token and expands it like any nested head. An evaluation error gives 0, while
''' database errors raised outside any Try still reach the caller.
''' </summary>
Public Function GetTransHeadValueFD(ByVal TransHeadID As String, _
                                    ByVal ColID As String, _
                                    ByVal TransDateFrom As Date, _
                                    ByVal TransDateTo As Date) As Double


  Dim jObj As New SelvoRix.JClass
  Dim TempValue As Double
  Dim ArithmeticValue As Double
  Dim CourseCode As String
  Dim PartSeqNo As Byte
  Dim EffectedV_Type As Byte

  ' These settings of the top head decide which voucher data feeds its receipt heads; each nested
  ' head later reads its own.
  EffectedV_Type = GetEffectedV_TypeFD(TransHeadID, ColID)
  CourseCode = GetEffectedCourseCodeFD(TransHeadID, ColID)
  PartSeqNo = GetEffectedPartSeqNoFD(TransHeadID, ColID)

  ' Must be cleared here because the converter only ever appends to the buffer.
  G__DigitStr = ""


  'Call function
  ConvertExpressionInDigitExpressionFD(TransHeadID, _
                                     ColID, _
                                     TransDateFrom, _
                                     TransDateTo, _
                                     EffectedV_Type, _
                                     CourseCode, _
                                     PartSeqNo)

  ' A factor of 1 leaves F and B values unscaled; the converter itself only emits R markers, which
  ' are rounded here.
  G__DigitStr = SecondPhasePipeFD(G__DigitStr, 1)

  ' Example: "R  (  1000 +  500 )S" collapses to "1500" in the second phase, and Evaluate then
  ' returns 1500.
  Try
    ArithmeticValue = jObj.Evaluate(G__DigitStr)
  Catch ex As Exception
    ArithmeticValue = 0
  End Try


  GetTransHeadValueFD = ArithmeticValue

End Function

''' <summary>
''' Walks the formula one character at a time, collecting every character other than + - * / ( )
''' into a token and flushing the token when a delimiter arrives. A numeric token is copied as is, a
''' receipt head becomes its summed amount, and any other non-empty head is replaced by its own
''' formula in parentheses, converted recursively with that head's voucher type, course and part.
''' Example: "A+B" with receipt heads worth 1000 and 500 appends roughly "1000 + 500".
''' </summary>
Private Sub ConvertExpressionInDigitExpressionFD(ByVal strHeadExpr As String, _
                                                 ByVal ColID As String, _
                                                 ByVal TransDate As Date, _
                                                 ByVal TransDateTo As Date, _
                                                 ByVal EffectedVType As Byte, _
                                                 ByVal EffectedCourse As String, _
                                                 ByVal EffectedPart As Byte)

  Dim i As Integer
  Dim strExpr As String
  Dim j As Integer
  Dim strHead_ID As String
  Dim strR_B_F As String
  Dim strR_B_F_S As String


  ' Start empty so that an expression with no round-off heads adds no markers.
  strR_B_F = ""
  strR_B_F_S = ""

  strExpr = Trim(strHeadExpr)
  j = strExpr.Length

  i = 1
  strHead_ID = ""
  ' Two delimiters in a row flush an empty token; the IIf and the non-empty test below keep such a
  ' token from producing a value.
  While (i <= j)
    If IsOperatorFD(Mid(strExpr, i, 1)) Or _
       IsParenthesisFD(Mid(strExpr, i, 1)) Then

      If IsStrDigitsFD(strHead_ID) Then
        G__DigitStr = Trim(G__DigitStr) & " " & _
                        Trim(strHead_ID) & " " & _
                        Mid(strExpr, i, 1)
      Else

        ' The round-off flag is looked up per token under the same ColID all through the
        ' recursion.
        If IsRoundOffPHFD(ColID, strHead_ID) Then
          strR_B_F = "R"
          strR_B_F_S = "S"
        Else
          strR_B_F = ""
          strR_B_F_S = ""
        End If

        'Here check this is actual 
        If IsReceiptHeadFD(EffectedVType, strHead_ID) Then
          ' Str always writes a period as the decimal separator and puts a leading space before
          ' positive values, which the surrounding spaces absorb; R and S enclose just this value.
          G__DigitStr = Trim(G__DigitStr) & Trim(strR_B_F) & " " & _
                          IIf(Trim(strHead_ID) = "", "", Str(GetTHDoubleValueFD(EffectedVType, _
                                                                                strHead_ID, _
                                                                                TransDate, _
                                                                                TransDateTo, _
                                                                                EffectedCourse, _
                                                                                EffectedPart))) & " " & _
                          Trim(strR_B_F_S) & Mid(strExpr, i, 1)
        Else
          'This is simply fee head
          If Trim(strHead_ID) <> "" Then
            ' R is written before the recursive call writes the sub-formula and S after it, so the
            ' marker pair encloses the whole expansion.
            G__DigitStr = Trim(G__DigitStr) & Trim(strR_B_F)
            ' The parentheses keep the sub-formula grouped once substituted, so A*(B+C) is not
            ' read as A*B+C.
            ConvertExpressionInDigitExpressionFD("(" & Trim(GetTransHeadExpressionFD(strHead_ID, ColID)) & ")", _
                                               ColID, _
                                               TransDate, _
                                               TransDateTo, _
                                               GetEffectedV_TypeFD(strHead_ID, ColID), _
                                               GetEffectedCourseCodeFD(strHead_ID, ColID), _
                                               GetEffectedPartSeqNoFD(strHead_ID, ColID))
            G__DigitStr = Trim(G__DigitStr) & Trim(strR_B_F_S)
            G__DigitStr = Trim(G__DigitStr) & " " & Mid(strExpr, i, 1)
          Else
            G__DigitStr = Trim(G__DigitStr) & " " & Mid(strExpr, i, 1)
          End If
        End If
      End If
      ' Start a fresh token after each delimiter.
      strHead_ID = ""
    Else
      ' Letters, spaces and any other non-delimiter character extend the current head ID.
      strHead_ID = strHead_ID & Mid(strExpr, i, 1)
    End If
    i = i + 1
  End While

  ' The last token has no closing delimiter, so it is flushed here with the same rules; i is now
  ' one past the end, where Mid returns an empty string, so no character follows it.
  If IsStrDigitsFD(strHead_ID) Then
    G__DigitStr = Trim(G__DigitStr) & " " & _
                    Trim(strHead_ID) & " " & _
                    Mid(strExpr, i, 1)
  Else

    If IsRoundOffPHFD(ColID, strHead_ID) Then
      strR_B_F = "R"
      strR_B_F_S = "S"
    Else
      strR_B_F = ""
      strR_B_F_S = ""
    End If

    'Here check this is actual 
    If IsReceiptHeadFD(EffectedVType, strHead_ID) Then
      G__DigitStr = Trim(G__DigitStr) & Trim(strR_B_F) & " " & _
                      IIf(Trim(strHead_ID) = "", "", Str(GetTHDoubleValueFD(EffectedVType, _
                                                                            strHead_ID, _
                                                                            TransDate, _
                                                                            TransDateTo, _
                                                                            EffectedCourse, _
                                                                            EffectedPart))) & " " & _
                      Trim(strR_B_F_S) & Mid(strExpr, i, 1)
    Else
      'This is simply fee head
      If Trim(strHead_ID) <> "" Then
        G__DigitStr = Trim(G__DigitStr) & Trim(strR_B_F)
        ConvertExpressionInDigitExpressionFD("(" & Trim(GetTransHeadExpressionFD(strHead_ID, ColID)) & ")", _
                                           ColID, _
                                           TransDate, _
                                           TransDateTo, _
                                           GetEffectedV_TypeFD(strHead_ID, ColID), _
                                           GetEffectedCourseCodeFD(strHead_ID, ColID), _
                                           GetEffectedPartSeqNoFD(strHead_ID, ColID))
        G__DigitStr = Trim(G__DigitStr) & Trim(strR_B_F_S)
        G__DigitStr = Trim(G__DigitStr) & " " & Mid(strExpr, i, 1)
      Else
        G__DigitStr = Trim(G__DigitStr) & " " & Mid(strExpr, i, 1)
      End If
    End If
  End If

End Sub

''' <summary>
''' True when the expression holds no "S" character, which is how the second phase knows every R…S
''' span has been collapsed.
''' </summary>
Private Function IsFinalConversionFD(ByVal strExpr As String) As String

  Dim i As Integer
  Dim j As Integer
  Dim blnFinal As Boolean
  i = 1
  j = strExpr.Length
  blnFinal = True
  While i <= j

    If Mid(strExpr, i, 1) = "S" Then
      blnFinal = False
      Exit While
    End If
    i = i + 1
  End While

  IsFinalConversionFD = blnFinal

End Function

''' <summary>
''' Collapses one marked span per call: it scans left to right, remembers the latest R, F or B, and
''' at the first S evaluates the text strictly between that marker and the S. Because markers in
''' converter output nest like parentheses, the latest opener before the first closer is the
''' innermost pair. R rounds, F multiplies by AttendanceFactor, and B multiplies and then rounds.
''' </summary>
Private Function RoundOffAndFactorFD(ByVal strExpr As String, _
                                   ByVal AttendanceFactor As Double) As String

  Dim i As Integer
  Dim NewStrExpr As String
  Dim celValue As Double
  Dim jObj As New SelvoRix.JClass
  Dim TotalLength As Integer
  Dim StrElement As String
  Dim strR_B_F As String
  Dim iStr_R_B_F As Integer
  Dim strTHExpr As String
  Dim iCountR_B_F As Integer
  Dim strFinalExpr As String

  NewStrExpr = strExpr
  TotalLength = NewStrExpr.Length
  i = 1

  strFinalExpr = ""

  strR_B_F = ""
  Do While i <= TotalLength

    StrElement = Mid(NewStrExpr, i, 1)

    If Trim(StrElement) = "R" Or Trim(StrElement) = "F" Or Trim(StrElement) = "B" Then
      ' The counter restarts at each marker and grows once per following character, so at the S it
      ' equals the distance from marker to S.
      iStr_R_B_F = i
      iCountR_B_F = 0

      strR_B_F = Trim(StrElement)
    End If

    If Trim(StrElement) = "S" Then

      ' Length count−1 takes only the characters between marker and S; a marker at 1 and an S at
      ' 10 give count 9 and positions 2 to 9.
      strTHExpr = Mid(NewStrExpr, iStr_R_B_F + 1, iCountR_B_F - 1)

      celValue = jObj.Evaluate(strTHExpr)

      If Trim(strR_B_F) = "F" Then
        celValue = celValue * AttendanceFactor

      ElseIf Trim(strR_B_F) = "B" Then
        celValue = celValue * AttendanceFactor
        ' AwayFromZero turns 2.5 into 3 and −2.5 into −3, where the default to-even rounding would
        ' give 2 and −2.
        celValue = Math.Round(celValue, 0, MidpointRounding.AwayFromZero)

      ElseIf Trim(strR_B_F) = "R" Then
        celValue = Math.Round(celValue, 0, MidpointRounding.AwayFromZero)
      End If

      ' Keeps the text before the marker and after the S, dropping both marker characters; "R
      ' 1234.5 S+ 10" becomes "1235+ 10".
      strFinalExpr = Left(NewStrExpr, iStr_R_B_F - 1) & celValue.ToString() & Right(NewStrExpr, TotalLength - i)
      Exit Do

    End If
    i = i + 1
    iCountR_B_F = iCountR_B_F + 1
  Loop

  ' With no S in the input, the result stays an empty string.
  RoundOffAndFactorFD = strFinalExpr
End Function


''' <summary>
''' Applies RoundOffAndFactorFD until no S remains; each pass removes one marker pair, so nested
''' round-off heads resolve from the inside out and the loop runs once per pair.
''' </summary>
Public Function SecondPhasePipeFD(ByVal strExpr As String, _
                                ByVal AttendanceFactor As Double) As String

  Dim strExpr_Old As String
  Dim strExpr_New As String

  strExpr_Old = strExpr
  While IsFinalConversionFD(strExpr_Old) = False

    strExpr_New = RoundOffAndFactorFD(strExpr_Old, AttendanceFactor)
    strExpr_Old = strExpr_New
  End While

  SecondPhasePipeFD = strExpr_Old

End Function


''' <summary>
''' Returns a head's stored formula for one column. OleDb binds ? placeholders by position, so
''' parameters must be added in the order they appear in the SQL; the @ names play no part in
''' matching. No row leaves the result Nothing, which the caller's Trim turns into an empty formula.
''' </summary>
Public Function GetTransHeadExpressionFD(ByVal strTH_ID As String, _
                                       ByVal strColID As String) As String

  Dim cnObj As Object = New OleDb.OleDbConnection
  Dim cmdObj As OleDb.OleDbCommand

  'open the connection
  cnObj.ConnectionString = DatabaseLibrary.ConString
  cnObj.Open()

  'Get Transaction head id for this center
  cmdObj = New OleDb.OleDbCommand("Select Expression From P_FeeDistributionExp Where TH_ID=? And ColID=?", cnObj)
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(strTH_ID)))
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@ColID", Trim(strColID)))
  Try
    GetTransHeadExpressionFD = cmdObj.ExecuteScalar()
  Catch ex As Exception
    GetTransHeadExpressionFD = ""
  End Try
  'Done
  cnObj.Close()

End Function

''' <summary>
''' The voucher types handled by IsReceiptHeadFD and GetTHDoubleValueFD are 101, 102, 103, 111 and
''' 112. No row converts to 0, and a NULL column fails the Byte conversion and is caught as 0, a
''' type those functions treat as yielding 0.
''' </summary>
Public Function GetEffectedV_TypeFD(ByVal strTH_ID As String, _
                                       ByVal strColID As String) As Byte

  Dim cnObj As Object = New OleDb.OleDbConnection
  Dim cmdObj As OleDb.OleDbCommand

  'open the connection
  cnObj.ConnectionString = DatabaseLibrary.ConString
  cnObj.Open()

  'Get Transaction head id for this center
  cmdObj = New OleDb.OleDbCommand("Select EffectedVoucherTypeCode From P_FeeDistributionExp Where TH_ID=? And ColID=?", cnObj)
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(strTH_ID)))
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@ColID", Trim(strColID)))
  Try
    GetEffectedV_TypeFD = cmdObj.ExecuteScalar()
  Catch ex As Exception
    GetEffectedV_TypeFD = 0
  End Try
  'Done
  cnObj.Close()

End Function

''' <summary>
''' "All" turns off the course filter in GetTHDoubleValueFD; no row gives Nothing.
''' </summary>
Public Function GetEffectedCourseCodeFD(ByVal strTH_ID As String, _
                                       ByVal strColID As String) As String

  Dim cnObj As Object = New OleDb.OleDbConnection
  Dim cmdObj As OleDb.OleDbCommand

  'open the connection
  cnObj.ConnectionString = DatabaseLibrary.ConString
  cnObj.Open()

  'Get Transaction head id for this center
  cmdObj = New OleDb.OleDbCommand("Select CourseCode From P_FeeDistributionExp Where TH_ID=? And ColID=?", cnObj)
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(strTH_ID)))
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@ColID", Trim(strColID)))
  Try
    GetEffectedCourseCodeFD = cmdObj.ExecuteScalar()
  Catch ex As Exception
    GetEffectedCourseCodeFD = ""
  End Try
  'Done
  cnObj.Close()

End Function

''' <summary>
''' A result of 0, whether stored, from no row or from a failed conversion, turns off the part
''' filter in GetTHDoubleValueFD.
''' </summary>
Public Function GetEffectedPartSeqNoFD(ByVal strTH_ID As String, _
                                       ByVal strColID As String) As Byte

  Dim cnObj As Object = New OleDb.OleDbConnection
  Dim cmdObj As OleDb.OleDbCommand

  'open the connection
  cnObj.ConnectionString = DatabaseLibrary.ConString
  cnObj.Open()

  'Get Transaction head id for this center
  cmdObj = New OleDb.OleDbCommand("Select PartSeqNo From P_FeeDistributionExp Where TH_ID=? And ColID=?", cnObj)
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(strTH_ID)))
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@ColID", Trim(strColID)))
  Try
    GetEffectedPartSeqNoFD = cmdObj.ExecuteScalar()
  Catch ex As Exception
    GetEffectedPartSeqNoFD = 0
  End Try
  'Done
  cnObj.Close()

End Function


''' <summary>
''' Decides whether a token is read directly from voucher data (True) or expanded as another head's
''' formula (False). The queries here sit outside any Try, so a database error reaches the caller.
''' </summary>
Public Function IsReceiptHeadFD(ByVal VoucherTypeNo As Byte, _
                              ByVal Rec_Head As String) As Boolean

  Dim cnObj As Object = New OleDb.OleDbConnection
  Dim cmdObj As OleDb.OleDbCommand
  Dim blnFee As Boolean

  'open the connection
  cnObj.ConnectionString = DatabaseLibrary.ConString
  cnObj.Open()

  blnFee = True
  ' The connection is closed before this early exit because the close at the end is skipped.
  If Trim(Rec_Head) = "All" Then

    'Close the object
    cnObj.Close()
    IsReceiptHeadFD = blnFee
    Exit Function

  End If

  'For Receipt Voucher
  If VoucherTypeNo = 101 Or _
     VoucherTypeNo = 102 Then

    cmdObj = New OleDb.OleDbCommand("Select FH_Code From P_FH_InVoucher Where V_Type=? And FH_Code=?", cnObj)
    cmdObj.Parameters.Add(New OleDb.OleDbParameter("@V_Type", VoucherTypeNo))
    cmdObj.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Rec_Head))

    ' Matching compares the returned code with the head; with no row Trim of Nothing is empty, so
    ' only an empty head matches.
    If Trim(cmdObj.ExecuteScalar()) = Trim(Rec_Head) Then
      blnFee = True
    Else
      blnFee = False
    End If

    'For the Apply 
  ElseIf VoucherTypeNo = 112 Then


    cmdObj = New OleDb.OleDbCommand("Select RC_Code From P_ReceiptHead Where RC_Code=?", cnObj)
    cmdObj.Parameters.Add(New OleDb.OleDbParameter("@RC_Code", Rec_Head))

    If Trim(cmdObj.ExecuteScalar()) = Trim(Rec_Head) Then
      blnFee = True
    Else
      blnFee = False
    End If

    'For the refund issue 
  ElseIf VoucherTypeNo = 103 Then

    ' With no V_Type condition, the code counts if it is listed under any voucher type.
    cmdObj = New OleDb.OleDbCommand("Select FH_Code From P_FH_InVoucher Where FH_Code=?", cnObj)
    cmdObj.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Rec_Head))

    If Trim(cmdObj.ExecuteScalar()) = Trim(Rec_Head) Then
      blnFee = True
    Else
      blnFee = False
    End If

  ElseIf VoucherTypeNo = 111 Then
    'For the Form Sale Amount
    If Trim(Rec_Head) = "FormSaleAmount" Then
      blnFee = True
    Else
      blnFee = False
    End If

  End If

  'Close the object
  cnObj.Close()

  IsReceiptHeadFD = blnFee

End Function


''' <summary>
''' Sums the amounts recorded for one head between the two dates, inclusive, counting only rows
''' whose Flag is 'O'; table and column depend on the voucher type. SQL SUM over no rows gives NULL,
''' whose conversion to Double fails, so an empty range returns 0 through the Catch.
''' </summary>
Private Function GetTHDoubleValueFD(ByVal VoucherTypeNo As Byte, _
                                  ByVal Rec_Head As String, _
                                  ByVal Rec_Date As Date, _
                                  ByVal Rec_DateTo As Date, _
                                  ByVal CourseCode As String, _
                                  ByVal PartSeqNo As Byte) As Double

  Dim cnObj As Object = New OleDb.OleDbConnection
  Dim cmdObj As OleDb.OleDbCommand
  Dim dblFHValue As Double
  Dim strExpr As String

  'open the connection
  cnObj.ConnectionString = DatabaseLibrary.ConString
  cnObj.Open()

  ' The value stays 0 when the voucher type matches none of the branches below.
  dblFHValue = 0

  'For Receipt Voucher
  strExpr = ""
  ' Optional filters are built first so the CourseCode placeholder follows those for V_Type and
  ' FH_Code, matching the order the parameters are added below.
  If VoucherTypeNo = 101 Or _
     VoucherTypeNo = 102 Then

    If Trim(CourseCode) <> "All" Then
      strExpr = strExpr & " And CourseCode=? "
    End If

    If PartSeqNo <> 0 Then
      ' The part number is written into the SQL as a literal, so it takes no positional parameter
      ' slot.
      strExpr = strExpr & " And Part_Seq_No=" & PartSeqNo & " "
    End If

    cmdObj = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucher,P_FeeVoucherDetails Where P_FeeVoucherDetails.V_Type=? And " & _
                                  "FH_Code=? And V_Date >=" & _
                                   MakeDateConstForDisp(Rec_Date, G__DATABASE_ENV) & _
                                   " And V_Date <=" & MakeDateConstForDisp(Rec_DateTo, G__DATABASE_ENV) & _
                                   " And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And Flag='O' " & strExpr, cnObj)
    cmdObj.Parameters.Add(New OleDb.OleDbParameter("@V_Type", VoucherTypeNo))
    cmdObj.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Rec_Head))
    ' Added only when its placeholder was, keeping the parameter count equal to the count of ?
    ' marks.
    If Trim(CourseCode) <> "All" Then
      cmdObj.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
    End If

    Try
      dblFHValue = cmdObj.ExecuteScalar()
    Catch ex As Exception
      dblFHValue = 0
    End Try

    'For the Apply 
  ElseIf VoucherTypeNo = 112 Then

    ' "All" drops the RC_Code condition and sums every receipt head in the range.
    If Trim(Rec_Head) <> "All" Then
      cmdObj = New OleDb.OleDbCommand("Select Sum(Amount) From P_ReceiptVoucher,P_ReceiptVoucherDetails Where RC_Code=? And V_Date >=" & _
                                     MakeDateConstForDisp(Rec_Date, G__DATABASE_ENV) & _
                                     " And V_Date <=" & MakeDateConstForDisp(Rec_DateTo, G__DATABASE_ENV) & " And P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And " & _
                                     "P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And Flag='O'", cnObj)
      cmdObj.Parameters.Add(New OleDb.OleDbParameter("@RC_Code", Rec_Head))
    Else
      cmdObj = New OleDb.OleDbCommand("Select Sum(Amount) From P_ReceiptVoucher,P_ReceiptVoucherDetails Where V_Date >=" & _
                                     MakeDateConstForDisp(Rec_Date, G__DATABASE_ENV) & _
                                     " And V_Date <=" & MakeDateConstForDisp(Rec_DateTo, G__DATABASE_ENV) & " And P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And " & _
                                     "P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And Flag='O'", cnObj)

    End If

    Try

      dblFHValue = cmdObj.ExecuteScalar()

    Catch ex As Exception
      dblFHValue = 0

    End Try


    'For the refund issue
  ElseIf VoucherTypeNo = 103 Then


    ' "All" drops the FH_Code condition and sums refunds for every head in the range.
    If Trim(Rec_Head) <> "All" Then

      cmdObj = New OleDb.OleDbCommand("Select Sum(AmtRefunded) From P_RefundVoucher,P_RefundAgainstDetails Where FH_Code=? And V_Date >=" & _
                                     MakeDateConstForDisp(Rec_Date, G__DATABASE_ENV) & _
                                     " And V_Date <=" & _
                                     MakeDateConstForDisp(Rec_DateTo, G__DATABASE_ENV) & _
                                     " And P_RefundVoucher.V_No=P_RefundAgainstDetails.V_No And " & _
                                     "P_RefundVoucher.V_Type=P_RefundAgainstDetails.V_Type And Flag='O'", cnObj)
      cmdObj.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Rec_Head))
    Else


      cmdObj = New OleDb.OleDbCommand("Select Sum(AmtRefunded) From P_RefundVoucher,P_RefundAgainstDetails Where V_Date >=" & _
                                     MakeDateConstForDisp(Rec_Date, G__DATABASE_ENV) & _
                                     " And V_Date <=" & _
                                     MakeDateConstForDisp(Rec_DateTo, G__DATABASE_ENV) & _
                                     " And P_RefundVoucher.V_No=P_RefundAgainstDetails.V_No And " & _
                                     "P_RefundVoucher.V_Type=P_RefundAgainstDetails.V_Type And Flag='O'", cnObj)
    End If


    Try

      dblFHValue = cmdObj.ExecuteScalar()

    Catch ex As Exception

      dblFHValue = 0

    End Try

    'For Form Sale Amount 
  ElseIf VoucherTypeNo = 111 Then

    ' Form sales are summed over the whole range regardless of head, course or part.
    cmdObj = New OleDb.OleDbCommand("Select Sum(Amount) From P_FormSale Where V_Date >=" & _
                                   MakeDateConstForDisp(Rec_Date, G__DATABASE_ENV) & _
                                  " And V_Date <=" & _
                                  MakeDateConstForDisp(Rec_DateTo, G__DATABASE_ENV) & _
                                   " And Flag='O'", cnObj)

    Try

      dblFHValue = cmdObj.ExecuteScalar()

    Catch ex As Exception

      dblFHValue = 0

    End Try

  End If

  'Close the object
  cnObj.Close()

  GetTHDoubleValueFD = dblFHValue

End Function


''' <summary>
''' True only for the four arithmetic operators; because of Trim a space is not an operator and
''' stays inside a token.
''' </summary>
Public Function IsOperatorFD(ByVal strExp As String) As Boolean

  If Trim(strExp) = "+" Or _
    Trim(strExp) = "-" Or _
    Trim(strExp) = "*" Or _
    Trim(strExp) = "/" Then
    IsOperatorFD = True
  Else
    IsOperatorFD = False
  End If

End Function

Public Function IsParenthesisFD(ByVal strExp As String) As Boolean

  If Trim(strExp) = "(" Or Trim(strExp) = ")" Then
    IsParenthesisFD = True
  Else
    IsParenthesisFD = False
  End If

End Function

''' <summary>
''' True for a non-empty string made only of digits and periods after trimming, e.g. "12.5" gives
''' True while "A1" and "" give False; such tokens are copied into the expression as literal
''' numbers.
''' </summary>
Public Function IsStrDigitsFD(ByVal strDgt As String) As Boolean

  Dim i As Integer
  Dim TotalLen As Integer
  Dim strChar As String
  Dim blnDgt As Boolean
  Dim strTrimDgt As String

  strTrimDgt = Trim(strDgt)

  TotalLen = strTrimDgt.Length
  i = 1
  strChar = ""
  blnDgt = True
  If Trim(strTrimDgt) = "" Then
    blnDgt = False
  Else

    While i <= TotalLen

      strChar = Mid(strTrimDgt, i, 1)

      If Trim(strChar) = "0" Or _
          Trim(strChar) = "1" Or _
          Trim(strChar) = "2" Or _
          Trim(strChar) = "3" Or _
          Trim(strChar) = "4" Or _
          Trim(strChar) = "5" Or _
          Trim(strChar) = "6" Or _
          Trim(strChar) = "7" Or _
          Trim(strChar) = "8" Or _
          Trim(strChar) = "9" Or _
          Trim(strChar) = "." Then

      Else
        blnDgt = False
        Exit While

      End If
      i = i + 1
    End While
  End If
  If blnDgt = True Then
    IsStrDigitsFD = True
  Else
    IsStrDigitsFD = False
  End If
End Function

''' <summary>
''' True only when the IsRoundOff column is "Y". No row gives Nothing, whose Trim is empty, and an
''' error gives "N", so both count as False. The placeholders here come in ColID, TH_ID order, the
''' reverse of the other lookups, and the parameters follow that order.
''' </summary>
Public Function IsRoundOffPHFD(ByVal ColID As String, _
                             ByVal TH_ID As String) As Boolean

  Dim cnObj As Object = New OleDb.OleDbConnection
  Dim cmdObj As OleDb.OleDbCommand
  Dim strRoundOff As String


  'open the connection
  cnObj.ConnectionString = DatabaseLibrary.ConString
  cnObj.Open()

  cmdObj = New OleDb.OleDbCommand("Select IsRoundOff From P_FeeDistributionExp Where ColID=? And TH_ID=?", cnObj)
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@ColID", Trim(ColID)))
  cmdObj.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(TH_ID)))
  Try
    strRoundOff = cmdObj.ExecuteScalar()
  Catch ex As Exception
    strRoundOff = "N"
  End Try


  cnObj.Close()

  If Trim(strRoundOff) = "Y" Then
    IsRoundOffPHFD = True
  Else
    IsRoundOffPHFD = False
  End If

End Function


End Module
