' Builds and edits a bonus bill in a grid whose hidden top rows hold per-column pay-head settings
' and whose hidden left columns hold per-row employee data. Load fills the format, reference and
' category lists. SetGrid then lays out one row per employee ticked in the employee-list form and
' one column per printable pay head of the chosen format or stored old bill, and it locates the
' net, tax, GPF, EPF, cash and cess columns. FillGridByData fills the cells, and the distribution
' routines split net amounts among GPF, EPF, tax and cash. CalculateColumnTotal keeps the last row
' as totals, and CheckDistributionCol can stop a save when a row does not add up.
Imports System
Imports System.Object
Imports System.Data
Imports System.Data.OleDb
Partial Public Class frmBonusBil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current mode of the form. Load sets it to add-new and Ctrl+D sets it to delete; the Ctrl+S
    ''' and Ctrl+D shortcuts are ignored while it equals the display mode.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' False while Load or SetGrid assigns combo texts from the database, and true otherwise.
    ''' </summary>
    Dim WantChange As Boolean
    Dim IsFormLoded As Boolean
    Dim IsAttSheetRequiredRefress As Boolean
    ''' <summary>
    ''' Pay-head IDs of the distribution heads, read in SetGrid from the format settings or, for an
    ''' old bill, from the heads stored with that bill; they are matched against row 0 of the grid.
    ''' </summary>
    Dim strNetAmtHeadID As String
    Dim strGPFHeadID As String
    Dim strCashHeadID As String
    Dim strIncomeTaxHeadID As String
    Dim strEduCessID As String
    Dim strTotTaxID As String
    Dim strEPFID As String
    ''' <summary>
    ''' Grid column indexes of those heads, set in SetGrid; a head absent from the grid leaves its
    ''' index at the value it already had, which is 0 at first.
    ''' </summary>
    Dim iColGPF As Integer
    Dim iColTax As Integer
    Dim iColCash As Integer
    Dim iColNetAmt As Integer
    Dim iColEduCess As Integer
    Dim iColTotTax As Integer
    Dim iColEPF As Integer
    ''' <summary>
    ''' Employee-list form created once on load; its rows with column 4 ticked decide which
    ''' employees SetGrid puts in the bill.
    ''' </summary>
    Dim frmObjEmpList As frmEmployeeList
    ''' <summary>
    ''' Set by CheckDistributionCol when the user cancels at a mismatch warning; cmdSave_Click reads
    ''' it to skip saving.
    ''' </summary>
    Dim IsDistCheckCancelled As Boolean
    ''' <summary>
    ''' Opens its own connection and fills the three combos, then sets add-new mode and creates the
    ''' employee list before RefreshEmpList; the form is marked loaded only after all of that.
    ''' </summary>
    Private Sub frmBonusBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cnEstimate As Object = New OleDbConnection
        cnEstimate.ConnectionString = ConString
        cnEstimate.Open()
        IsFormLoded = False
        IsAttSheetRequiredRefress = True
        Me.MdiParent = MDIParent1
        WantChange = False

        Dim cmd As OleDbCommand = New OleDbCommand("Select Distinct BonusFormatID From PS_BonusSettingHead", cnEstimate)
        Dim dtrList As OleDbDataReader
        dtrList = cmd.ExecuteReader
        While dtrList.Read
            ' Setting Text for every row read leaves the combo showing the last format returned.
            cmbBonusFormatID.Items.Add(Trim(dtrList.GetString(0)))
            cmbBonusFormatID.Text = Trim(dtrList.GetString(0))
        End While
        cmd = Nothing
        ' Reference IDs are read in descending order, so the text left in the combo is the
        ' lowest-sorting ID.
        cmd = New OleDbCommand("Select Distinct BonusBillID From PS_BonusBillHead Order By BonusBillID Desc", cnEstimate)
        dtrList = cmd.ExecuteReader
        While dtrList.Read
            cmbReferenceID.Items.Add(Trim(dtrList.GetString(0)))
            cmbReferenceID.Text = Trim(dtrList.GetString(0))
        End While
        cmd = Nothing
        ' All is added before the distinct categories, so it is the first item and the default
        ' selection.
        cmbCategory.Items.Add("All")
        cmd = New OleDbCommand("Select Distinct Category From PS_Employee", cnEstimate)
        dtrList = cmd.ExecuteReader
        While dtrList.Read
            cmbCategory.Items.Add(Trim(dtrList.GetString(0)))
        End While
        cmd = Nothing
        cmbCategory.Text = "All"

        WantChange = True

        byteOperation = GC__ADDNEW
        frmObjEmpList = New frmEmployeeList
        RefreshEmpList()
        IsFormLoded = True
        cnEstimate.Close()
    End Sub

    ''' <summary>
    ''' Escape leaves the form; Enter is turned into Tab to move to the next control, except when
    ''' the focus is in TxtTemp, where Enter is left to that box.
    ''' </summary>
    Private Sub frmBonusBill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> TxtTemp.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' KeyData carries modifier flags above the low 16 bits, so dividing by 65536 gives 1 for
    ''' Shift, 2 for Control and 4 for Alt; a result of 2 therefore means Control alone. Ctrl+D
    ''' switches to delete mode before calling SaveData.
    ''' </summary>
    Private Sub frmBonusBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ 65536
        If KeyCode = Asc("S") And Shift = 2 And byteOperation <> GC__DISPLAY Then
            e.SuppressKeyPress = True
            SaveData()
        ElseIf KeyCode = Asc("D") And Shift = 2 And byteOperation <> GC__DISPLAY Then
            byteOperation = GC__DELETE
            e.SuppressKeyPress = True
            SaveData()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the empty bill grid for the current format or stored bill; FillGridByData depends
    ''' on the metadata rows and the employee column written here.
    ''' </summary>
    Private Sub SetGrid()
        Dim cnEstimate As Object = New OleDbConnection
        cnEstimate.ConnectionString = ConString
        cnEstimate.Open()
        Dim cmd As OleDbCommand
        Dim dtrList As OleDbDataReader

        ' Rows 0 to 8 hold per-column settings and columns 0 to 8 hold per-row data, all sized to
        ' zero; only caption row 9 and serial column 9 are visible.
        Grid.Clear()
        Grid.Cols = 10
        Grid.Rows = 10
        Grid.set_RowHeight(0, 0)
        Grid.set_RowHeight(1, 0)
        Grid.set_RowHeight(2, 0)
        Grid.set_RowHeight(3, 0)
        Grid.set_RowHeight(4, 0)
        Grid.set_RowHeight(5, 0)
        Grid.set_RowHeight(6, 0)
        Grid.set_RowHeight(7, 0)
        Grid.set_RowHeight(8, 0)
        Grid.set_RowHeight(9, 800)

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
        Try

        ' An old bill takes its distribution heads, title, posting month and bonus month from the
        ' tables stored under the reference ID, while a new bill takes its heads from the chosen
        ' format.
        If rbOldBill.Checked Then
            cmd = New OleDbCommand("Select NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF From PS_BonusSettingOldHeads Where BonusBillID=?", cnEstimate)
            cmd.Parameters.Add(New OleDbParameter("@BonusBillID", Trim(cmbReferenceID.Text)))
            dtrList = cmd.ExecuteReader
            If dtrList.Read Then
                strNetAmtHeadID = Trim(dtrList.GetString(0))
                strIncomeTaxHeadID = Trim(dtrList.GetString(1))
                strGPFHeadID = Trim(dtrList.GetString(2))
                strCashHeadID = Trim(dtrList.GetString(3))
                strEduCessID = Trim(dtrList.GetString(4))
                strTotTaxID = Trim(dtrList.GetString(5))
                strEPFID = Trim(dtrList.GetString(6))
            End If
            cmd = Nothing
            dtrList = Nothing
            cmd = New OleDbCommand("Select BonusFormatID,BillTitle,PostOnMonth,PostOnYear,FootNote,PostedComments,BonusMonth,BonusYear From PS_BonusBillHead Where BonusBillID=?", cnEstimate)
            cmd.Parameters.Add(New OleDbParameter("@BonusBillID", Trim(cmbReferenceID.Text)))
            dtrList = cmd.ExecuteReader
            If dtrList.Read Then
                ' WantChange is false only while the format text is set from the stored bill.
                WantChange = False
                cmbBonusFormatID.Text = Trim(dtrList.GetString(0))
                WantChange = True
                txtBillTitle.Text = Trim(dtrList.GetString(1))
                ' The month and year columns become day 1 of that month; month column 2 and year
                ' column 3 give the posting date, and columns 6 and 7 give the bonus month.
                dtPostOn.Value = New Date(dtrList.GetInt16(3), dtrList.GetInt16(2), 1)
                dtBonusMonthYear.Value = New Date(dtrList.GetInt16(7), dtrList.GetInt16(6), 1)
                txtFootNote.Text = Trim(dtrList.GetString(4))
                txtPostingComments.Text = Trim(dtrList.GetString(5))
            End If
            cmd = Nothing
            dtrList = Nothing
        Else
            cmd = New OleDbCommand("Select NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF From PS_BonusSettingHead Where BonusFormatID=?", cnEstimate)
            cmd.Parameters.Add(New OleDbParameter("@BonusFormatID", Trim(cmbBonusFormatID.Text)))
            dtrList = cmd.ExecuteReader
            If dtrList.Read Then
                strNetAmtHeadID = Trim(dtrList.GetString(0))
                strIncomeTaxHeadID = Trim(dtrList.GetString(1))
                strGPFHeadID = Trim(dtrList.GetString(2))
                strCashHeadID = Trim(dtrList.GetString(3))
                strEduCessID = Trim(dtrList.GetString(4))
                strTotTaxID = Trim(dtrList.GetString(5))
                strEPFID = Trim(dtrList.GetString(6))
            End If
            cmd = Nothing
            dtrList = Nothing
        End If

        Dim i As Integer
        Dim iSrNo As Integer = 1
        Grid.set_TextMatrix(9, 9, "Sr. No.")
        ' The serial column gets width 500 in row 2 and head type S__ in row 4, the same type as a
        ' text head.
        Grid.set_TextMatrix(2, 9, 500)
        Grid.set_TextMatrix(4, 9, "S__")
        ' Each ticked employee adds one row. Column 4 gets that employee's value from column 1 of
        ' the list, and column 9 gets the running serial, so three ticked rows are numbered 1, 2
        ' and 3.
        For i = 0 To frmObjEmpList.Grid.RowCount - 1
            If frmObjEmpList.Grid.Item(4, i).Value = True Then
                Grid.Rows = Grid.Rows + 1
                Grid.set_TextMatrix(Grid.Rows - 1, 4, frmObjEmpList.Grid.Item(1, i).Value)
                Grid.set_TextMatrix(Grid.Rows - 1, 9, iSrNo)
                iSrNo = iSrNo + 1
            End If
        Next i
        cmd = Nothing
        If rbOldBill.Checked Then
            ' Only heads flagged for printing are added, in sequence order. Row 0 gets the
            ' pay-head ID, row 1 the print-total flag, row 2 the width, row 3 the expression, row
            ' 4 the head type, rows 7 and 8 the bonus month and year, and row 9 the title.
            cmd = New OleDbCommand("Select PayHeadID,PH_Title,IsPrintHeadTotal,ColumnWidth,Expression,PHHeadType From PS_BonusBillOldSetting Where BonusBillID=? And IsPrintInPayBill='Y' Order By PH_SeqNo", cnEstimate)
            cmd.Parameters.Add(New OleDbParameter("@BonusBillID", Trim(cmbReferenceID.Text)))
        Else
            cmd = New OleDbCommand("Select PayHeadID,PH_Title,IsPrintHeadTotal,ColumnWidth,Expression,PHHeadType From PS_BonusBillSetting Where BonusFormatID=? And IsPrintInPayBill='Y' Order By PH_SeqNo", cnEstimate)
            cmd.Parameters.Add(New OleDbParameter("@BonusFormatID", Trim(cmbBonusFormatID.Text)))
        End If
        dtrList = cmd.ExecuteReader
        While dtrList.Read
            ' Both branches fill the same rows; only head types starting with S also apply the
            ' stored column width, and other columns keep the default width.
            If Mid(Trim(dtrList.GetString(5)), 1, 1) <> "S" Then
                Grid.Cols = Grid.Cols + 1
                Grid.set_TextMatrix(0, Grid.Cols - 1, dtrList.GetString(0))
                Grid.set_TextMatrix(1, Grid.Cols - 1, dtrList.GetString(2))
                Grid.set_TextMatrix(2, Grid.Cols - 1, dtrList.GetInt64(3))
                Grid.set_TextMatrix(3, Grid.Cols - 1, dtrList.GetString(4))
                Grid.set_TextMatrix(4, Grid.Cols - 1, dtrList.GetString(5))
                Grid.set_TextMatrix(7, Grid.Cols - 1, dtBonusMonthYear.Value.Month)
                Grid.set_TextMatrix(8, Grid.Cols - 1, dtBonusMonthYear.Value.Year)
                Grid.set_TextMatrix(9, Grid.Cols - 1, dtrList.GetString(1))
            Else
                Grid.Cols = Grid.Cols + 1
                Grid.set_TextMatrix(0, Grid.Cols - 1, dtrList.GetString(0))
                Grid.set_TextMatrix(1, Grid.Cols - 1, dtrList.GetString(2))
                Grid.set_TextMatrix(2, Grid.Cols - 1, dtrList.GetInt64(3))
                Grid.set_TextMatrix(3, Grid.Cols - 1, dtrList.GetString(4))
                Grid.set_TextMatrix(4, Grid.Cols - 1, dtrList.GetString(5))
                Grid.set_TextMatrix(7, Grid.Cols - 1, dtBonusMonthYear.Value.Month)
                Grid.set_TextMatrix(8, Grid.Cols - 1, dtBonusMonthYear.Value.Year)
                Grid.set_TextMatrix(9, Grid.Cols - 1, dtrList.GetString(1))
                Grid.set_ColWidth(Grid.Cols - 1, dtrList.GetInt64(3))
            End If
        End While
        cmd = Nothing
        Finally
        cnEstimate.Close()
        End Try

        ' No pay-head column means the format has no printable heads, so the form is closed.
        If Grid.Cols <= Grid.FixedCols Then
            MsgBox("No any Pay Head is set in the selected Bonus Format ID.", MsgBoxStyle.Critical)
            ExitPoint()
        Else
            ' With no employee rows, no totals row is added and the distribution columns are not
            ' located.
            If Grid.Rows <= Grid.FixedRows Then
                Exit Sub
            End If
            ' The extra last row is the totals row, which is why the loops over data rows stop at
            ' Rows - 2.
            Grid.Rows = Grid.Rows + 1
            Grid.set_TextMatrix(Grid.Rows - 1, Grid.FixedCols, "TOTAL :->")
            Dim iLoop As Integer
            ' Because of the ElseIf chain, a column matching more than one ID is assigned only to
            ' the first match in this order.
            For iLoop = Grid.FixedCols To Grid.Cols - 1
                If Trim(Grid.get_TextMatrix(0, iLoop)) = Trim(strNetAmtHeadID) Then
                    iColNetAmt = iLoop
                ElseIf Trim(Grid.get_TextMatrix(0, iLoop)) = Trim(strGPFHeadID) Then
                    iColGPF = iLoop
                ElseIf Trim(Grid.get_TextMatrix(0, iLoop)) = Trim(strIncomeTaxHeadID) Then
                    iColTax = iLoop
                ElseIf Trim(Grid.get_TextMatrix(0, iLoop)) = Trim(strCashHeadID) Then
                    iColCash = iLoop
                ElseIf Trim(Grid.get_TextMatrix(0, iLoop)) = Trim(strEduCessID) Then
                    iColEduCess = iLoop
                ElseIf Trim(Grid.get_TextMatrix(0, iLoop)) = Trim(strTotTaxID) Then
                    iColTotTax = iLoop
                ElseIf Trim(Grid.get_TextMatrix(0, iLoop)) = Trim(strEPFID) Then
                    iColEPF = iLoop
                End If
            Next iLoop
            ' Selects the first data row at column 10 and clears TxtTemp.
            Grid.Row = 10
            Grid.Col = 9
            Grid.Col = 10
            TxtTemp.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills every data cell and then the totals. It needs SetGrid to have run first and requires
    ''' the Display permission.
    ''' </summary>
    Private Sub FillGridByData()
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the Bonus Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ShowWaitWindow()
        Dim iRow, iCol As Integer
        Dim dblHValue As Double
        Dim OfValue As String

        For iRow = Grid.FixedRows To Grid.Rows - 2
            For iCol = Grid.FixedCols To Grid.Cols - 1
                ' Head type S__ gets a text value and SB_ is left blank. Every other type gets a
                ' number with two decimals, taken from the stored bill for an old bill or computed
                ' for a new one.
                If Trim(Grid.get_TextMatrix(4, iCol)) = "S__" Then
                    OfValue = GetPayHeadStringValue(Trim(Grid.get_TextMatrix(0, iCol)), Grid.get_TextMatrix(iRow, 4), 0, 0, cmbBonusFormatID.Text)
                    Grid.set_TextMatrix(iRow, iCol, Trim(OfValue))
                ElseIf Trim(Grid.get_TextMatrix(4, iCol)) <> "SB_" Then
                    If rbOldBill.Checked Then
                        dblHValue = GetBonusHeadOldValue(Trim(Grid.get_TextMatrix(0, iCol)), Grid.get_TextMatrix(iRow, 4), cmbReferenceID.Text)
                        Grid.set_TextMatrix(iRow, iCol, FormatNum(dblHValue, 2))
                    Else
                        ' Row 8 of the column is passed as the year and row 7 as the month here,
                        ' while GetAttendanceFactor takes the month before the year.
                        dblHValue = GetBonusHeadValue(Trim(Grid.get_TextMatrix(0, iCol)), Grid.get_TextMatrix(iRow, 4), CInt(Trim(Grid.get_TextMatrix(8, iCol))), CInt(Trim(Grid.get_TextMatrix(7, iCol))), cmbBonusFormatID.Text, GetAttendanceFactor(Grid.get_TextMatrix(iRow, 4), CInt(Trim(Grid.get_TextMatrix(7, iCol))), CInt(Trim(Grid.get_TextMatrix(8, iCol)))))
                        Grid.set_TextMatrix(iRow, iCol, FormatNum(dblHValue, 2))
                    End If
                Else
                    Grid.set_TextMatrix(iRow, iCol, "")
                End If
            Next iCol
        Next iRow
        ' Only new bills are auto-distributed; old bills keep their stored split.
        If rbNewBill.Checked = True Then
            AutoDistributeNetAmt()
        End If
        CalculateColumnTotal()
        HideWaitWindow()
    End Sub

    ''' <summary>
    ''' Sums the data rows of each column whose row 1 flag is Y into the totals row, parsing the
    ''' values with DeformatNum; for example, 1,200.00 and 800.00 give 2,000.00. Total cells of
    ''' other columns are left unchanged.
    ''' </summary>
    Private Sub CalculateColumnTotal()
        Dim dblTotal As Double = 0
        Dim iColLoop As Integer
        Dim iRowLoop As Integer
        For iColLoop = Grid.FixedCols To Grid.Cols - 1
            If Trim(Grid.get_TextMatrix(1, iColLoop)) = "Y" Then
                dblTotal = 0
                For iRowLoop = Grid.FixedRows To Grid.Rows - 2
                    dblTotal = dblTotal + DeformatNum(Grid.get_TextMatrix(iRowLoop, iColLoop))
                Next iRowLoop
                Grid.set_TextMatrix(Grid.Rows - 1, iColLoop, FormatNum(dblTotal, 2))
            End If
        Next iColLoop
    End Sub

    ''' <summary>
    ''' For employees without GPF, the whole net amount goes to cash and the GPF cell is cleared;
    ''' rows with GPF are left unchanged.
    ''' </summary>
    Private Sub AutoDistributeNetAmt()
        Dim dblNetAmt As Double
        Dim dblGpfAmt As Double
        Dim dblCashAmt As Double
        Dim iRow As Integer
        For iRow = Grid.FixedRows To Grid.Rows - 2
            dblNetAmt = DeformatNum(Grid.get_TextMatrix(iRow, iColNetAmt))
            dblGpfAmt = DeformatNum(Grid.get_TextMatrix(iRow, iColGPF))
            dblCashAmt = DeformatNum(Grid.get_TextMatrix(iRow, iColCash))
            If IsGPFApplicable(Grid.get_TextMatrix(iRow, 4)) = False Then
                Grid.set_TextMatrix(iRow, iColCash, FormatNum(dblNetAmt, 2))
                Grid.set_TextMatrix(iRow, iColGPF, "")
            End If
        Next iRow
    End Sub

    ''' <summary>
    ''' Checks that tax, GPF, EPF and cash add up to net on each data row; choosing OK at a warning
    ''' moves on to the next row.
    ''' </summary>
    Private Sub CheckDistributionCol()
        Dim dblNetAmt As Double
        Dim dblTotTax As Double
        Dim dblGpfAmt As Double
        Dim dblEPFAmt As Double
        Dim dblCashAmt As Double
        Dim iRow As Integer
        IsDistCheckCancelled = False
        For iRow = Grid.FixedRows To Grid.Rows - 2
            dblNetAmt = DeformatNum(Grid.get_TextMatrix(iRow, iColNetAmt))
            dblTotTax = DeformatNum(Grid.get_TextMatrix(iRow, iColTotTax))
            dblGpfAmt = DeformatNum(Grid.get_TextMatrix(iRow, iColGPF))
            dblEPFAmt = DeformatNum(Grid.get_TextMatrix(iRow, iColEPF))
            dblCashAmt = DeformatNum(Grid.get_TextMatrix(iRow, iColCash))
            ' The difference is compared after rounding to two decimals. Example: net 10000 with
            ' tax 1000, GPF 3000, EPF 0 and cash 5500 reports a difference of 500.
            If System.Math.Round(dblNetAmt - (dblTotTax + dblGpfAmt + dblEPFAmt + dblCashAmt), 2) <> 0 Then
                ' The message shows the unrounded difference.
                If MsgBox("There is difference of Rs. " & dblNetAmt - (dblTotTax + dblGpfAmt + dblEPFAmt + dblCashAmt) & " while distribution of Bonus Amount among Income Tax, GPF and Cash at Sr.No." & Grid.get_TextMatrix(iRow, 9) & ".", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                    ' Cancel stops checking later rows and tells the caller not to save.
                    IsDistCheckCancelled = True
                    Exit Sub
                End If
            End If
        Next iRow
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' SaveData runs only if the user does not cancel at a distribution warning.
        CheckDistributionCol()
        If IsDistCheckCancelled Then
            Exit Sub
        End If
        SaveData()
    End Sub

    ''' <summary>
    ''' The distribution field chooses the routine. GPF/EPF either moves the remaining amount to GPF
    ''' or applies a percentage or fixed amount, Income Tax runs the tax routine, and any other text
    ''' does nothing.
    ''' </summary>
    Private Sub cmdGPFCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGPFCalc.Click
        If Trim(cmbDistField.Text) = "GPF/EPF" Then
            If chkRestAmtToGPF.Checked Then
                TransRestAmtToGPF()
            Else
                DistGPFPerAmt()
            End If
        ElseIf Trim(cmbDistField.Text) = "Income Tax" Then
            DistTaxPerAmt()
        End If
    End Sub

    ''' <summary>
    ''' Applies a GPF amount to rows whose serial number lies in the From-To range, recomputes cash
    ''' for each changed row, then recalculates the totals.
    ''' </summary>
    Private Sub DistGPFPerAmt()

        Dim dblNetAmt As Double
        Dim dblGpfAmt As Double
        Dim iSrNo As Integer
        Dim iRow As Integer
        Dim iSrFrom As Integer
        Dim iSrTo As Integer

        ' Blank bounds default to 1 and 99999, so leaving both blank covers every row; Val turns
        ' non-numeric text into 0.
        If Trim(txtSrFrom.Text) = "" And Trim(txtSrTo.Text) = "" Then
            iSrFrom = 1
            iSrTo = 99999
        ElseIf Trim(txtSrFrom.Text) = "" Then
            iSrFrom = 1
            iSrTo = Val(txtSrTo.Text)
        ElseIf Trim(txtSrTo.Text) = "" Then
            iSrTo = 99999
            iSrFrom = Val(txtSrFrom.Text)
        Else
            iSrFrom = Val(txtSrFrom.Text)
            iSrTo = Val(txtSrTo.Text)
        End If

        For iRow = Grid.FixedRows To Grid.Rows - 2
            If Val(Grid.get_TextMatrix(iRow, 9)) >= iSrFrom And Val(Grid.get_TextMatrix(iRow, 9)) <= iSrTo Then
                dblNetAmt = (MSNum(Grid.get_TextMatrix(iRow, iColNetAmt)))
                If rdbNetAmtPer.Checked Then
                    ' In percentage mode, a net of 12345 at 10 percent gives 1234.5; fixed mode
                    ' puts the same rupee amount on every row.
                    dblGpfAmt = dblNetAmt * Val(txtNetAmtPer.Text) / 100
                Else
                    dblGpfAmt = Val(txtNetAmtRs.Text)
                End If
                ' Rounding goes up to the next ten, so 1234.5 becomes 1240 and 1240 stays 1240.
                If chkRoundTen.Checked Then
                    dblGpfAmt = System.Math.Ceiling(dblGpfAmt / 10) * 10
                End If
                ' Employees without GPF get the amount in the EPF column instead.
                If IsGPFApplicable(Grid.get_TextMatrix(iRow, 4)) = False Then
                    Grid.set_TextMatrix(iRow, iColEPF, FormatNum(dblGpfAmt, 2))
                Else
                    Grid.set_TextMatrix(iRow, iColGPF, FormatNum(dblGpfAmt, 2))
                End If
                ' Cash for the row is recomputed right after its GPF or EPF cell changes.
                CalcCashAmt(iRow)
            End If
        Next iRow
        CalculateColumnTotal()
    End Sub

End Class
