Imports System.Data.OleDb
''' <summary>
''' Pay head and employee look-ups of the payroll screens. Amounts come from the PS_* tables that
''' the screens write; a head's formula (Expression) is worked out by SelvoRix.
''' </summary>
Module PayRollHeadsLib
    Public Const G__STARTMONTHOFYEAR As Byte = 4
    Private ReadOnly TextFields() As String = {"Emp_Name", "Designation", "Department", "Category", "Address", "City", "State", "PAN_No"}
    Private ReadOnly PayFields() As String = {"BasicPay", "GradePay", "HRA"}

    Private Function Scalar(ByVal Sql As String, ByVal ParamArray Values() As Object) As Object
        Dim Con As New OleDbConnection(ConString)
        Con.Open()
        Dim Cmd As New OleDbCommand(Sql, Con)
        For Each V As Object In Values
            Cmd.Parameters.Add(New OleDbParameter("?", V))
        Next
        Dim R As Object = Cmd.ExecuteScalar
        Con.Close()
        If R Is Nothing OrElse IsDBNull(R) Then Return Nothing
        Return R
    End Function

    Private Function Amount(ByVal Sql As String, ByVal ParamArray Values() As Object) As Double
        Dim R As Object = Scalar(Sql, Values)
        If R Is Nothing Then Return 0
        Return CDbl(R)
    End Function

    Private Function ProfileValue(ByVal Field As String, ByVal EmpID As Long) As Object
        Return Scalar("Select " & Field & " From PS_Employee Where Emp_ID=?", EmpID)
    End Function

    Public Function GetEmpNameToEmpID(ByVal EmpID As Long) As String
        Return Trim(ProfileValue("Emp_Name", EmpID))
    End Function

    Public Function GetEmpDesignationToEmpID(ByVal EmpID As Long) As String
        Return Trim(ProfileValue("Designation", EmpID))
    End Function

    Public Function GetDateOfJoining(ByVal EmpID As Long) As Date
        Return ProfileValue("DOJ", EmpID)
    End Function

    Public Function IsGPFApplicable(ByVal EmpID As Long) As Boolean
        Return Trim(ProfileValue("IsGPFApplicable", EmpID)) = "Y"
    End Function

    Public Function isApplicableNPS(ByVal EmpID As Long) As String
        Return Trim(ProfileValue("IsNPSApplicable", EmpID))
    End Function

    ''' <summary>Days present over days in the month; 1 when no attendance is entered.</summary>
    Public Function GetAttendanceFactor(ByVal EmpID As Long, ByVal Mon As Integer, ByVal Yr As Integer) As Double
        Dim R As Object = Scalar("Select PresentDays From PS_EmpAttendance Where Emp_ID=? And P_Year=? And P_Mon=?", EmpID, Yr, Mon)
        If R Is Nothing Then Return 1
        Return CDbl(R) / Date.DaysInMonth(Yr, Mon)
    End Function

    Public Function GetPHType(ByVal PayHeadID As String) As String
        Return Trim(Scalar("Select PHHeadType From PS_PayRule_PayHeads Where PayHeadID=?", Trim(PayHeadID)))
    End Function

    Public Function GetPHTitle(ByVal PayRuleID As String, ByVal PayHeadID As String) As String
        Return Trim(Scalar("Select PH_Title From PS_PayRule_PayHeads Where PayRuleID=? And PayHeadID=?", Trim(PayRuleID), Trim(PayHeadID)))
    End Function

    ''' <summary>Built-in heads carry their code in brackets, e.g. "GPF Percent [v1001]".</summary>
    Public Function IsBuiltInPH(ByVal PayHeadID As String) As Boolean
        Return Trim(PayHeadID) Like "*[[]*]"
    End Function

    ''' <summary>A text head shows the profile field that its formula names.</summary>
    Public Function GetPayHeadStringValue(ByVal PayHeadID As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer, ByVal FormatID As String) As String
        Dim Field As String = Trim(Scalar("Select Expression From PS_PayRule_PayHeads Where PayHeadID=?", Trim(PayHeadID)))
        If Array.IndexOf(TextFields, Field) < 0 Then Return ""
        Return Trim(ProfileValue(Field, EmpID))
    End Function

    ''' <summary>The amount of a head paid to an employee in the pay bill of a month.</summary>
    Public Function GetPayHeadOldValue(ByVal PayHeadID As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer) As Double
        Return Amount("Select Sum(PayAmt) From PS_PayBillDetails Where Emp_ID=? And P_Year=? And P_Mon=? And PayHead=?", EmpID, Yr, Mon, Trim(PayHeadID))
    End Function

    Public Function GetBonusHeadOldValue(ByVal PayHeadID As String, ByVal EmpID As Long, ByVal BillID As String) As Double
        Return Amount("Select Sum(PayAmt) From PS_BonusBillDetails Where Emp_ID=? And PayHead=? And BonusBillID=?", EmpID, Trim(PayHeadID), Trim(BillID))
    End Function

    ''' <summary>
    ''' Drawn is what the month's pay bill paid. Any other column works out the head's formula in
    ''' the arrear format: a number, a profile pay field (BasicPay, GradePay, HRA) or another head
    ''' as paid in that month's pay bill.
    ''' </summary>
    Public Function GetArrearHeadValue(ByVal PayHeadID As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer, ByVal FormatID As String, ByVal AttFactor As Double, ByVal DueDrawn As String) As Double
        If Trim(DueDrawn) = "Drawn" Then Return GetPayHeadOldValue(PayHeadID, EmpID, Yr, Mon)
        Return HeadFormulaValue("Select Expression,IsEffectedOnAttendance,IsRoundOff From PS_ArrearBillSetting Where ArrearFormatID=? And PayHeadID=? And Due_Drawn=?", PayHeadID, EmpID, Yr, Mon, AttFactor, Trim(FormatID), Trim(PayHeadID), Trim(DueDrawn))
    End Function

    Public Function GetBonusHeadValue(ByVal PayHeadID As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer, ByVal FormatID As String, ByVal AttFactor As Double) As Double
        Return HeadFormulaValue("Select Expression,IsEffectedOnAttendance,IsRoundOff From PS_BonusBillSetting Where BonusFormatID=? And PayHeadID=?", PayHeadID, EmpID, Yr, Mon, AttFactor, Trim(FormatID), Trim(PayHeadID))
    End Function

    Private Function HeadFormulaValue(ByVal Sql As String, ByVal PayHeadID As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer, ByVal AttFactor As Double, ByVal ParamArray Keys() As Object) As Double
        Dim Expr As String = "", OnAtt As String = "", RoundOff As String = ""
        Dim Con As New OleDbConnection(ConString)
        Con.Open()
        Dim Cmd As New OleDbCommand(Sql, Con)
        For Each K As Object In Keys
            Cmd.Parameters.Add(New OleDbParameter("?", K))
        Next
        Dim Dr As OleDbDataReader = Cmd.ExecuteReader
        If Dr.Read Then
            Expr = Trim(Dr.GetString(0)) : OnAtt = Trim(Dr.GetString(1)) : RoundOff = Trim(Dr.GetString(2))
        End If
        Con.Close()
        If Expr = "" Then Expr = Trim(PayHeadID)

        Dim Digits As String = "", Token As String = ""
        For Each C As Char In Expr
            If "+-*/()".IndexOf(C) >= 0 Then
                Digits &= TokenValue(Trim(Token), EmpID, Yr, Mon) & C
                Token = ""
            Else
                Token &= C
            End If
        Next
        Digits &= TokenValue(Trim(Token), EmpID, Yr, Mon)
        Dim Value As Double
        Try
            Value = Val(New SelvoRix.JClass().Evaluate(Digits))
        Catch ex As Exception
            Value = 0
        End Try
        If OnAtt = "Y" Then Value = Value * AttFactor
        If RoundOff = "Y" Then Value = Math.Round(Value, 0, MidpointRounding.AwayFromZero)
        Return Value
    End Function

    Private Function TokenValue(ByVal Token As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer) As String
        If Token = "" OrElse IsNumeric(Token) Then Return Token
        Dim V As Double
        If Array.IndexOf(PayFields, Token) >= 0 Then
            Dim R As Object = ProfileValue(Token, EmpID)
            If R IsNot Nothing Then V = CDbl(R)
        Else
            V = GetPayHeadOldValue(Token, EmpID, Yr, Mon)
        End If
        Return "(" & Str(V) & ")"
    End Function

    Public Function GetGPFPostedAmtToEmployee(ByVal ReferenceID As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer) As Double
        Return Amount("Select Sum(Amount) From PS_GPFPostedAmount Where ReferenceID=? And EmpID=? And P_Year=? And P_Mon=?", Trim(ReferenceID), EmpID, Yr, Mon)
    End Function

    Public Function GetIncomeTaxPostedAmtToEmployee(ByVal ReferenceID As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer) As Double
        Return Amount("Select Sum(Amount) From PS_IncomeTaxPostedAmt Where ReferenceID=? And EmpID=? And P_Year=? And P_Mon=?", Trim(ReferenceID), EmpID, Yr, Mon)
    End Function

    Public Function GetDeductionPostedAmtToEmployee(ByVal ReferenceID As String, ByVal HeadDesc As String, ByVal EmpID As Long, ByVal Yr As Integer, ByVal Mon As Integer) As Double
        Return Amount("Select Sum(Amount) From PS_DeductionPostedAmount Where ReferenceID=? And HeadDesc=? And EmpID=? And P_Year=? And P_Mon=?", Trim(ReferenceID), Trim(HeadDesc), EmpID, Yr, Mon)
    End Function

    Public Function GetArearRestDistFieldValue(ByVal ArrearBillID As String, ByVal EmpID As Long, ByVal DistHeadID As String) As Double
        Return Amount("Select Sum(PayAmt) From PS_ArearRestDistField Where ArrearBillID=? And Emp_ID=? And DistHeadID=?", Trim(ArrearBillID), EmpID, Trim(DistHeadID))
    End Function

    Public Function GetSetedDeductionValue(ByVal PayRuleID As String, ByVal PayHeadID As String, ByVal MonthNo As Byte, ByVal EmpID As Long) As Double
        Return Amount("Select Sum(PayHeadValue) From PS_DeductionSetting Where PayRuleID=? And PayHeadID=? And MonthNo=? And Emp_ID=?", Trim(PayRuleID), Trim(PayHeadID), MonthNo, EmpID)
    End Function

    ''' <summary>
    ''' Arrear and bonus bills post under their bill ID as ReferenceID, so a new ID is free in both.
    ''' </summary>
    Public Function GetNewBillReferenceID() As String
        Dim ID As Long = CLng(Format(Now, "yyMMddHHmmss"))
        Do While IsExistStrValue("PS_ArrearBillHead", "ArrearBillID", CStr(ID)) Or IsExistStrValue("PS_BonusBillHead", "BonusBillID", CStr(ID))
            ID += 1
        Loop
        Return CStr(ID)
    End Function
End Module

Public Enum Forms_Related_To_Parameters
    frmDeductionSettingParm = 920
End Enum
