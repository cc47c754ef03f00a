' Looks up one employee by ID and exports that employee's NPS balance history to a new Excel
' workbook. Leaving the ID box runs a query on PS_Employee that fills the name and designation
' boxes. The export button then reads the NPS_PreDetails rows for the same ID and writes header
' lines, a table, three totals and footer lines. Header and footer text is read by
' GetPrintSetupEnvironment under the source key "NPSBalReport", the key the settings link also
' hands to the setup form. Placeholders are filled from the name and designation boxes, so the
' lookup should run before an export for #EmpName# and #EmpDesg# to have values.
Imports System.Data.OleDb

Public Class frmNPSBallenceReport
    Private Perm As New PermissionOnCCC(1100)
    ''' <summary>
    ''' Set to the print-setup source key at the start of SendToExcel and read back for every header
    ''' and footer lookup in that export.
    ''' </summary>
    Private strSource As String
    ''' <summary>
    ''' Carries each header or footer line through lookup, placeholder substitution and writing to
    ''' the sheet. FindAndReplace declares a local with the same name, which hides this field inside
    ''' that function.
    ''' </summary>
    Private tmpStr As String
    Private frmObjEmpList As frmEmployeeList
    Private iRow As Integer
    Private dblValue As Double
    Private isFormLoaded As Boolean

    Private Sub frmNPSBallenceReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Opens the form as a child window of MDIParent1.
        Me.MdiParent = MDIParent1
    End Sub

    ''' <summary>
    ''' Escape closes the form through the same path as the Exit button. Enter is turned into a Tab
    ''' keystroke, so pressing Enter moves focus to the next control.
    ''' </summary>
    Private Sub frmNPSBallenceReport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' Writes the code back to the event. A zero code marks the key as handled, which stops it
        ' reaching the control.
        e.KeyChar = Chr(KeyAscii)

        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmNPSBallenceReport_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Integer division by &H10000 shifts the modifier bits down. For Ctrl+F, KeyData is 70 +
        ' &H20000 = 131142, and 131142 \ 65536 = 2. Ctrl+Shift+F adds &H10000, which gives 3, so
        ' only Ctrl+F with no other modifier opens the finder.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        If KeyCode = Keys.F And Shift = 2 Then
            ShowFindAndSetEmpID(txtEmpID)
        End If
    End Sub


    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Call ExitPoint()
    End Sub

    Private Sub txtEmpID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpID.LostFocus
        ' A box that is blank after trimming skips the lookup. Any other value queries the
        ' database again each time focus leaves the box.
        If Trim(txtEmpID.Text) <> "" Then
            PrintData(Trim(txtEmpID.Text))
        End If
    End Sub

    ''' <summary>
    ''' Fills the name and designation boxes from PS_Employee. It does not print anything. The
    ''' connection opens before the Try, so a failed Open throws before there is anything to close.
    ''' </summary>
    Private Sub PrintData(ByVal EmpID As String)
        Dim CN As New OleDbConnection
        Dim cmd As OleDbCommand
        CN.ConnectionString = ConString
        CN.Open()
        Try
        ' OleDb binds "?" placeholders by position, so the parameter name is only a label. The ID
        ' is passed as a parameter, not joined into the SQL text.
        cmd = New OleDbCommand("Select Emp_Name,Designation From PS_Employee Where Emp_ID=?", CN)
        cmd.Parameters.Add(New OleDbParameter("@EmpID", EmpID))
        Dim DR As OleDbDataReader = cmd.ExecuteReader
        ' Only the first matching row is used. Both columns are read with GetString, so they must
        ' hold non-null text.
        If DR.Read Then
            txtEmpName.Text = Trim(DR.GetString(0))
            txtDesignation.Text = Trim(DR.GetString(1))
        Else
            ' For an unknown ID both boxes are cleared, so a later export fills #EmpName# and
            ' #EmpDesg# with empty text.
            txtEmpName.Text = ""
            txtDesignation.Text = ""
            MsgBox("Employee ID does not exists.", MsgBoxStyle.Critical)
        End If
        Finally
            CN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Turns display text into a number. A blank or all-space string gives 0; anything else goes to
    ''' DeformatNum.
    ''' </summary>
    Private Function MSNum(ByVal strNum As String) As Double
        If Trim(strNum) = "" Then
            MSNum = 0
        Else
            MSNum = DeformatNum(strNum)
        End If
    End Function

    ''' <summary>
    ''' Turns a number into display text. Zero gives "0.00" directly; any other value is formatted
    ''' by FormatNum with 2 decimals.
    ''' </summary>
    Private Function MFNum(ByVal dblNum As Double) As String
        If dblNum = 0 Then
            MFNum = "0.00"
        Else
            MFNum = FormatNum(dblNum, 2)
        End If
    End Function

    ''' <summary>
    ''' The single close path shared by the Escape key and the Exit button.
    ''' </summary>
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the report top to bottom, with MoveToRow as the next free row. A header or footer
    ''' line uses a row only when its setting is not blank. For example, if only HLine1 and HLine3
    ''' are set, they land on rows 1 and 2, the column titles on row 3, and data starts at row 4.
    ''' The Excel instance is created before the Try, and only the connection is closed in Finally.
    ''' </summary>
    Private Sub SendToExcel()
        Dim xlApp As Excel.Application = New Excel.ApplicationClass
        Dim CN As New OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()
        Try
        Dim Row As Long

        ' Must be set before any GetPrintSetupEnvironment call below. It has to match the key that
        ' lnkExtSetting gives the setup form, or the configured lines are not found.
        strSource = "NPSBalReport"
        xlApp.Caption = "NPS Ballence Report"
        xlApp.Workbooks.Add()
        Dim MoveToRow As Long
        MoveToRow = 1
        tmpStr = GetPrintSetupEnvironment("HLine1", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            ' Each header line is merged across A:F, the six table columns, so the text spans the
            ' table's full width.
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 3
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("HLine2", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 3
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("HLine3", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 3
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("HLine4", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            ' Unlike the other header lines, HLine4 sets bold only on A through C, though the
            ' merge still covers A:F.
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":C" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 3
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("HLine5", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 3
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("HLine6", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            ' HLine6 and HLine7 use a different HorizontalAlignment value from HLine1 to HLine5.
            ' The totals and footers use the same value as HLine6 and HLine7.
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("HLine7", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
            MoveToRow = MoveToRow + 1
        End If

        Row = MoveToRow
        ' Column titles share one row. The ColumnWidth set through each cell applies to the whole
        ' column, so data rows inherit the widths.
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = "Bal. Year."
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).ColumnWidth = 10
        xlApp.Cells.Range("B" & Trim(CStr(MoveToRow))).Value = "Bal. Month"
        xlApp.Cells.Range("B" & Trim(CStr(MoveToRow))).ColumnWidth = 10
        xlApp.Cells.Range("C" & Trim(CStr(MoveToRow))).Value = "Basic Pay"
        xlApp.Cells.Range("C" & Trim(CStr(MoveToRow))).ColumnWidth = 10
        xlApp.Cells.Range("D" & Trim(CStr(MoveToRow))).Value = "DA"
        xlApp.Cells.Range("D" & Trim(CStr(MoveToRow))).ColumnWidth = 10
        xlApp.Cells.Range("E" & Trim(CStr(MoveToRow))).Value = "Pre. NPS(10%)"
        xlApp.Cells.Range("E" & Trim(CStr(MoveToRow))).ColumnWidth = 15
        xlApp.Cells.Range("F" & Trim(CStr(MoveToRow))).Value = "Deducted In Pay Bill#"
        xlApp.Cells.Range("F" & Trim(CStr(MoveToRow))).ColumnWidth = 25
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
        MoveToRow = MoveToRow + 1

        Dim iCnt As Integer = 1
        ' totPre sums every row's computed NPS. totPost sums it only for rows that already have a
        ' pay bill ID.
        Dim totPre As Double = 0.0
        Dim totPost As Double = 0.0
        Dim strCmd As OleDbCommand
        ' Rows come in chronological order, by year and then month, so the sheet reads as a
        ' timeline.
        strCmd = New OleDbCommand("Select BalYear,BalMon,BasicPay,DA,PaidWithBillId From NPS_PreDetails Where EmpId=? Order by BalYear,BalMon", CN)
        strCmd.Parameters.Add(New OleDbParameter("@EmpId", txtEmpID.Text))
        Dim DR As OleDbDataReader = strCmd.ExecuteReader
        Do While DR.Read()
            ' The typed getters expect BalYear and BalMon as Int16, BasicPay and DA as Double, and
            ' PaidWithBillId as non-null text. Any other stored type makes the getter throw.
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(CStr(DR.GetInt16(0)))
            xlApp.Cells.Range("B" & Trim(CStr(MoveToRow))).Value = GetMonthName(CByte(DR.GetInt16(1)))
            xlApp.Cells.Range("C" & Trim(CStr(MoveToRow))).Value = Trim(CStr(DR.GetDouble(2)))
            xlApp.Cells.Range("D" & Trim(CStr(MoveToRow))).Value = Trim(CStr(DR.GetDouble(3)))
            ' NPS is one tenth of Basic plus DA, rounded to a whole number with halves rounded
            ' away from zero. For example, 12000 + 6505 = 18505, and 18505 / 10 = 1850.5, which
            ' rounds to 1851. The default banker's rounding would give 1850.
            Dim Nps As Double = System.Math.Round((DR.GetDouble(2) + DR.GetDouble(3)) / 10, 0, MidpointRounding.AwayFromZero)
            xlApp.Cells.Range("E" & Trim(CStr(MoveToRow))).Value = Nps
            xlApp.Cells.Range("F" & Trim(CStr(MoveToRow))).Value = Trim(DR.GetString(4))
            totPre = totPre + Nps
            ' A blank bill ID means the amount has not yet been deducted, so it counts toward
            ' totPre but not totPost. For example, rows of 1851, 1900 and 2000 where only the
            ' first two have bill IDs give totPre 5751, totPost 3751 and a balance of 2000.
            If Trim(DR.GetString(4)) <> "" Then
                totPost = totPost + Nps
            End If
            MoveToRow = MoveToRow + 1
        Loop

        ' The totals start on the row right after the last data row. With no matching rows, all
        ' three show 0.
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = "Total Previous NPS : " & CStr(totPre)
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
        MoveToRow = MoveToRow + 1

        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = "Total NPS Deducted : " & CStr(totPost)
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
        MoveToRow = MoveToRow + 1

        ' The balance is the part of the previous NPS not yet deducted in any pay bill.
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = "Balance NPS : " & CStr(totPre - totPost)
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
        xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
        MoveToRow = MoveToRow + 1

        ' Footer lines follow the same skip-if-blank pattern as the headers, so unset lines leave
        ' no gaps.
        tmpStr = GetPrintSetupEnvironment("FLine1", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("FLine2", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("FLine3", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("FLine4", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
            MoveToRow = MoveToRow + 1
        End If

        tmpStr = GetPrintSetupEnvironment("FLine5", Trim(strSource))
        If Trim(tmpStr) <> "" Then
            tmpStr = FindAndReplace(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow))).Value = Trim(tmpStr)
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Merge()
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Size = 12
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).Font.Bold = True
            xlApp.Cells.Range("A" & Trim(CStr(MoveToRow)) & ":F" & Trim(CStr(MoveToRow))).HorizontalAlignment = 1
            MoveToRow = MoveToRow + 1
        End If

        ' Excel is shown only after the whole sheet is written. The workbook is left unsaved for
        ' the user.
        xlApp.Visible = True
        Finally
            CN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the header and footer setup for the same source key as SendToExcel. The message lists
    ''' the placeholders that FindAndReplace understands. The dialog is modal, so edits apply from
    ''' the next export.
    ''' </summary>
    Private Sub lnkExtSetting_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExtSetting.LinkClicked
        Dim frmObj As New frmHeaderFooterSetup
        frmObj.strSource = "NPSBalReport"
        frmObj.strMsgSpecialWorlds = "#S2# -> Two Spaces" & Chr(13) & Chr(10) & "#S4# -> Four Spaces" & Chr(13) & Chr(10) & "#S8# -> Eight Spaces" & Chr(13) & Chr(10) & "#EmpName# -> Employee Name" & Chr(13) & Chr(10) & "#EmpDesg# -> Employee Designation" & Chr(13) & Chr(10) & "#Date# -> Current Date" & Chr(13) & Chr(10) & "#MonthYear# -> Current Month & Year" & Chr(13) & Chr(10) & "#Month# -> Current Month " & Chr(13) & Chr(10) & "#FirmName# -> Name of Firm" & Chr(13) & Chr(10) & "#FirmAdrL1# -> Line 1 of Firm Address" & Chr(13) & Chr(10) & "#FirmAdrL2# -> Line 2 of Firm Address" & Chr(13) & Chr(10) & "#JoinDate# -> Date of Joining"
        frmObj.ShowDialog()
        frmObj = Nothing
    End Sub

    ''' <summary>
    ''' Replaces placeholders in one header or footer line with values from this form and the global
    ''' firm settings. No token is a substring of another; for example, "#Date#" needs a '#' right
    ''' before "Date", which "#JoinDate#" does not have. So the order of replacements does not
    ''' change the result.
    ''' </summary>
    Private Function FindAndReplace(ByVal strLine As String) As String
        Dim tmpStr As String = Trim(strLine)
        tmpStr = tmpStr.Replace("#S2#", "  ")
        tmpStr = tmpStr.Replace("#S4#", "    ")
        tmpStr = tmpStr.Replace("#S8#", "        ")
        tmpStr = tmpStr.Replace("#EmpName#", Trim(txtEmpName.Text))
        tmpStr = tmpStr.Replace("#EmpDesg#", Trim(txtDesignation.Text))
        ' The dates use G__CUR_DATE, not the system clock. Month names in MMM and MMMM follow the
        ' current culture.
        tmpStr = tmpStr.Replace("#Date#", Format(G__CUR_DATE, "dd-MMM-yyyy"))
        tmpStr = tmpStr.Replace("#MonthYear#", Format(G__CUR_DATE, "MMM-yyyy"))
        tmpStr = tmpStr.Replace("#Month#", Format(G__CUR_DATE, "MMMM"))
        tmpStr = tmpStr.Replace("#FirmName#", Trim(G__COMPANYNAME))
        tmpStr = tmpStr.Replace("#FirmAdrL1#", Trim(G__COMPANYADDRESSLINE1))
        tmpStr = tmpStr.Replace("#FirmAdrL2#", Trim(G__COMPANYADDRESSLINE2))
        ' The joining date is looked up for every line processed, whether or not the line contains
        ' #JoinDate#, because the argument is evaluated before Replace runs.
        tmpStr = tmpStr.Replace("#JoinDate#", Format(PayRollHeadsLib.GetDateOfJoining(txtEmpID.Text), "dd-MMM-yyyy"))
        FindAndReplace = tmpStr
    End Function

    Private Sub cmdSedExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSedExcel.Click
        ' Exports the report for the current contents of the employee ID box.
        SendToExcel()
    End Sub
End Class
