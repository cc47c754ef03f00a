' Prepares the arrear bill form for entry. On load it fills the arrear format and bill reference
' lists from the database and creates the employee list. Keyboard handlers turn Enter into Tab,
' leave the form on Escape, and save or delete on Ctrl+S or Ctrl+D. SetGrid rebuilds the flex grid
' the bill is entered on. It adds one row per employee ticked in frmObjEmpList and, for each pay
' head, columns for every month of the bill period plus a Total column. It then stores the Total
' column index of each distribution head in shared fields, so SetGrid must run after Load has
' created frmObjEmpList.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports DatabaseLibrary
Imports PayRollHeadsLib
Imports GeneralLibrary
Imports CommonLibrary
Imports BriraTo.LocalActivePayrollCalc

Partial Public Class frmArrearBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WantChange is held False while the two combos are filled and set True afterwards. The form
    ''' starts in add-new mode, and IsFormLoded becomes True only after the lists and the employee
    ''' list form are ready.
    ''' </summary>
    Private Sub frmArrearBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Connection1 As New OleDbConnection
        Connection1.ConnectionString = ConString
        Connection1.Open()

        IsFormLoded = False
        IsAttSheetRequiredRefress = True
        flgMonthBrk = False

        MdiParent = MDIParent1
        WantChange = False
        Dim cmdTemp As OleDbCommand
        Dim drTemp As OleDbDataReader
        cmdTemp = New OleDbCommand("Select Distinct ArrearFormatID From PS_ArrearSettingHead", Connection1)
        drTemp = cmdTemp.ExecuteReader
        Do While drTemp.Read
            ' Setting Text on every row leaves the combo showing the last format ID read; with no
            ' rows its text is left unchanged.
            cmbArrearFormatID.Items.Add(Trim(drTemp.GetString(0)))
            cmbArrearFormatID.Text = Trim(drTemp.GetString(0))
        Loop
        cmdTemp = Nothing

        cmdTemp = New OleDbCommand("Select Distinct ArrearBillID From PS_ArrearBillHead Order By ArrearBillID Desc", Connection1)
        drTemp = cmdTemp.ExecuteReader
        ' Bill IDs are read in descending order, so Text ends on the last row read, the lowest ID.
        Do While drTemp.Read
            cmbReferenceID.Items.Add(Trim(drTemp.GetString(0)))
            cmbReferenceID.Text = Trim(drTemp.GetString(0))
        Loop
        cmdTemp = Nothing
        WantChange = True
        byteOperation = GC__ADDNEW

        ' SetGrid walks this form's Grid for ticked employees, so it has to exist first.
        frmObjEmpList = New frmEmployeeList
        RefreshEmpList()

        IsFormLoded = True
        Connection1.Close()

        rdbBasicPay.Checked = True
        chkTotAmt = 0

    End Sub

    ''' <summary>
    ''' Escape leaves through ExitPoint. Enter is turned into a Tab so focus moves to the next
    ''' control, except when TxtTemp has focus.
    ''' </summary>
    Private Sub frmArrearBill_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        Else
            If KeyAscii = Keys.Enter And Me.ActiveControl.Name <> TxtTemp.Name Then SendKeys.Send("{TAB}")
        End If
        ' The code is written back, and a code of zero marks the key as handled so it is dropped.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmArrearBill_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Dividing KeyData by 0x10000 keeps only the modifier bits: Shift gives 1, Ctrl 2 and Alt
        ' 4. So 2 means Ctrl alone, while Ctrl+Shift would give 3.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        ' Ctrl+S saves, and Ctrl+D switches byteOperation to delete before calling the same
        ' SaveData; neither works in display mode. SuppressKeyPress keeps the letter from reaching
        ' the focused control.
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 And byteOperation <> GC__DISPLAY Then
            e.SuppressKeyPress = True
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And byteOperation <> GC__DISPLAY Then
            byteOperation = GC__DELETE
            e.SuppressKeyPress = True
            SaveData()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. Ten header rows and ten leading columns are
    ''' created first, then pay-head columns and employee rows are appended after them.
    ''' </summary>
    Private Sub SetGrid()
        Dim CntRow, CntCol As Integer
        Dim byteCurrentMonth, byteFinalMonth As Byte
        Dim iCurrentYear, iFinalYear, CntAdd As Integer
        Dim bytTmp As Byte

        Dim Connection1 As New OleDbConnection
        Connection1.ConnectionString = ConString
        Connection1.Open()

        Grid.Clear()
        Grid.Cols = 10
        Grid.Rows = 10

        ' Rows 0-9 hold header data: 0 head ID, 1 print-total flag, 2 width, 3 month caption, 4
        ' head type, 5 Due/Drawn, 6 M or T marker, 7 month, 8 year and 9 title. Only rows 3, 5 and
        ' 9 get a height; the rest stay hidden.
        Grid.set_RowHeight(0, 0)
        Grid.set_RowHeight(1, 0)
        Grid.set_RowHeight(2, 0)
        Grid.set_RowHeight(3, 300)
        Grid.set_RowHeight(4, 0)
        Grid.set_RowHeight(5, 300)
        Grid.set_RowHeight(6, 0)
        Grid.set_RowHeight(7, 0)
        Grid.set_RowHeight(8, 0)
        Grid.set_RowHeight(9, 800)

        ' Columns 0-8 are hidden. Column 4 carries each employee's value from the employee list,
        ' and column 9 is the visible serial-number column.
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 0)
        Grid.set_ColWidth(6, 0)
        Grid.set_ColWidth(7, 0)
        Grid.set_ColWidth(8, 0)
        Grid.set_ColWidth(9, 800)

        Dim Command1 As OleDbCommand
        Dim dr1 As OleDbDataReader
        ' An old bill reads its head IDs and bill header from tables keyed by the bill reference.
        ' Otherwise the head IDs come from the chosen arrear format, and the form's current dates
        ' are used as they are.
        If rbOldBill.Checked = True Then
            Command1 = New OleDbCommand("Select NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF From PS_ArrearSettingOldHeads Where ArrearBillID=?", Connection1)
            Command1.Parameters.Add(New OleDbParameter("@ArrearBillID", Trim(cmbReferenceID.Text)))
            dr1 = Command1.ExecuteReader
            If dr1.Read Then
                strNetAmtHeadID = Trim(dr1.GetString(0))
                strIncomeTaxHeadID = Trim(dr1.GetString(1))
                strGPFHeadID = Trim(dr1.GetString(2))
                strCashHeadID = Trim(dr1.GetString(3))
                strEduCessID = Trim(dr1.GetString(4))
                strTotTaxID = Trim(dr1.GetString(5))
                strEPFID = Trim(dr1.GetString(6))
            End If
            Command1 = Nothing
            dr1 = Nothing

            Command1 = New OleDbCommand("Select ArrearFormatID,BillFromMonth,BillFromYear,BillToMonth,BillToYear,BillTitle,GPFFromMonth,GPFFromYear,GPFToMonth,GPFToYear,PostOnMonth,PostOnYear,FootNote,PostedComments,DueAsPerMonth,DueAsPerYear From PS_ArrearBillHead Where ArrearBillID=?", Connection1)
            Command1.Parameters.Add(New OleDbParameter("@ArrearBillID", Trim(cmbReferenceID.Text)))
            dr1 = Command1.ExecuteReader
            If dr1.Read Then
                WantChange = False
                cmbArrearFormatID.Text = Trim(dr1.GetString(0))
                WantChange = True

                ' Month and year are stored as separate small integers, and each date is rebuilt
                ' on day 1 of that month.
                dtBillFrom.Value = New DateTime(dr1.GetInt16(2), dr1.GetInt16(1), 1)

                dtBillTo.Value = New DateTime(dr1.GetInt16(4), dr1.GetInt16(3), 1)

                txtBillTitle.Text = Trim(dr1.GetString(5))
                dtPostToGPFFrom.Value = New DateTime(dr1.GetInt16(7), dr1.GetInt16(6), 1)
                dtPostToGPFTo.Value = New DateTime(dr1.GetInt16(9), dr1.GetInt16(8), 1)
                dtPostOn.Value = New DateTime(dr1.GetInt16(11), dr1.GetInt16(10), 1)
                txtFootNote.Text = Trim(dr1.GetString(12))
                txtPostingComments.Text = Trim(dr1.GetString(13))
                dtAsPerPay.Value = New DateTime(dr1.GetInt16(15), dr1.GetInt16(14), 1)
            End If
            Command1 = Nothing
            dr1 = Nothing
        Else
            Command1 = New OleDbCommand("Select NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF From PS_ArrearSettingHead Where ArrearFormatID=?", Connection1)
            Command1.Parameters.Add(New OleDbParameter("@ArrearFormatID", Trim(cmbArrearFormatID.Text)))
            dr1 = Command1.ExecuteReader
            If dr1.Read Then
                strNetAmtHeadID = Trim(dr1.GetString(0))
                strIncomeTaxHeadID = Trim(dr1.GetString(1))
                strGPFHeadID = Trim(dr1.GetString(2))
                strCashHeadID = Trim(dr1.GetString(3))
                strEduCessID = Trim(dr1.GetString(4))
                strTotTaxID = Trim(dr1.GetString(5))
                strEPFID = Trim(dr1.GetString(6))
            End If
            Command1 = Nothing
            dr1 = Nothing
        End If

        ' CntAdd first counts serial numbers from 1; it is later reused as the running year.
        CntAdd = 1
        Grid.set_TextMatrix(9, 9, "Sr. No.")
        ' Row 2 of column 9 holds 500 as this column's width value, and row 5 holds '.' like the
        ' columns that are neither Due nor Drawn.
        Grid.set_TextMatrix(2, 9, 500)
        Grid.set_TextMatrix(4, 9, "S__")
        Grid.set_TextMatrix(5, 9, ".")

        ' Only list rows whose column 4 is True get a grid row, and column 1 of the list goes into
        ' hidden column 4.
        For CntRow = 0 To frmObjEmpList.Grid.RowCount - 1
            If frmObjEmpList.Grid.Item(4, CntRow).Value = True Then
                Grid.Rows = Grid.Rows + 1
                Grid.set_TextMatrix(Grid.Rows - 1, 4, frmObjEmpList.Grid.Item(1, CntRow).Value)
                Grid.set_TextMatrix(Grid.Rows - 1, 9, CntAdd)
                CntAdd = CntAdd + 1
            End If
        Next CntRow
        Command1 = Nothing

        byteCurrentMonth = CByte(DateAndTime.Month(dtBillFrom.Value))
        iCurrentYear = DateAndTime.Year(dtBillFrom.Value)

        byteFinalMonth = CByte(DateAndTime.Month(dtBillTo.Value))
        iFinalYear = DateAndTime.Year(dtBillTo.Value)

        If rbOldBill.Checked = True Then
            ' Only heads flagged IsPrintInPayBill='Y' are shown, and PH_SeqNo order sets the
            ' left-to-right column order.
            Command1 = New OleDbCommand("Select PayHeadID,PH_Title,IsPrintHeadTotal,ColumnWidth,Expression,Due_Drawn,PHHeadType From PS_ArrearBillOldSetting Where ArrearBillID=? And IsPrintInPayBill='Y' Order By PH_SeqNo", Connection1)
            Command1.Parameters.Add(New OleDbParameter("@ArrearBillID", Trim(cmbReferenceID.Text)))
        Else
            Command1 = New OleDbCommand("Select PayHeadID,PH_Title,IsPrintHeadTotal,ColumnWidth,Expression,Due_Drawn,PHHeadType From PS_ArrearBillSetting Where ArrearFormatID=? And IsPrintInPayBill='Y' Order By PH_SeqNo", Connection1)
            Command1.Parameters.Add(New OleDbParameter("@ArrearFormatID", Trim(cmbArrearFormatID.Text)))

        End If
        dr1 = Command1.ExecuteReader
        Do While dr1.Read
            ' Heads whose type starts with 'S' get a single column. All others are spread over
            ' every month of the bill period, followed by a Total column.
            If Mid(Trim(dr1.GetString(6)), 1, 1) <> "S" Then
                bytTmp = byteCurrentMonth
                CntAdd = iCurrentYear
                ' Steps month by month from the from-date, wrapping 12 to 1 and adding one to the
                ' year. For example, month 11 to month 2 of the next year gives columns 11, 12, 1
                ' and 2, then Total: five columns. The loop ends only on the exact to-month and
                ' to-year.
                Do
                    Grid.Cols = Grid.Cols + 1
                    Grid.set_TextMatrix(0, Grid.Cols - 1, dr1.GetString(0))
                    Grid.set_TextMatrix(1, Grid.Cols - 1, dr1.GetString(2))
                    Grid.set_TextMatrix(2, Grid.Cols - 1, dr1.GetInt64(3))
                    Grid.set_TextMatrix(3, Grid.Cols - 1, Trim(GetShortMonthName(bytTmp)) & "-" & CntAdd)
                    Grid.set_TextMatrix(4, Grid.Cols - 1, dr1.GetString(6))
                    Grid.set_TextMatrix(5, Grid.Cols - 1, dr1.GetString(5))
                    ' 'M' marks a month column, and rows 7 and 8 keep its month and year as
                    ' numbers.
                    Grid.set_TextMatrix(6, Grid.Cols - 1, "M")
                    Grid.set_TextMatrix(7, Grid.Cols - 1, bytTmp)
                    Grid.set_TextMatrix(8, Grid.Cols - 1, CntAdd)
                    Grid.set_TextMatrix(9, Grid.Cols - 1, dr1.GetString(1))
                    Grid.set_ColWidth(Grid.Cols - 1, 1000)
                    If bytTmp = byteFinalMonth And CntAdd = iFinalYear Then
                        Grid.Cols = Grid.Cols + 1
                        Grid.set_TextMatrix(0, Grid.Cols - 1, dr1.GetString(0))
                        Grid.set_TextMatrix(1, Grid.Cols - 1, dr1.GetString(2))
                        Grid.set_TextMatrix(2, Grid.Cols - 1, dr1.GetInt64(3))
                        Grid.set_TextMatrix(3, Grid.Cols - 1, "Total")
                        ' The Total column takes its type from GetPHType on the head ID rather
                        ' than from the row's PHHeadType. Its width comes from ColumnWidth, while
                        ' month columns are fixed at 1000.
                        Grid.set_TextMatrix(4, Grid.Cols - 1, GetPHType(dr1.GetString(0)))
                        ' Row 5 keeps only the exact values Due or Drawn; anything else shows '.'.
                        If Trim(dr1.GetString(5)) = "Due" Or Trim(dr1.GetString(5)) = "Drawn" Then
                            Grid.set_TextMatrix(5, Grid.Cols - 1, dr1.GetString(5))
                        Else
                            Grid.set_TextMatrix(5, Grid.Cols - 1, ".")
                        End If
                        Grid.set_TextMatrix(6, Grid.Cols - 1, "T")
                        Grid.set_TextMatrix(7, Grid.Cols - 1, bytTmp)
                        Grid.set_TextMatrix(8, Grid.Cols - 1, CntAdd)
                        Grid.set_TextMatrix(9, Grid.Cols - 1, dr1.GetString(1))
                        Grid.set_ColWidth(Grid.Cols - 1, dr1.GetInt64(3))
                        Exit Do
                    Else
                        If bytTmp = 12 Then
                            bytTmp = 1
                            CntAdd = CntAdd + 1
                        Else
                            bytTmp = bytTmp + 1
                        End If
                    End If
                Loop
            Else
                ' Single columns leave rows 3, 6, 7 and 8 empty, so the 'T' lookup below never
                ' matches them.
                Grid.Cols = Grid.Cols + 1
                Grid.set_TextMatrix(0, Grid.Cols - 1, dr1.GetString(0))
                Grid.set_TextMatrix(1, Grid.Cols - 1, dr1.GetString(2))
                Grid.set_TextMatrix(2, Grid.Cols - 1, dr1.GetInt64(3))
                Grid.set_TextMatrix(4, Grid.Cols - 1, dr1.GetString(6))
                Grid.set_TextMatrix(5, Grid.Cols - 1, ".")
                Grid.set_TextMatrix(9, Grid.Cols - 1, dr1.GetString(1))
                Grid.set_ColWidth(Grid.Cols - 1, dr1.GetInt64(3))
            End If
        Loop
        Command1 = Nothing
        Connection1.Close()

        ' With no pay-head column the format cannot be used and the form is closed. With no
        ' employee rows the grid is left without a total row.
        If Grid.Cols <= Grid.FixedCols Then
            MsgBox("No any Pay Head is set in the selected Arrear Format ID.", MsgBoxStyle.Critical, Nothing)
            ExitPoint()
            Exit Sub
        End If
        If Grid.Rows <= Grid.FixedRows Then
            Exit Sub
        End If

        ' One extra row after the employees carries the TOTAL label in the first non-fixed column.
        Grid.Rows = Grid.Rows + 1
        Grid.set_TextMatrix(Grid.Rows - 1, Grid.FixedCols, "TOTAL :->")

        ' Free merging on row 5 joins adjacent cells with equal text, so a Due or Drawn label
        ' spans a head's month and Total columns as one band.
        Grid.MergeCells = MSFlexGridLib.MergeCellsSettings.flexMergeFree
        Grid.set_MergeRow(5, True)

        ' Colours row 5 from column 9 on: blue by default, pink for Due and cyan for Drawn, with
        ' those two bold and centred. Row and Col are set first because the Cell properties act on
        ' the current cell.
        For CntCol = 9 To Grid.Cols - 1
            Grid.Row = 5
            Grid.Col = CntCol
            Grid.CellBackColor = System.Drawing.Color.Blue
            If Trim(Grid.get_TextMatrix(5, CntCol)) = "Due" Then
                Grid.CellBackColor = System.Drawing.Color.Pink
                Grid.CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
                Grid.CellFontBold = True
            End If
            If Trim(Grid.get_TextMatrix(5, CntCol)) = "Drawn" Then
                Grid.CellBackColor = System.Drawing.Color.Cyan
                Grid.CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
                Grid.CellFontBold = True
            End If
        Next

        ' Searches only Total ('T') columns for the one whose head ID matches each configured head
        ' and saves its index. The ElseIf chain lets a column match one head at most, and these
        ' indexes are only assigned here, never reset.
        For CntCol = Grid.FixedCols To Grid.Cols - 1
            If Trim(Grid.get_TextMatrix(6, CntCol)) = "T" Then
                If Trim(Grid.get_TextMatrix(0, CntCol)) = Trim(strNetAmtHeadID) Then
                    iColNetAmt = CntCol
                ElseIf Trim(Grid.get_TextMatrix(0, CntCol)) = Trim(strGPFHeadID) Then
                    iColGPF = CntCol
                ElseIf Trim(Grid.get_TextMatrix(0, CntCol)) = Trim(strIncomeTaxHeadID) Then
                    iColTax = CntCol
                ElseIf Trim(Grid.get_TextMatrix(0, CntCol)) = Trim(strCashHeadID) Then
                    iColCash = CntCol
                ElseIf Trim(Grid.get_TextMatrix(0, CntCol)) = Trim(strEduCessID) Then
                    iColEduCess = CntCol
                ElseIf Trim(Grid.get_TextMatrix(0, CntCol)) = Trim(strTotTaxID) Then
                    iColTotTax = CntCol
                ElseIf Trim(Grid.get_TextMatrix(0, CntCol)) = Trim(strEPFID) Then
                    iColEPF = CntCol
                End If
            End If
        Next CntCol

        ' Puts the current cell on row 10, the first employee row, at column 10, the first
        ' pay-head column, and clears TxtTemp.
        Grid.Row = 10
        Grid.Col = 9
        Grid.Col = 10
        TxtTemp.Text = ""
    End Sub

End Class
