Imports System.Reflection
Imports PayRollHeadsLib
Imports DatabaseLibrary
Imports CommonLibrary
Imports IntactPrinting
Imports Excel

Public Class frmPayBillMonthWiseReport

    Inherits System.Windows.Forms.Form

    Dim Perm As New DatabaseLibrary.PermissionOnCCC(1030)

    Dim prnObj As New CommonLibrary.PrintReport

    Dim Page As Long
    Dim MyFont, MyTempFont As Font
    Dim IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    Dim LinePerPage As Single
    Dim YCo_ordinate, LeftMarg, RightMarg, HeightOfNextLine As Single
    Dim LeftAline As New StringFormat
    Dim CenterAline As New StringFormat
    Dim RightAline As New StringFormat
    Dim RepSection As Byte
    Dim MyConnG As Object = New OleDb.OleDbConnection
    Dim strCond, strFixCond As String
    Dim AligmentPara As Byte
    Dim PrnPixelRatioX As Byte
    Dim NormalFontSize As Integer
    Dim NormalFontFace As String
    Dim VLine_Y1, VLine_Y2, VLine_X, VLine_XL As Single

    Dim PGTot(5) As Double

    'print setup parameters
    Dim strPrintSetupSource As String
    'print setup parameters

    Dim FromMonth, ToMonth As Byte
    Dim FromYear, ToYear As Integer
    Dim iRR, iCC As Integer

    Dim frmObjEmpList As frmEmployeeList
    Dim frmObjPHHeads As frmColumnSetting

    Private Sub frmPayBillMonthWiseReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid.Visible = False
        txtTitleLine1.Text = "Pay Bill Month Wise"
        txtTitleLine2.Text = "From " & Format(dtFrom.Value, "MMM-yyyy") & " To " & Format(dtTo.Value, "MMM-yyyy")

        frmObjEmpList = New frmEmployeeList
        RefreshEmpList()

        frmObjPHHeads = New frmColumnSetting
        RefreshPHList()
    End Sub

#Region "Key Press Events"
    Private Sub frmPayBillMonthWiseReport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

#End Region

    Private Sub SetGrid()
        Grid.Clear()

        Grid.Cols = 6
        Grid.Rows = 6
        Grid.RowHeight(0) = 0
        Grid.RowHeight(1) = 0
        Grid.RowHeight(2) = 0
        Grid.RowHeight(3) = 0
        Grid.RowHeight(4) = 0
        Grid.RowHeight(5) = 800
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 800

        Dim j As Integer
        Dim i As Integer
        i = 1
        Grid.TextMatrix(5, 5) = "Sr. No."
        Grid.TextMatrix(2, 5) = 500
        Grid.TextMatrix(4, 5) = "S__"

        For j = 0 To frmObjEmpList.Grid.RowCount - 1
            If frmObjEmpList.Grid.Item(4, j).Value = True Then
                Grid.Rows = Grid.Rows + 1
                Grid.TextMatrix(Grid.Rows - 1, 4) = frmObjEmpList.Grid.Item(1, j).Value
                Grid.TextMatrix(Grid.Rows - 1, 5) = i
                i = i + 1
            End If
        Next

        For j = 0 To frmObjPHHeads.Grid.RowCount - 1
            If frmObjPHHeads.Grid.Item(5, j).Value = True Then
                Grid.Cols = Grid.Cols + 1
                Grid.TextMatrix(0, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(1, j).Value
                Grid.TextMatrix(1, Grid.Cols - 1) = IIf(frmObjPHHeads.Grid.Item(4, j).Value = True, "Y", "N")
                Grid.TextMatrix(2, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(3, j).Value
                Grid.TextMatrix(3, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(7, j).Value
                Grid.TextMatrix(4, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(6, j).Value
                Grid.TextMatrix(5, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(2, j).Value
                Grid.ColWidth(Grid.Cols - 1) = frmObjPHHeads.Grid.Item(3, j).Value
            End If
        Next

        If Grid.Cols <= Grid.FixedCols Then
            MsgBox("No any Pay Head is set in the selected Rule ID.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Grid.Rows <= Grid.FixedRows Then
            MsgBox("No any Employee is set in the selected Rule ID.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        'Table Total
        Grid.Rows = Grid.Rows + 1
        Grid.TextMatrix(Grid.Rows - 1, Grid.FixedCols) = "TOTAL :->"

        Grid.Row = 6
        Grid.Col = 5
        Grid.Col = 6
        'Table Total
    End Sub

    Private Sub FillGridByOldData()
        Dim m As Double
        Dim dblPayMonVal As Double
        Dim TempPValue As String
        Dim P_Months As Byte
        Dim P_Year As Integer
        Dim i, j As Integer

        For j = Grid.FixedRows To Grid.Rows - 2
            For i = Grid.FixedCols To Grid.Cols - 1
                If Trim(Grid.TextMatrix(4, i)) = "S__" Then
                    P_Months = ToMonth
                    P_Year = ToYear
                    TempPValue = PayRollHeadsLib.GetPayHeadStringValue(Trim(Grid.TextMatrix(0, i)), CLng(Grid.TextMatrix(j, 4)), P_Year, P_Months, "")
                    Grid.TextMatrix(j, i) = Trim(TempPValue)
                Else
                    P_Months = FromMonth
                    P_Year = FromYear
                    m = 0
                    Do While 1

                        dblPayMonVal = PayRollHeadsLib.GetPayHeadOldValue(Trim(Grid.TextMatrix(0, i)), CLng(Grid.TextMatrix(j, 4)), P_Year, P_Months)
                        m = m + dblPayMonVal

                        If P_Months = ToMonth And P_Year = ToYear Then
                            Exit Do
                        Else
                            If P_Months = 12 Then
                                P_Months = 1
                                P_Year = P_Year + 1
                            Else
                                P_Months = P_Months + 1
                            End If
                        End If

                    Loop
                    Grid.TextMatrix(j, i) = CommonLibrary.FormatNum(m, 2)
                End If

            Next

        Next

    End Sub

    Private Sub CalculateColumnTotal()
        Dim m As Double
        Dim j, i As Integer

        For i = Grid.FixedCols To Grid.Cols - 1
            If Trim(Grid.TextMatrix(1, i)) = "Y" And Not (Mid(Grid.TextMatrix(4, i), 1, 1) = "S") Then
                m = 0
                For j = Grid.FixedRows To Grid.Rows - 2
                    m = m + CommonLibrary.DeformatNum(Grid.TextMatrix(j, i))
                Next
                Grid.TextMatrix(Grid.Rows - 1, i) = CommonLibrary.FormatNum(m, 2)
            End If
        Next

    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub

    Private Function MSNum(ByVal strNum As String) As Double
        If Trim(strNum) = "" Then
            MSNum = 0
        Else
            MSNum = CommonLibrary.DeformatNum(strNum)
        End If
    End Function

    Private Function MFNum(ByVal dblNum As Double) As String
        If dblNum = 0 Then
            MFNum = "0.00"
        Else
            MFNum = CommonLibrary.FormatNum(dblNum, 2)
        End If
    End Function

    Private Sub ExitPoint()

        Me.Close()

    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage

        If RepSection = 1 Then

            If Perm.Display <> "Y" Then
                MsgBox("You are not authorised to show this report.", MsgBoxStyle.Information)
                Exit Sub
            End If

            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If

            If Perm.PrintDuplicate <> "Y" Then
                MsgBox("You are not authorised to print duplicate copy of this report.", MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsReportHeader = True Then

                MyFont = Nothing
                MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)

                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left

                Page = 1

                iRR = Grid.FixedRows
                iCC = Grid.FixedCols - 1

                VLine_XL = LeftMarg
                For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                Next
                VLine_XL = VLine_XL + 3

                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize + 6, FontStyle.Regular, GraphicsUnit.Pixel)

                e.Graphics.DrawString(Trim(txtTitleLine1.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

                e.Graphics.DrawString(Trim(txtTitleLine2.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

                e.Graphics.DrawString(Trim(CommonLibrary.G__COMPANYNAME) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE1) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE2), _
                 MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                IsReportHeader = False
            End If

            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

                If Page > 1 Then
                    e.Graphics.DrawString(Trim(txtTitleLine1.Text) & " of " & Trim(CommonLibrary.G__COMPANYNAME) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE1) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE2) & ",  From " & Trim(dtFrom.Text) & " To " & Trim(dtTo.Text), _
                     MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                End If

                e.Graphics.DrawString("Page : " & Page, MyTempFont, Brushes.Black, e.MarginBounds.Width - 100, YCo_ordinate)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                    PGTot(iCC) = 0
                    If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                        AligmentPara = prnObj.LeftAline
                    Else
                        AligmentPara = prnObj.RightAline
                    End If
                    prnObj.PrintField(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                Next

                prnObj.NewLine(5)

                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                For iCC = Grid.FixedCols - 1 To Grid.Cols - 2
                    VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                Next
                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                IsPageHeader = False

            End If

            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

            Do While iRR < Grid.Rows - 1

                For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                    If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                        AligmentPara = prnObj.LeftAline
                    Else
                        AligmentPara = prnObj.RightAline
                    End If
                    prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    If Trim(Grid.TextMatrix(1, iCC)) = "Y" Then
                        PGTot(iCC) = PGTot(iCC) + CommonLibrary.DeformatNum(Grid.TextMatrix(iRR, iCC))
                    End If
                Next

                prnObj.NewLine(5)
                YCo_ordinate = prnObj.CurLine

                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                For iCC = Grid.FixedCols - 1 To Grid.Cols - 2
                    VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                Next
                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine

                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    'Page Total
                    If chkPageTot.Checked = True Then
                        MyTempFont = Nothing
                        MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

                        For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                            If Trim(Grid.TextMatrix(1, iCC)) = "Y" Then
                                prnObj.PrintField(e, FormatNum(PGTot(iCC), 2), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, Brushes.Black)
                            Else
                                If iCC = Grid.FixedCols Then
                                    prnObj.PrintField(e, "Page Total:-> ", Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, Brushes.Black)
                                Else
                                    prnObj.PrintField(e, " ", Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, Brushes.Black)
                                End If
                            End If
                        Next

                        prnObj.NewLine(5)

                        VLine_X = LeftMarg
                        VLine_Y2 = prnObj.CurLine
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                        VLine_Y1 = VLine_Y2

                        YCo_ordinate = prnObj.CurLine
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                    End If
                    'Page Total

                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    iRR = iRR + 1
                    Exit Sub
                End If

                iRR = iRR + 1

            Loop

            'Page Total
            If chkPageTot.Checked = True Then
                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

                For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                    If Trim(Grid.TextMatrix(1, iCC)) = "Y" Then
                        prnObj.PrintField(e, FormatNum(PGTot(iCC), 2), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, Brushes.Black)
                    Else
                        If iCC = Grid.FixedCols Then
                            prnObj.PrintField(e, "Page Total:-> ", Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, Brushes.Black)
                        Else
                            prnObj.PrintField(e, " ", Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, Brushes.Black)
                        End If
                    End If
                Next

                prnObj.NewLine(5)

                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
            End If
            'Page Total

            'Grand Total
            If chkGradTot.Checked = True Then
                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
                For iRR = iRR To Grid.Rows - 1
                    For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                        prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, Brushes.Black)
                    Next

                    prnObj.NewLine(5)
                    prnObj.NewLine(5)

                    VLine_X = LeftMarg
                    VLine_Y2 = prnObj.CurLine
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                    VLine_Y1 = VLine_Y2


                    YCo_ordinate = prnObj.CurLine
                    If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom AndAlso iRR + 1 < Grid.Rows Then
                        IsPageHeader = True
                        e.HasMorePages = True
                        YCo_ordinate = e.MarginBounds.Top
                        Page = Page + 1
                        Exit Sub
                    End If
                Next

                MyTempFont = Nothing

            End If
            'Grand Total

            e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            MyTempFont = Nothing
            MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

            prnObj.NewLine(5)

            MyTempFont = Nothing

            YCo_ordinate = prnObj.CurLine

            '---------------------------------------------------------'

            IsReportHeader = True
            IsPageHeader = True

            MyConnG.Close()
            RepSection = 2

        End If

        IsReportHeader = True
        IsPageHeader = True

        RepSection = 1

        MyConnG.Close()

    End Sub

    Private Sub PrintReport()

        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Month Wise Pay Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If

        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False

        RepSection = 1
        ReDim PGTot(Grid.Cols)

        'print setup parameters
        strPrintSetupSource = "Pay Bill Month Wise Report"
        PrnPixelRatioX = GetPrintSetupEnvironment("Width_Ratio_Col", strPrintSetupSource)

        NormalFontSize = GetPrintSetupEnvironment("Normal_Font_Size", strPrintSetupSource)
        NormalFontFace = GetPrintSetupEnvironment("Normal_Font_Face", strPrintSetupSource)

        If Trim(NormalFontFace) = "" Then
            NormalFontFace = "Verdana"
        End If
        'print setup parameters


        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far

    End Sub
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim objDialog As New frmReportSetupDialog
        objDialog.strSource = "Pay Bill Month Wise Report"
        objDialog.ShowDialog()
        objDialog = Nothing
    End Sub

    Private Sub cmdSelectEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectEmp.Click
        frmObjEmpList.ShowDialog()
    End Sub

    Private Sub cmdColumnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColumnSetting.Click
        frmObjPHHeads.ShowDialog()
    End Sub

    Private Sub RefreshEmpList()
        Dim StrSql As String
        StrSql = "Select Distinct EmpID From PS_PayBillEmpDetails Where " & _
                 " Cast(Str(P_Year)+'-'+Str(P_Mon)+'-'+'1' As datetime) Between '" & _
                 Trim(Str(dtFrom.Value.Year)) & "-" & Trim(Str(dtFrom.Value.Month)) & "-1' And '" & Trim(Str(dtTo.Value.Year)) & "-" & Trim(Str(dtTo.Value.Month)) & "-1'"

        frmObjEmpList.SqlStatement = StrSql
        frmObjEmpList.RefreshData()
    End Sub

    Private Sub RefreshPHList()
        Dim StrSql As String
        StrSql = "Select PayHeadID,PH_Title,PH_SeqNo,IsPrintHeadTotal,ColumnWidth,IsPrintInPayBill,PHHeadType,Expression From PS_PayBillHeadDetails " & _
                 "Where PayBillID In(Select Distinct PayBillID From PS_PayBillDetails Where " & _
                 " Cast(Str(P_Year)+'-'+Str(P_Mon)+'-'+'1' As datetime) Between '" & _
                 Trim(Str(dtFrom.Value.Year)) & "-" & Trim(Str(dtFrom.Value.Month)) & "-1' And '" & Trim(Str(dtTo.Value.Year)) & "-" & Trim(Str(dtTo.Value.Month)) & "-1')"
        frmObjPHHeads.SqlStatement = StrSql
        frmObjPHHeads.RefreshData()
    End Sub

    Private Sub dtFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFrom.LostFocus
        txtTitleLine2.Text = "From " & Format(dtFrom.Value, "MMM-yyyy") & " To " & Format(dtTo.Value, "MMM-yyyy")
        RefreshEmpList()
        RefreshPHList()
    End Sub

    Private Sub dtTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTo.LostFocus
        txtTitleLine2.Text = "From " & Format(dtFrom.Value, "MMM-yyyy") & " To " & Format(dtTo.Value, "MMM-yyyy")
        RefreshEmpList()
        RefreshPHList()
    End Sub

    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim ptPrintSetup As IntactPrinterSetup = New IntactPrinterSetup("Pay Bill Month Wise Report", PD)
        ptPrintSetup.ShowPageSetupDialog()
    End Sub

    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        FromMonth = Month(dtFrom.Value)
        FromYear = Year(dtFrom.Value)
        ToMonth = Month(dtTo.Value)
        ToYear = Year(dtTo.Value)

        SetGrid()
        If Grid.Cols <= Grid.FixedCols Or Grid.Rows <= Grid.FixedRows Then
            Exit Sub
        End If
        FillGridByOldData()
        CalculateColumnTotal()

        PrintReport()

        Dim ptPrintSetup As IntactPrinterSetup = New IntactPrinterSetup("Pay Bill Month Wise Report", PD)
        ptPrintSetup.ShowPrintDialog()
    End Sub

    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        FromMonth = Month(dtFrom.Value)
        FromYear = Year(dtFrom.Value)
        ToMonth = Month(dtTo.Value)
        ToYear = Year(dtTo.Value)

        SetGrid()
        If Grid.Cols <= Grid.FixedCols Or Grid.Rows <= Grid.FixedRows Then
            Exit Sub
        End If
        FillGridByOldData()
        CalculateColumnTotal()
        PrintReport()

        Dim ptPrintSetup As IntactPrinterSetup = New IntactPrinterSetup("Pay Bill Month Wise Report", PD)
        ptPrintSetup.ShowPrintPreviewDialog()
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click

        If Perm.Display <> "Y" Or Perm.Print <> "Y" Then
            MsgBox("You are not authorised to show this report.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        ShowWaitWindow()

        FromMonth = Month(dtFrom.Value)
        FromYear = Year(dtFrom.Value)
        ToMonth = Month(dtTo.Value)
        ToYear = Year(dtTo.Value)

        SetGrid()
        If Grid.Cols <= Grid.FixedCols Or Grid.Rows <= Grid.FixedRows Then
            HideWaitWindow()
            Exit Sub
        End If
        FillGridByOldData()
        CalculateColumnTotal()

        HideWaitWindow()

        Dim myxls As New Excel.Application

        Dim oConn

        oConn = New OleDb.OleDbConnection
        oConn.ConnectionString = DatabaseLibrary.ConString
        oConn.Open()

        Dim c As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim k As Integer
        Dim r As Long
        Try

        myxls.Caption = "Pay Bill Month Wise Report"
        myxls.Workbooks.Add()

        'write data to column if data is there
        myxls.Cells.Range("A1", Missing.Value).Value = txtTitleLine1.Text
        myxls.Cells.Range("A2", Missing.Value).Value = txtTitleLine2.Text

        k = 65   'For A
        r = 3
        For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
            If k >= 67 And k <= 77 Then
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "Employee ID"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "Category"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = " Address"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "City"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "State"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "Contact No.-1"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "Contact No.-2"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "Date of Birth"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "Date of Joining"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "Date of Retirement"
                k = k + 1
                myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = "PAN No."
                k = k + 1
            End If
            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC))
            k = k + 1
        Next

        myxls.Cells.Range("A1:" & CommonLibrary.ExcelCol(k - 1).Trim & "3", Missing.Value).Font.Bold = True
        myxls.Cells.Range("A1:" & CommonLibrary.ExcelCol(k - 1).Trim & "1", Missing.Value).Merge()
        myxls.Cells.Range("A2:" & CommonLibrary.ExcelCol(k - 1).Trim & "2", Missing.Value).Merge()
        myxls.Cells.Range("A1:" & CommonLibrary.ExcelCol(k - 1).Trim & "1", Missing.Value).Font.Size = 16
        myxls.Cells.Range("A2:" & CommonLibrary.ExcelCol(k - 1).Trim & "2", Missing.Value).Font.Size = 14
        myxls.Cells.Range("A1:" & CommonLibrary.ExcelCol(k - 1).Trim & "2", Missing.Value).HorizontalAlignment = 3
        myxls.Cells.Range("C3:" & CommonLibrary.ExcelCol(k - 1).Trim & "3", Missing.Value).Orientation = 90
        myxls.Cells.Range("C3:" & CommonLibrary.ExcelCol(k - 1).Trim & "3", Missing.Value).HorizontalAlignment = 3
        myxls.Cells.Range("A3", Missing.Value).ColumnWidth = 15
        myxls.Cells.Range("B3", Missing.Value).ColumnWidth = 24

        r = r + 1
        For iRR = Grid.FixedRows To Grid.Rows - 1
            k = 65
            For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                If k >= 67 And k <= 77 Then
                    If Trim(Grid.TextMatrix(iRR, 5)) <> "" Then
                        c = New OleDb.OleDbCommand("Select  Emp_ID,Category,Address,City,State,Contact_No1,Contact_No2,DOB,DOJ,DOR,PAN_No From PS_Employee Where Emp_ID=?", oConn)
                        c.Parameters.AddWithValue("@Emp_ID", Trim(Grid.TextMatrix(iRR, 4)))
                        dr = c.ExecuteReader
                        If dr.Read Then
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = dr.GetInt64(0)
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = Trim(dr.GetString(1))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = If(dr.IsDBNull(2), "", Trim(dr.GetString(2)))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = Trim(dr.GetString(3))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = Trim(dr.GetString(4))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = If(dr.IsDBNull(5), "", Trim(dr.GetString(5)))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = If(dr.IsDBNull(6), "", Trim(dr.GetString(6)))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = If(dr.IsDBNull(7), "", Format(dr.GetDateTime(7), "dd-MMM-yyyy"))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = If(dr.IsDBNull(8), "", Format(dr.GetDateTime(8), "dd-MMM-yyyy"))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = If(dr.IsDBNull(9), "", Format(dr.GetDateTime(9), "dd-MMM-yyyy"))
                            k = k + 1
                            myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = Trim(dr.GetString(10))
                        Else
                            k = k + 10
                        End If
                        dr.Close()
                        c = Nothing
                        dr = Nothing
                    Else
                        k = k + 10
                    End If
                    k = k + 1
                End If
                If Trim(Grid.TextMatrix(4, iCC)) = "S__" Or Trim(Grid.TextMatrix(4, iCC)) = "SB_" Then
                    myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = Trim(Grid.TextMatrix(iRR, iCC))
                Else
                    If Trim(Grid.TextMatrix(iRR, iCC)) <> "" Then
                        myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Value = CommonLibrary.DeformatNum(Trim(Grid.TextMatrix(iRR, iCC)))
                        myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).NumberFormat = "#,##0.00"
                    End If
                End If

                If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" Then
                    myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Font.Bold = True
                Else
                    myxls.Cells.Range(CommonLibrary.ExcelCol(k).Trim & r.ToString.Trim).Font.Bold = False
                End If

                k = k + 1
            Next
            r = r + 1
        Next
        Finally
            If dr IsNot Nothing Then dr.Close()
            oConn.Close()
        End Try
        myxls.Cells.Range("A3:" & CommonLibrary.ExcelCol(k - 1).Trim & (r - 1).ToString.Trim).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        myxls.Visible = True
    End Sub
 
End Class
