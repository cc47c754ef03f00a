#Region "IMPORTS"
Imports System.Data.OleDb
Imports DatabaseLibrary
Imports CommonLibrary
Imports PostingInterpretorLib
Imports System.Drawing.Printing
Imports IntactPrinting
Imports System.Windows.Forms.Control
Imports ModuleLinkLibrary
#End Region

''' <summary>
''' Builds and posts automatic ledger entries: cmdShow_Click reads every ledger and head pair
''' flagged for auto posting, asks GetTransHeadValue for its amount over the chosen date range, and
''' fills the grid. MarkAllreadyPostedTrans then flags pairs already posted on the To date, and
''' CalcTotalAmt sums the ticked rows. SaveData writes or deletes the ticked rows in
''' P_LedgerTransaction, and cmdLockerToBank_Click records locker amounts in
''' P_TransferLockerToLedger, each inside one database transaction. Printing and the Excel export
''' read the same grid; the print page handler keeps its place between page calls in form fields
''' (RepSection, the header flags and iRR), so PrintReport must arm them before each preview or
''' print dialog.
''' </summary>
Public Class frmPostAmountToLedgers

#Region "FORM VARIABLE"
    ''' <summary>
    ''' Permission object for this form. Its Display, AddNew, Modify, Delete and Print properties
    ''' are compared with "Y" before each action is allowed.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(1020)
    ''' <summary>
    ''' Current save mode. The Save and Delete buttons set it, and SaveData changes it row by row
    ''' between add and modify. After the loop it holds the mode of the last processed row, and it
    ''' is also passed to ShowQuit.
    ''' </summary>
    Public byteOperation As Byte
    'for printing
    Dim prnObj As New PrintReport
    ''' <summary>
    ''' Page counter. It is set to 1 when the report header is prepared and increased at each page
    ''' break.
    ''' </summary>
    Dim Page As Long
    ''' <summary>
    ''' MyFont is the row font built once per report, and its height sets HeightOfNextLine.
    ''' MyTempFont is rebuilt for each title, heading, total and header or footer block.
    ''' </summary>
    Dim MyFont, MyTempFont As Font
    ''' <summary>
    ''' While True, the next page call resets the fonts, margins, table right edge and row cursor.
    ''' PrintReport sets it, and so does the end of each print routine.
    ''' </summary>
    Dim IsReportHeader As Boolean
    ''' <summary>
    ''' While True, the next page call draws the title, firm line, date range and boxed column
    ''' headings. It is re-armed at every page break so each new page starts with headings.
    ''' </summary>
    Dim IsPageHeader As Boolean
    Dim IsReportFooter As Boolean
    Dim IsPageFooter As Boolean
    Dim LinePerPage As Single
    ''' <summary>
    ''' Running vertical position on the page. It moves with direct DrawString calls and is
    ''' resynchronised from prnObj.CurLine after each row, so both drawing paths share one cursor.
    ''' </summary>
    Dim YCo_ordinate As Single
    ''' <summary>
    ''' Left edge of the printable area, taken from MarginBounds.Left. All column offsets and rules
    ''' are measured from it.
    ''' </summary>
    Dim LeftMarg As Single
    Dim RightMarg As Single
    ''' <summary>
    ''' Height of one row in MyFont. The page break test adds it to the current line to see whether
    ''' another row still fits above the bottom margin.
    ''' </summary>
    Dim HeightOfNextLine As Single
    ''' <summary>
    ''' LeftAline, CenterAline and RightAline get Near, Center and Far alignment in PrintReport.
    ''' DrawString uses them for titles, header and footer lines and totals.
    ''' </summary>
    Dim LeftAline As New StringFormat
    Dim CenterAline As New StringFormat
    Dim RightAline As New StringFormat
    ''' <summary>
    ''' Report section marker. A print routine draws only while it is 1. Each routine leaves it at 1
    ''' when it finishes normally, so a later preview or print starts from the body again.
    ''' </summary>
    Dim RepSection As Byte
    Dim strCond As String
    Dim strFixCond As String
    ''' <summary>
    ''' Alignment code handed to prnObj.PrintField. It is copied from prnObj.LeftAline or
    ''' prnObj.RightAline just before each field.
    ''' </summary>
    Dim AligmentPara As Byte
    ''' <summary>
    ''' Divisor read from the "Width_Ratio_Col" print setting. Every column width is written as a
    ''' fixed number divided by it; with a ratio of 20, 3500 becomes 175 units. VB's "/" divides in
    ''' floating point, so fractions are kept. As a Byte it can only hold values from 0 to 255.
    ''' </summary>
    Dim PrnPixelRatioX As Byte
    ''' <summary>
    ''' Row font size and face from the print setup. PrintReport falls back to "Verdana" when the
    ''' face is blank.
    ''' </summary>
    Dim NormalFontSize As Integer
    Dim NormalFontFace As String
    ''' <summary>
    ''' Key for this form's print settings and page setup ("Post Amount"). PrintReport,
    ''' cmdSetup_Click and the printer setup object all use it.
    ''' </summary>
    Dim strPrintSetupSource As String
    ''' <summary>
    ''' VLine_Y1 and VLine_Y2 are the top and bottom of the current segment of vertical rules.
    ''' VLine_X walks across the column edges, and VLine_XL is the right edge of the whole table.
    ''' </summary>
    Dim VLine_Y1 As Single
    Dim VLine_Y2 As Single
    Dim VLine_X As Single
    Dim VLine_XL As Single
    ''' <summary>
    ''' Key under which the header and footer lines are stored ("Transfer List"). The print, Excel
    ''' and header/footer setup paths all use it.
    ''' </summary>
    Dim strSource As String
    Dim tmpStr As String
    ''' <summary>
    ''' Extra space from the setup, added through prnObj.NewLine after the transfer list header
    ''' lines and before its footer lines.
    ''' </summary>
    Dim GapHeader As Integer
    Dim GapFooter As Integer
    ''' <summary>
    ''' Measured size of one header or footer line. Its height, which includes any wrapping within
    ''' the margin width, moves YCo_ordinate down.
    ''' </summary>
    Dim actual As SizeF
    ''' <summary>
    ''' Index of the next grid row to print. It survives between page calls, so each new page
    ''' continues where the last one broke. The Excel export also uses it as its loop counter.
    ''' </summary>
    Dim iRR As Integer
    Dim iCC As Integer
#End Region

#Region "FORM LOAD THINGS"
    ''' <summary>
    ''' Makes the form an MDI child and starts in add mode. Both dates are set to the current date,
    ''' so a fresh form covers a single day until the user changes them.
    ''' </summary>
    Private Sub frmPostAmountToLedgers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        byteOperation = GC__ADDNEW
        ' Print settings are read under "Post Amount" and header/footer lines under "Transfer
        ' List". strSource is set here so the header/footer link works before any print run.
        strPrintSetupSource = "Post Amount"
        ' The transfer list's header/footer setup (lnkExtSetting) can be opened before any print.
        strSource = "Transfer List"
        dtVoucherDate.Text = G__CUR_DATE
        dtVoucherDateTo.Text = G__CUR_DATE

        ' Widths for the visible columns 5 to 10. cmdShow_Click applies the same widths again each
        ' time it reloads the grid.
        DGrid.Columns(5).Width = 250
        DGrid.Columns(6).Width = 150
        DGrid.Columns(7).Width = 100
        DGrid.Columns(8).Width = 102
        DGrid.Columns(9).Width = 200
        DGrid.Columns(10).Width = 60
    End Sub
#End Region

#Region "FORM GENERAL MANAGEMENT"
    ''' <summary>
    ''' Leaving the from-date clears the loaded rows. The user must press Show again, so amounts,
    ''' posted flags and totals are rebuilt for the new range before anything is saved.
    ''' </summary>
    Private Sub dtVoucherDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtVoucherDate.LostFocus
        DGrid.RowCount = 0
    End Sub

    ''' <summary>
    ''' The amount lands in bank column 7 or cash column 8 depending on this choice when rows are
    ''' loaded, so switching clears the grid and forces a reload into the matching column.
    ''' </summary>
    Private Sub rdbBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbBank.CheckedChanged
        DGrid.RowCount = 0
    End Sub

    ''' <summary>
    ''' Shared exit path used by the Exit button.
    ''' </summary>
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per ledger and transaction head pair, fills in amounts, then
    ''' marks rows already posted and recomputes totals. Without Display permission nothing is
    ''' loaded.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to show posting details.", MsgBoxStyle.Information)
            Exit Sub
        End If
        'Take LedgerData And Heads
        Dim LedgerConnection As Object = New OleDbConnection
        With LedgerConnection
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Dim CodeCommand As OleDbCommand
        ' Joins each ledger with its auto-post details and keeps only pairs with IsPostInLedger =
        ' 'Y'. Rows are ordered by ledger sequence and then head, so heads of one ledger sit
        ' together. Fields are read by ordinal: 0 LedgerID, 1 LedgerDesc, 2 TH_ID, 3 TH_Title, 4
        ' TransType, 5 Narration, 6 BankAcNo. GetString needs each of them to hold text.
        CodeCommand = New OleDbCommand("Select P_Ledgers.LedgerID,LedgerDesc,TH_ID,TH_Title,TransType,Narration,BankAcNo From P_Ledgers,P_LedgerAutoDetails Where P_Ledgers.LedgerID=P_LedgerAutoDetails.LedgerID And IsPostInLedger='Y' Order By P_Ledgers.SeqNo,TH_ID", LedgerConnection)
        Dim CodeReader As OleDbDataReader = CodeCommand.ExecuteReader


        DGrid.Columns(5).Width = 250
        DGrid.Columns(6).Width = 150
        DGrid.Columns(7).Width = 100
        DGrid.Columns(8).Width = 102
        DGrid.Columns(9).Width = 200
        DGrid.Columns(10).Width = 60

        ' Empties the grid before refilling, so pressing Show twice never duplicates rows.
        DGrid.RowCount = 0
        Dim dblVal As Double
        While CodeReader.Read

            ' Adds one row and fills it at index RowCount - 1.
            DGrid.RowCount = DGrid.RowCount + 1

            ' Grid layout: 0 transaction type, 1 stored TransNo (filled by
            ' MarkAllreadyPostedTrans), 2 posted flag, which starts as "N", 3 LedgerID, 4 head ID.
            ' Columns 3 and 4 are the keys SaveData writes back.
            DGrid(0, DGrid.RowCount - 1).Value = CodeReader.GetString(4)
            DGrid(1, DGrid.RowCount - 1).Value = ""
            DGrid(2, DGrid.RowCount - 1).Value = "N"
            DGrid(3, DGrid.RowCount - 1).Value = CodeReader.GetString(0)
            DGrid(4, DGrid.RowCount - 1).Value = CodeReader.GetString(2)
            ' Display name is the description with the bank account number in brackets; "Ledger A"
            ' and "0012" give "Ledger A (0012)". The transfer list prints this text under "Account
            ' Name(Account Number)".
            DGrid(5, DGrid.RowCount - 1).Value = Trim(CodeReader.GetString(1)) + " (" + Trim(CodeReader.GetString(6)) + ")"
            DGrid(6, DGrid.RowCount - 1).Value = CodeReader.GetString(3)

            'SET VALUE IN COLUMNS
            dblVal = GetTransHeadValue(CodeReader.GetString(2), CodeReader.GetString(0), dtVoucherDate.Value, dtVoucherDateTo.Value)
            ' The amount goes into bank column 7 or cash column 8, and the other column holds an
            ' empty string. CalcTotalAmt, SaveData and the locker transfer all test for that blank
            ' to decide which side a row belongs to.
            If rdbBank.Checked Then
                DGrid(7, DGrid.RowCount - 1).Value = dblVal
                DGrid(8, DGrid.RowCount - 1).Value = ""
            Else
                DGrid(7, DGrid.RowCount - 1).Value = ""
                DGrid(8, DGrid.RowCount - 1).Value = dblVal
            End If

            DGrid(9, DGrid.RowCount - 1).Value = Trim(CodeReader.GetString(5))

            ' The selection box is ticked only for non-zero amounts, so a pair with nothing to
            ' post starts unticked and is skipped by totals, printing and saving.
            If dblVal = 0.0 Then
                DGrid(10, DGrid.RowCount - 1).Value = False
            Else
                DGrid(10, DGrid.RowCount - 1).Value = True
            End If
        End While
        ' Releases the reader and closes this connection before MarkAllreadyPostedTrans opens its
        ' own.
        CodeCommand = Nothing
        CodeReader = Nothing
        LedgerConnection.Close()

        ' Must run after the grid is filled, because it reads columns 3 and 4 and overrides
        ' columns 1, 2 and 10. Totals come last so rows it unticks are left out of them.
        Call MarkAllreadyPostedTrans()
        Call CalcTotalAmt()
    End Sub

    ''' <summary>
    ''' For each grid row, looks for an auto-posted entry with the same ledger and head dated on the
    ''' To date. It stores that entry's TransNo and posted flag so SaveData can replace it instead
    ''' of adding a second one.
    ''' </summary>
    Private Sub MarkAllreadyPostedTrans()
        Dim LedgerConnection As Object = New OleDbConnection
        With LedgerConnection
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With

        Dim CodeCommand As OleDbCommand
        Dim CodeReader As OleDbDataReader
        Dim intRow As Integer
        For intRow = 0 To DGrid.RowCount - 1
            ' The date is built into the SQL text through MakeDateConstForDisp. Ledger and head
            ' are OleDb positional "?" parameters, so they must be added in the order they appear.
            CodeCommand = New OleDbCommand("Select TransNo From P_LedgerTransaction Where TransDate=" & MakeDateConstForDisp(dtVoucherDateTo.Value, G__DATABASE_ENV) & "And LedgerID=? And Head_ID=? And IsAutoPosted='Y'", LedgerConnection)
            CodeCommand.Parameters.Add(New OleDbParameter("@LedgerID", Trim(DGrid(3, intRow).Value)))
            CodeCommand.Parameters.Add(New OleDbParameter("@Head_ID", Trim(DGrid(4, intRow).Value)))
            CodeReader = CodeCommand.ExecuteReader
            ' Only the first matching entry is used. A found row gets its TransNo in column 1 and
            ' "Y" in column 2, and is unticked so it is not posted again unless the user ticks it,
            ' which SaveData then treats as a modify.
            If CodeReader.Read Then
                DGrid(1, intRow).Value = CodeReader.GetInt64(0)
                DGrid(2, intRow).Value = "Y"
                DGrid(10, intRow).Value = False
            Else
                ' A pair with no posted entry gets TransNo 0, so column 1 always holds a number
                ' after this pass.
                DGrid(1, intRow).Value = 0
            End If
            ' The reader must be closed before the next ExecuteReader on the same connection,
            ' which happens on the next loop pass.
            CodeReader.Close()
        Next intRow

        CodeCommand = Nothing
        CodeReader = Nothing
        LedgerConnection.Close()
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Call ExitPoint()
    End Sub

    ''' <summary>
    ''' Save always starts in add mode. SaveData then picks add or modify per row from the posted
    ''' flag in column 2.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        byteOperation = GC__ADDNEW
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Delete mode removes the stored entries of the ticked rows, using the TransNo held in column
    ''' 1.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        byteOperation = GC__DELETE
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Sums the bank and cash columns of ticked rows only, skipping blank cells. For example,
    ''' ticked rows with bank 100 and 250.5 plus an unticked row with 40 give a bank total of
    ''' 350.50. Val reads only the leading numeric part of a cell, so "1,200" counts as 1.
    ''' </summary>
    Private Sub CalcTotalAmt()
        Dim i As Integer
        Dim dblAmtBank As Double = 0
        Dim dblAmtCash As Double = 0

        For i = 0 To DGrid.RowCount - 1
            If DGrid(10, i).Value = True Then
                If Not Trim(DGrid(7, i).Value) = "" Then
                    dblAmtBank = dblAmtBank + Val(DGrid(7, i).Value)
                End If
                If Not Trim(DGrid(8, i).Value) = "" Then
                    dblAmtCash = dblAmtCash + Val(DGrid(8, i).Value)
                End If
            End If
        Next i

        ' The three totals are kept as formatted text. The printed reports and the Excel export
        ' copy these text boxes rather than summing again.
        txtTotalAmtBank.Text = FormatNum(dblAmtBank, 2)
        txtTotalAmtCash.Text = FormatNum(dblAmtCash, 2)
        txtTotalAmt.Text = FormatNum(dblAmtBank + dblAmtCash, 2)
    End Sub

    ''' <summary>
    ''' Writes or deletes the ticked rows in P_LedgerTransaction in one transaction, after checking
    ''' permissions, the financial year, user confirmation and the admin lock date. Any failure
    ''' rolls back every row of the batch. The form closes after a confirmed run, whether it
    ''' succeeded or not.
    ''' </summary>
    Private Sub SaveData()
        ' The permission check matches the mode the caller set. A modify that arises later for an
        ' already posted row is checked again inside the loop.
        If Not Perm.AddNew = "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new posting to ledger.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Modify = "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify posting to ledger.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Delete = "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete posting to ledger.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The connection is opened before the validations, so each early exit below closes it
        ' itself.
        Dim TmpConnection As Object = New OleDbConnection
        Dim TmpCommand As OleDbCommand
        With TmpConnection
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Dim Trans As OleDbTransaction

        Dim intRow As Integer
        Dim strAutoNo As Long

        ' The posting date (the To date) must fall inside the current financial year.
        If Not IsVDateIsCurFinYear(dtVoucherDateTo.Value) Then
            MsgBox("Transaction Date Should Be Within Current Financial Year.", MsgBoxStyle.Critical)
            dtVoucherDateTo.Focus()
            TmpConnection.Close()
            Exit Sub
        End If

        Dim intTotRec As Integer = 0
        ' Asks for confirmation for the current mode. Only MYQUIT = YES goes on.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then

            ' Users whose type is not "A" cannot post on or before the admin lock date. Type "A"
            ' users are not held by this check.
            If (dtVoucherDateTo.Value <= G__ADMIN_LOCK_DATE) And Not Trim(G__CURRENT_UTYPE) = "A" Then
                MsgBox("You Can't Set Voucher Date Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtVoucherDateTo.Focus()
                TmpConnection.Close()
                Exit Sub
            End If

            ' All deletes and inserts below share this transaction, so a failure on any row leaves
            ' the table as it was.
            Trans = TmpConnection.BeginTransaction()
            Try

                For intRow = 0 To DGrid.RowCount - 1
                    ' Only ticked rows are written. Rows with a zero amount or already posted rows
                    ' that were not re-ticked are left alone.
                    If DGrid(10, intRow).Value = True Then

                        ' Counts the processed rows for the closing message.
                        intTotRec = intTotRec + 1
                        ' Outside delete mode, a row flagged "Y" is replaced under its existing
                        ' TransNo, and any other row gets a new number.
                        If Not byteOperation = GC__DELETE Then
                            If Trim(DGrid(2, intRow).Value) = "Y" Then
                                ' Throwing here sends control to the Catch block, which rolls back
                                ' the rows already written in this batch.
                                If Not Perm.Modify = "Y" Then Throw New Exception("You are not authorised to modify posting to ledger.")
                                byteOperation = GC__MODIFY
                                strAutoNo = Long.Parse(DGrid(1, intRow).Value)
                            Else
                                byteOperation = GC__ADDNEW
                                ' The next number is the highest TransNo in the current financial
                                ' year plus one. TABLOCKX and HOLDLOCK hold an exclusive table
                                ' lock until commit, so two users posting at once cannot take the
                                ' same number. With no rows, Max returns null, whose text is "",
                                ' so numbering starts at 1; a maximum of 57 gives 58.
                                TmpCommand = New OleDbCommand("Select Max(TransNo) From P_LedgerTransaction WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & "", TmpConnection)
                                TmpCommand.Transaction = Trans
                                If TmpCommand.ExecuteScalar.ToString = "" Then
                                    strAutoNo = 0
                                Else
                                    strAutoNo = TmpCommand.ExecuteScalar
                                End If
                                strAutoNo = strAutoNo + 1
                                TmpCommand = Nothing
                            End If
                        Else
                            ' Delete mode reuses the number stored in column 1. For a row never
                            ' posted that value is 0 from MarkAllreadyPostedTrans.
                            strAutoNo = Long.Parse(DGrid(1, intRow).Value)
                        End If

                        ' A modify is a delete followed by an insert under the same TransNo and
                        ' financial year, so the entry keeps its number.
                        If byteOperation = GC__MODIFY Or byteOperation = GC__DELETE Then
                            TmpCommand = New OleDbCommand("Delete From P_LedgerTransaction Where TransNo=" & strAutoNo & " And FinYearCode=" & G__CUR_FINYEARCODE & " ", TmpConnection)
                            TmpCommand.Transaction = Trans
                            TmpCommand.ExecuteNonQuery()
                            TmpCommand = Nothing
                        End If

                        If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then

                            ' Inserts one entry with IsAutoPosted 'Y', which
                            ' MarkAllreadyPostedTrans looks for later. TransNo and the To date are
                            ' built into the SQL text. The other values are positional parameters
                            ' that must be added in the same order as the column list. The whole
                            ' date range is posted as a single entry dated on the To date.
                            TmpCommand = New OleDbCommand("Insert Into P_LedgerTransaction (IsAutoPosted,FinYearCode,TransNo,TransDate,TransType,LedgerID,Head_ID,AmountBank,AmountCash,VoucherDescription,UserCode,Narration) Values('Y',?," & strAutoNo & "," & MakeDateConstForUpdt(dtVoucherDateTo.Value, G__DATABASE_ENV) & ",?,?,?,?,?,?,?,?)", TmpConnection)
                            TmpCommand.Parameters.Add(New OleDbParameter("@FinYearCode", G__CUR_FINYEARCODE))
                            TmpCommand.Parameters.Add(New OleDbParameter("@TransType", Trim(DGrid(0, intRow).Value)))
                            TmpCommand.Parameters.Add(New OleDbParameter("@LedgerID", Trim(DGrid(3, intRow).Value)))
                            TmpCommand.Parameters.Add(New OleDbParameter("@Head_ID", Trim(DGrid(4, intRow).Value)))
                            ' The side left blank at load time is stored as 0, so each entry
                            ' carries its amount in only one of the bank and cash columns.
                            TmpCommand.Parameters.Add(New OleDbParameter("@AmountBank", IIf((Trim(DGrid(7, intRow).Value) = ""), 0, DGrid(7, intRow).Value)))
                            TmpCommand.Parameters.Add(New OleDbParameter("@AmountCash", IIf((Trim(DGrid(8, intRow).Value) = ""), 0, DGrid(8, intRow).Value)))
                            TmpCommand.Parameters.Add(New OleDbParameter("@VoucherDescription", ""))
                            TmpCommand.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
                            TmpCommand.Parameters.Add(New OleDbParameter("@Narration", Trim(DGrid(9, intRow).Value)))
                            TmpCommand.Transaction = Trans
                            TmpCommand.ExecuteNonQuery()

                            TmpCommand = Nothing
                        End If
                    End If
                Next intRow
                ' Commit happens only after every ticked row has been written. The message
                ' afterwards reports intTotRec rows.
                Trans.Commit()
                TmpConnection.Close()

                ' After the loop byteOperation holds the mode of the last row, so only delete mode
                ' chooses the deletion message.
                If byteOperation = GC__DELETE Then
                    MsgBox("Posting Deleted Successfully For " & intTotRec & " Transactions.", MsgBoxStyle.Information)
                Else
                    MsgBox("Posting Completed Successfully For " & intTotRec & " Transactions.", MsgBoxStyle.Information)
                End If
                ShowPostAmountToLedger()
            Catch myerror As Exception
                MsgBox(myerror.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Trans.Rollback()
                TmpConnection.Close()
            End Try
            ' Closes the form after both success and rollback, so the grid is never reused with
            ' stale posted flags.
            Me.Close()
        Else
            TmpConnection.Close()
            ' Cancelling the confirmation resets the mode to add for the next action.
            byteOperation = GC__ADDNEW
        End If
    End Sub

    ''' <summary>
    ''' Recomputing totals on every cell move keeps them in step with ticks changed in column 10.
    ''' </summary>
    Private Sub DGrid_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGrid.CurrentCellChanged
        Call CalcTotalAmt()
    End Sub

    ''' <summary>
    ''' After an amount in column 7 or 8 is edited, the row's tick follows whether the two add up to
    ''' non-zero. For example, 0 with a blank gives unticked, and 500 gives ticked.
    ''' </summary>
    Private Sub DGrid_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGrid.CellEndEdit
        If e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If Val(DGrid(7, e.RowIndex).Value) + Val(DGrid(8, e.RowIndex).Value) <> 0 Then
                DGrid(10, e.RowIndex).Value = True
            Else
                DGrid(10, e.RowIndex).Value = False
            End If
        End If
        Call CalcTotalAmt()
    End Sub
#End Region

#Region "PRINT RELATED CODE SECTION"
    ''' <summary>
    ''' Each page request goes to the routine for the report type the user chose. Both keep their
    ''' progress in form fields, so successive calls continue the same report.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If rdbTransferList.Checked Then
            Call PrintTransferList(sender, e)
        Else
            Call PrintPostingAmt(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Prints the five-column posting list: ledger, head, bank amount, locker amount and narration.
    ''' Rows are drawn until the page is full, and totals follow the last row. It relies on
    ''' PrintReport having armed RepSection and the header flags.
    ''' </summary>
    Private Sub PrintPostingAmt(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ' Permission checks run on each page call while RepSection is 1. Leaving early draws
        ' nothing on that page.
        If RepSection = 1 Then
            If Not Perm.Display = "Y" Then
                MsgBox("You are not authorised to show posting details.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not Perm.Print = "Y" Then
                MsgBox("You are not authorised to print posting details.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' One-time setup for the run: row font and line height, top and left margins, page
            ' count, table right edge and row cursor.
            If IsReportHeader Then
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left
                Page = 1

                '--Set print x-ordinate

                VLine_XL = LeftMarg
                ' Right edge of the table is the left margin plus each scaled column width and a
                ' 5-unit gap, plus 3 to meet the inner rules drawn at VLine_X + 3. With a ratio of
                ' 20: 175+150+75+75+150 = 625, plus 25 for gaps and 3 gives 653 units from the
                ' margin.
                VLine_XL = VLine_XL + ((3500) / PrnPixelRatioX) + 5
                VLine_XL = VLine_XL + ((3000) / PrnPixelRatioX) + 5
                VLine_XL = VLine_XL + ((1500) / PrnPixelRatioX) + 5
                VLine_XL = VLine_XL + ((1500) / PrnPixelRatioX) + 5
                VLine_XL = VLine_XL + ((3000) / PrnPixelRatioX) + 5
                VLine_XL = VLine_XL + 3

                ' The row cursor is reset only here, so later pages pick up at the row after the
                ' page break.
                iRR = 0

                IsReportHeader = False
            End If


            ' Drawn at the top of every page: the centred title, firm line and date range, then a
            ' boxed heading row.
            If IsPageHeader Then

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("POSTING AMOUNT IN DIFFERENT LEDGERS", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                '''''''''''FIRM ADDRESS
                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("From " & dtVoucherDate.Text & " To " & dtVoucherDateTo.Text, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                'now print all headings
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", (10), FontStyle.Bold, GraphicsUnit.Pixel)
                ' The heading row's vertical rules start at this line, and the top border is drawn
                ' across to VLine_XL.
                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)


                ' Headings are passed the same scaled widths and a gap of 5 as VLine_XL and the
                ' rules, so text and lines stay aligned.
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                AligmentPara = prnObj.LeftAline
                prnObj.PrintField(e, "Ledger Description", ((3500) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)

                AligmentPara = prnObj.LeftAline
                prnObj.PrintField(e, "Transaction Head", ((3000) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)

                AligmentPara = prnObj.RightAline
                prnObj.PrintField(e, "Amount (Bank)", ((1500) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)

                AligmentPara = prnObj.RightAline
                prnObj.PrintField(e, "Amount (Locker)", ((1500) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)

                AligmentPara = prnObj.LeftAline
                prnObj.PrintField(e, "Narration", ((3000) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)

                ' CurLine after the line feed marks the bottom of the heading row's rules.
                prnObj.NewLine(20)
                'print veritical lines
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                ' Each rule after the left edge sits 3 units right of the running column edge,
                ' matching the +3 in VLine_XL.
                VLine_X = VLine_X + ((3500) / PrnPixelRatioX) + 5
                e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                VLine_X = VLine_X + ((3000) / PrnPixelRatioX) + 5
                e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                VLine_X = VLine_X + ((1500) / PrnPixelRatioX) + 5
                e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                VLine_X = VLine_X + ((1500) / PrnPixelRatioX) + 5
                e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                VLine_X = VLine_X + ((3000) / PrnPixelRatioX) + 5
                e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                ' The next row's rules start where these ended, so the vertical lines read as
                ' continuous down the page.
                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                IsPageHeader = False
            End If

            ' Walks the grid from iRR and prints only ticked rows. Unticked rows are passed over
            ' without using page space.
            While iRR < DGrid.RowCount
                If DGrid(10, iRR).Value = True Then
                    AligmentPara = prnObj.LeftAline
                    prnObj.PrintField(e, DGrid(5, iRR).Value, ((3500) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)

                    AligmentPara = prnObj.LeftAline
                    prnObj.PrintField(e, DGrid(6, iRR).Value, ((3000) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)

                    AligmentPara = prnObj.RightAline
                    prnObj.PrintField(e, MFNum(MSNum(DGrid(7, iRR).Value)), ((1500) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)

                    AligmentPara = prnObj.RightAline
                    prnObj.PrintField(e, MFNum(MSNum(DGrid(8, iRR).Value)), ((1500) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)

                    AligmentPara = prnObj.LeftAline
                    prnObj.PrintField(e, DGrid(9, iRR).Value, ((3000) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    prnObj.NewLine(20)

                    'print veritical lines
                    VLine_X = LeftMarg
                    ' Rules end 10 units above CurLine, and the row underline is drawn at that
                    ' same height, so each row's box closes just below its text.
                    VLine_Y2 = prnObj.CurLine - 10
                    e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                    VLine_X = VLine_X + ((3500) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    VLine_X = VLine_X + ((3000) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    VLine_X = VLine_X + ((1500) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    VLine_X = VLine_X + ((1500) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    VLine_X = VLine_X + ((3000) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    VLine_Y1 = VLine_Y2

                    YCo_ordinate = prnObj.CurLine
                    e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    'check for bottom of page
                    YCo_ordinate = prnObj.CurLine
                    If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                        IsPageHeader = True
                        e.HasMorePages = True
                        YCo_ordinate = e.MarginBounds.Top
                        Page = Page + 1
                        iRR = iRR + 1
                        Exit Sub
                    End If
                End If
                iRR = iRR + 1
            End While

            ' Each total is right-aligned in a box starting at the left margin and ending at the
            ' end of its column. 6500 is the ledger plus head widths (+10 for two gaps), 8000 adds
            ' the bank column (+15), 9500 the locker column (+20) and 12500 the narration (+25).
            MyTempFont = Nothing

            MyTempFont = New Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Total :", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, ((6500) / PrnPixelRatioX) + 10, MyTempFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(txtTotalAmtBank.Text, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, ((8000) / PrnPixelRatioX) + 15, MyTempFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(txtTotalAmtCash.Text, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, ((9500) / PrnPixelRatioX) + 20, MyTempFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString("Grand Total : " & txtTotalAmt.Text, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, ((12500) / PrnPixelRatioX) + 25, MyTempFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            YCo_ordinate = prnObj.CurLine

            ' Re-arms the flags after the last row so a later preview or print starts a fresh
            ' report. Returning without HasMorePages ends the document.
            IsReportHeader = True
            IsPageHeader = True
            RepSection = 2

        End If
        ' Reached whenever the routine runs to its end. A page break leaves earlier through Exit
        ' Sub, so its mid-report state survives to the next page.
        IsReportHeader = True
        IsPageHeader = True
        RepSection = 1
    End Sub

    ''' <summary>
    ''' Prints the transfer list: configurable header lines HLine1–7 once at the start, a
    ''' three-column table of ticked rows, the bank total, then footer lines FLine1–5. Paging
    ''' follows the same rules as PrintPostingAmt. Only bank column 7 is printed as the amount.
    ''' </summary>
    Private Sub PrintTransferList(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        If RepSection = 1 Then
            If Not Perm.Display = "Y" Then
                MsgBox("You are not authorised to show posting details.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not Perm.Print = "Y" Then
                MsgBox("You are not authorised to print posting details.", MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsReportHeader Then
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left
                Page = 1

                '--Set print x-ordinate
                VLine_XL = LeftMarg
                ' Right edge is the left margin plus the 6500, 3000 and 3000 column widths, each
                ' with a 5-unit gap, plus 3. With a ratio of 20 that is 325+150+150+15+3 = 643
                ' units.
                VLine_XL = VLine_XL + ((6500) / PrnPixelRatioX) + 5
                VLine_XL = VLine_XL + ((3000) / PrnPixelRatioX) + 5
                VLine_XL = VLine_XL + ((3000) / PrnPixelRatioX) + 5
                VLine_XL = VLine_XL + 3

                iRR = 0

                '''''''''''''''''''''HLine1
                tmpStr = GetPrintSetupEnvironment("HLine1", Trim(strSource))
                If Not Trim(tmpStr) = "" Then
                    MyTempFont = Nothing
                    MyTempFont = New Font(NormalFontFace, NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)
                    tmpStr = FindAndReplace(tmpStr)

                    actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                    e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                    YCo_ordinate = YCo_ordinate + actual.Height
                End If

                '''''''''''''''''''''HLine2
                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize + 2, FontStyle.Regular, GraphicsUnit.Pixel)
                tmpStr = GetPrintSetupEnvironment("HLine2", Trim(strSource))
                If Not Trim(tmpStr) = "" Then
                    tmpStr = FindAndReplace(tmpStr)
                    actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                    e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                    YCo_ordinate = YCo_ordinate + actual.Height
                End If

                '''''''''''''''''''''HLine3
                tmpStr = GetPrintSetupEnvironment("HLine3", Trim(strSource))
                If Not Trim(tmpStr) = "" Then
                    tmpStr = FindAndReplace(tmpStr)

                    actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                    e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                    YCo_ordinate = YCo_ordinate + actual.Height
                End If

                '''''''''''''''''''''HLine4
                tmpStr = GetPrintSetupEnvironment("HLine4", Trim(strSource))
                If Not Trim(tmpStr) = "" Then
                    tmpStr = FindAndReplace(tmpStr)

                    actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                    e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                    YCo_ordinate = YCo_ordinate + actual.Height
                End If

                '''''''''''''''''''''HLine5
                tmpStr = GetPrintSetupEnvironment("HLine5", Trim(strSource))
                If Not Trim(tmpStr) = "" Then
                    tmpStr = FindAndReplace(tmpStr)

                    actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                    e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                    YCo_ordinate = YCo_ordinate + actual.Height
                End If

                '''''''''''''''''''''HLine6
                tmpStr = GetPrintSetupEnvironment("HLine6", Trim(strSource))
                If Not Trim(tmpStr) = "" Then
                    tmpStr = FindAndReplace(tmpStr)

                    actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                    e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                    YCo_ordinate = YCo_ordinate + actual.Height
                End If

                '''''''''''''''''''''HLine7
                tmpStr = GetPrintSetupEnvironment("HLine7", Trim(strSource))
                If Not Trim(tmpStr) = "" Then
                    tmpStr = FindAndReplace(tmpStr)

                    actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                    e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                    YCo_ordinate = YCo_ordinate + actual.Height
                End If

                ' After the header lines, the print cursor is placed below them and moved by
                ' GapHeader. Y is then read back so the page header starts below the gap. This
                ' happens on the first page only.
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                prnObj.NewLine(GapHeader)
                YCo_ordinate = prnObj.CurLine

                IsReportHeader = False
            End If


            ' Page header for every page: title, firm line, date range and the boxed three-column
            ' heading row.
            If IsPageHeader Then

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("TRANSFER LIST FOR DIFFERENT ACCOUNTS", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                '''''''''''FIRM ADDRESS
                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("From " & dtVoucherDate.Text & " To " & dtVoucherDateTo.Text, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                'now print all headings
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", (10), FontStyle.Bold, GraphicsUnit.Pixel)
                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)


                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                AligmentPara = prnObj.LeftAline
                ' The first heading spans 6500 scaled units because column 5 already holds the
                ' description with the account number in brackets.
                prnObj.PrintField(e, "Account Name(Account Number)", ((6500) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)

                AligmentPara = prnObj.RightAline
                prnObj.PrintField(e, "Amount(Rs.)", ((3000) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)

                AligmentPara = prnObj.LeftAline
                prnObj.PrintField(e, "Narration", ((3000) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)

                prnObj.NewLine(20)
                'print veritical lines
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                VLine_X = VLine_X + ((6500) / PrnPixelRatioX) + 5
                e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                VLine_X = VLine_X + ((3000) / PrnPixelRatioX) + 5
                e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                VLine_X = VLine_X + ((3000) / PrnPixelRatioX) + 5
                e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                IsPageHeader = False
            End If

            ' Only ticked rows are printed, with the same rule drawing and page break test as the
            ' posting list.
            While iRR < DGrid.RowCount
                If DGrid(10, iRR).Value = True Then
                    AligmentPara = prnObj.LeftAline
                    prnObj.PrintField(e, DGrid(5, iRR).Value, ((6500) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    AligmentPara = prnObj.RightAline
                    ' The amount always comes from bank column 7, whatever the row's locker column
                    ' holds.
                    prnObj.PrintField(e, MFNum(MSNum(DGrid(7, iRR).Value)), ((3000) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    AligmentPara = prnObj.LeftAline
                    prnObj.PrintField(e, DGrid(9, iRR).Value, ((3000) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    prnObj.NewLine(20)

                    'print veritical lines
                    VLine_X = LeftMarg
                    VLine_Y2 = prnObj.CurLine - 10
                    e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                    VLine_X = VLine_X + ((6500) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    VLine_X = VLine_X + ((3000) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    VLine_X = VLine_X + ((3000) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    VLine_Y1 = VLine_Y2

                    YCo_ordinate = prnObj.CurLine
                    e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    'check for bottom of page
                    YCo_ordinate = prnObj.CurLine
                    ' Same fit test as the posting list. iRR advances here because Exit Sub
                    ' bypasses the increment at the end of the loop.
                    If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                        IsPageHeader = True
                        e.HasMorePages = True
                        YCo_ordinate = e.MarginBounds.Top
                        Page = Page + 1
                        iRR = iRR + 1
                        Exit Sub
                    End If
                End If
                iRR = iRR + 1
            End While

            MyTempFont = Nothing

            MyTempFont = New Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            ' Prints only the bank total, right-aligned in a box 8000 scaled units plus 15 wide
            ' from the left margin.
            e.Graphics.DrawString("Total :", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, ((6500) / PrnPixelRatioX) + 10, MyTempFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(txtTotalAmtBank.Text, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, ((8000) / PrnPixelRatioX) + 15, MyTempFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            YCo_ordinate = prnObj.CurLine

            ' GapFooter separates the table from the footer lines. The footer lines are then drawn
            ' one after another with the same measure-and-advance rule as the header lines.
            prnObj.NewLine(GapFooter)
            YCo_ordinate = prnObj.CurLine

            '''''''''''''''''''''FLine1
            MyTempFont = Nothing
            MyTempFont = New Font(NormalFontFace, NormalFontSize + 2, FontStyle.Regular, GraphicsUnit.Pixel)
            tmpStr = GetPrintSetupEnvironment("FLine1", Trim(strSource))
            If Not Trim(tmpStr) = "" Then
                tmpStr = FindAndReplace(tmpStr)
                actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                YCo_ordinate = YCo_ordinate + actual.Height
            End If

            '''''''''''''''''''''FLine2
            tmpStr = GetPrintSetupEnvironment("FLine2", Trim(strSource))
            If Not Trim(tmpStr) = "" Then
                tmpStr = FindAndReplace(tmpStr)

                actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                YCo_ordinate = YCo_ordinate + actual.Height
            End If

            '''''''''''''''''''''FLine3
            tmpStr = GetPrintSetupEnvironment("FLine3", Trim(strSource))
            If Not Trim(tmpStr) = "" Then
                tmpStr = FindAndReplace(tmpStr)

                actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                YCo_ordinate = YCo_ordinate + actual.Height
            End If

            '''''''''''''''''''''FLine4
            tmpStr = GetPrintSetupEnvironment("FLine4", Trim(strSource))
            If Not Trim(tmpStr) = "" Then
                tmpStr = FindAndReplace(tmpStr)

                actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                YCo_ordinate = YCo_ordinate + actual.Height
            End If

            '''''''''''''''''''''FLine5
            tmpStr = GetPrintSetupEnvironment("FLine5", Trim(strSource))
            If Not Trim(tmpStr) = "" Then
                tmpStr = FindAndReplace(tmpStr)

                actual = e.Graphics.MeasureString(tmpStr, MyTempFont, New SizeF(e.MarginBounds.Width, 500), LeftAline)
                e.Graphics.DrawString(tmpStr, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, actual.Height + 1), LeftAline)
                YCo_ordinate = YCo_ordinate + actual.Height
            End If

            IsReportHeader = True
            IsPageHeader = True
            RepSection = 2

        End If
        IsReportHeader = True
        IsPageHeader = True
        RepSection = 1
    End Sub

    ''' <summary>
    ''' Must run before every preview or print dialog. It arms the section and header flags so the
    ''' first page call resets the row cursor. It also reads column scale, font size and face, and
    ''' the header and footer gaps from the setup.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        RepSection = 1

        ' Setup values arrive through implicit conversion into Byte and Integer fields. The width
        ' ratio must therefore fit in a Byte.
        PrnPixelRatioX = GetPrintSetupEnvironment("Width_Ratio_Col", strPrintSetupSource)
        NormalFontSize = GetPrintSetupEnvironment("Normal_Font_Size", strPrintSetupSource)
        NormalFontFace = GetPrintSetupEnvironment("Normal_Font_Face", strPrintSetupSource)
        If Trim(NormalFontFace) = "" Then
            NormalFontFace = "Verdana"
        End If

        ' Header and footer lines are always read under "Transfer List", whichever report is
        ' printed.
        strSource = "Transfer List"

        ' Val turns a blank or non-numeric setting into a gap of 0.
        GapHeader = Val(GetPrintSetupEnvironment("GapAftHeader", Trim(strSource)))
        GapFooter = Val(GetPrintSetupEnvironment("GapBefFooter", Trim(strSource)))

        ' Sets the alignment on the three StringFormat fields used by DrawString.
        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far
    End Sub

    ''' <summary>
    ''' Opens the report setup dialog under strPrintSetupSource, the same key PrintReport reads its
    ''' ratio and fonts from.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim tmpfrm As New frmReportSetupDialog
        tmpfrm.strSource = strPrintSetupSource
        tmpfrm.ShowDialog()
        tmpfrm = Nothing
    End Sub

    ''' <summary>
    ''' Page setup is stored and applied through IntactPrinterSetup under the same "Post Amount"
    ''' key.
    ''' </summary>
    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim MyPrint As New IntactPrinterSetup(strPrintSetupSource, PD)
        MyPrint.ShowPageSetupDialog()
    End Sub

    ''' <summary>
    ''' An empty grid is refused. PrintReport runs before the preview so a finished earlier run does
    ''' not leave the row cursor at the end.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        If DGrid.RowCount < 1 Then
            MsgBox("No any records are found.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Call PrintReport()
        Dim MyPrint As New IntactPrinterSetup(strPrintSetupSource, PD)
        MyPrint.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Same guard and reset as the preview before the print dialog is shown.
    ''' </summary>
    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        If DGrid.RowCount < 1 Then
            MsgBox("No any records are found.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Call PrintReport()
        Dim MyPrint As New IntactPrinterSetup(strPrintSetupSource, PD)
        MyPrint.ShowPrintDialog()
    End Sub
#End Region

#Region "SET SELECTION"
    ''' <summary>
    ''' Ticks or unticks every row to match chkAll. Rows whose two amount columns add up to zero are
    ''' always unticked. Select-all also ticks rows MarkAllreadyPostedTrans had unticked, and
    ''' SaveData then replaces their stored entries.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Dim i As Integer
        Dim blnSet As Boolean

        If chkAll.Checked = True Then
            blnSet = True
        Else
            blnSet = False
        End If

        For i = 0 To DGrid.RowCount - 1
            If Val(DGrid(7, i).Value) + Val(DGrid(8, i).Value) <> 0 Then
                DGrid(10, i).Value = blnSet
            Else
                DGrid(10, i).Value = False
            End If
        Next i
    End Sub
#End Region

#Region "TRANSFER AMOUNT FORM LOCKER TO BANK"
    ''' <summary>
    ''' Records the locker amounts of ticked rows in P_TransferLockerToLedger as type 'LB' on the
    ''' transfer date. Existing 'LB' entries for the same date and ledger are replaced, all in one
    ''' transaction.
    ''' </summary>
    Private Sub cmdLockerToBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLockerToBank.Click
        If Not Perm.AddNew = "Y" Then
            MsgBox("You are not authorised to add new posting to ledger.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim TmpConnection As Object = New OleDbConnection
        Dim TmpCommand As OleDbCommand
        With TmpConnection
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Dim Trans As OleDbTransaction

        Dim intRow As Integer
        Dim strAutoNo As Long

        ' The transfer date must lie within the current financial year.
        If Not IsVDateIsCurFinYear(dtLockerToBank.Value) Then
            MsgBox("Transaction Date Should Be Within Current Financial Year.", MsgBoxStyle.Critical)
            dtLockerToBank.Focus()
            TmpConnection.Close()
            Exit Sub
        End If

        ' blnSuccess stays True when no ticked row has anything in locker column 8. In that case
        ' the transfer is refused. For example, a grid loaded in bank mode has column 8 blank on
        ' every row.
        Dim blnSuccess As Boolean = True
        For intRow = 0 To DGrid.RowCount - 1
            If DGrid(10, intRow).Value = True And Not Trim(DGrid(8, intRow).Value) = "" Then
                blnSuccess = False
            End If
        Next

        If blnSuccess = True Then
            MsgBox("Transfering amount should be in Locker Column.", MsgBoxStyle.Critical)
            TmpConnection.Close()
            Exit Sub
        End If
        ' Confirmation is asked with whatever mode byteOperation currently holds.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then

            ' Unlike SaveData, no user type is exempt from the admin lock date here.
            If dtLockerToBank.Value <= G__ADMIN_LOCK_DATE Then
                MsgBox("You Can't Set Transfer Date Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtLockerToBank.Focus()
                TmpConnection.Close()
                Exit Sub
            End If

            Trans = TmpConnection.BeginTransaction()
            Try

                ' Every delete runs before any insert. If one ledger appears on several ticked
                ' rows, a later row's delete then cannot remove an entry inserted for an earlier
                ' row in the same run.
                For intRow = 0 To DGrid.RowCount - 1
                    If DGrid(10, intRow).Value = True And Not Trim(DGrid(8, intRow).Value) = "" And DGrid(10, intRow).Value = True Then
                        TmpCommand = New OleDbCommand("Delete From P_TransferLockerToLedger Where TransDate=? And LedgerID=? And TransType='LB'", TmpConnection)
                        ' The date is passed as the picker's display text, while LedgerID comes
                        ' from grid column 3.
                        TmpCommand.Parameters.Add(New OleDbParameter("@TransDate", dtLockerToBank.Text))
                        TmpCommand.Parameters.Add(New OleDbParameter("@LedgerID", Trim(DGrid(3, intRow).Value)))
                        TmpCommand.Transaction = Trans
                        TmpCommand.ExecuteNonQuery()
                        TmpCommand = Nothing
                    End If
                Next intRow

                For intRow = 0 To DGrid.RowCount - 1
                    If DGrid(10, intRow).Value = True And Not Trim(DGrid(8, intRow).Value) = "" And DGrid(10, intRow).Value = True Then
                        ' A zero locker amount still clears the earlier entry in the first pass
                        ' but adds no new one.
                        If Val(DGrid(8, intRow).Value) <> 0 Then

                            ' Numbering works as in SaveData: maximum TransNo in the current
                            ' financial year plus one, with an exclusive table lock held until
                            ' commit. An empty table gives 1.
                            TmpCommand = New OleDbCommand("Select Max(TransNo) From P_TransferLockerToLedger WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & "", TmpConnection)
                            TmpCommand.Transaction = Trans
                            If TmpCommand.ExecuteScalar.ToString = "" Then
                                strAutoNo = 0
                            Else
                                strAutoNo = TmpCommand.ExecuteScalar
                            End If
                            strAutoNo = strAutoNo + 1
                            TmpCommand = Nothing

                            ' Positional parameters must be added in the column-list order, which
                            ' the following Add calls follow.
                            TmpCommand = New OleDbCommand("Insert Into P_TransferLockerToLedger (FinYearCode,TransNo,TransDate,LedgerID,TransAmt,TransType,Narration) Values(?,?,?,?,?,?,?)", TmpConnection)
                            TmpCommand.Parameters.Add(New OleDbParameter("@FinYearCode", G__CUR_FINYEARCODE))
                            TmpCommand.Parameters.Add(New OleDbParameter("@TransNo", strAutoNo))
                            TmpCommand.Parameters.Add(New OleDbParameter("@TransDate", dtLockerToBank.Text))
                            TmpCommand.Parameters.Add(New OleDbParameter("@LedgerID", Trim(DGrid(3, intRow).Value)))
                            TmpCommand.Parameters.Add(New OleDbParameter("@TransAmt", IIf((Trim(DGrid(8, intRow).Value) = ""), 0, DGrid(8, intRow).Value)))
                            TmpCommand.Parameters.Add(New OleDbParameter("@TransType", "LB"))
                            TmpCommand.Parameters.Add(New OleDbParameter("@Narration", Trim(DGrid(9, intRow).Value)))
                            TmpCommand.Transaction = Trans
                            TmpCommand.ExecuteNonQuery()

                            TmpCommand = Nothing
                        End If
                    End If
                Next intRow
                Trans.Commit()
                TmpConnection.Close()

                ShowPostAmountToLedger()
            Catch myerror As Exception
                MsgBox(myerror.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Trans.Rollback()
                TmpConnection.Close()
            End Try
            ' The form closes after both commit and rollback once the user has confirmed.
            Me.Close()
        Else
            TmpConnection.Close()
        End If
    End Sub
#End Region

#Region "FOR HEADER FOOTER SETUP"
    ''' <summary>
    ''' Opens the header/footer editor for the "Transfer List" lines. It passes a help text listing
    ''' the placeholders FindAndReplace substitutes.
    ''' </summary>
    Private Sub lnkExtSetting_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExtSetting.LinkClicked
        Dim tmpForm As New frmHeaderFooterSetup
        tmpForm.strSource = strSource
        tmpForm.strMsgSpecialWorlds = "#S2# -> Two Spaces" & Chr(13) & Chr(10) & "#S4# -> Four Spaces" & Chr(13) & Chr(10) & "#S8# -> Eight Spaces" & Chr(13) & Chr(10) & "#FormDate# -> Voucher Date From" & Chr(13) & Chr(10) & "#ToDate# -> Voucher Date To" & Chr(13) & Chr(10) & "#Date# -> Current Date" & Chr(13) & Chr(10) & "#MonthYear# -> Current Month & Year" & Chr(13) & Chr(10) & "#Month# -> Current Month " & Chr(13) & Chr(10) & "#FirmName# -> Name of Firm" & Chr(13) & Chr(10) & "#FirmAdrL1# -> Line 1 of Firm Address" & Chr(13) & Chr(10) & "#FirmAdrL2# -> Line 2 of Firm Address" & Chr(13) & Chr(10) & "#Session# -> Academic Session"
        tmpForm.ShowDialog()
        tmpForm = Nothing
    End Sub

    ''' <summary>
    ''' Trims the line, then swaps each placeholder for spaces, a date, firm details or the session
    ''' text. Trimming happens first, so a leading "#S4#" still becomes four spaces; "#S4#Total"
    ''' gives "    Total". No placeholder is contained in another, so the order of replacements does
    ''' not change the result.
    ''' </summary>
    Private Function FindAndReplace(ByVal strLine As String) As String
        Dim strTmpLine As String
        strTmpLine = Trim(strLine)

        'select get value

        strTmpLine = strTmpLine.Replace("#S2#", "  ")
        strTmpLine = strTmpLine.Replace("#S4#", "    ")
        strTmpLine = strTmpLine.Replace("#S8#", "        ")

        ' Dates use day, abbreviated month and four-digit year. "#MonthYear#" drops the day, and
        ' "#Month#" gives the full month name from the current date.
        strTmpLine = strTmpLine.Replace("#FormDate#", Format(dtVoucherDate.Value, "dd-MMM-yyyy"))
        strTmpLine = strTmpLine.Replace("#ToDate#", Format(dtVoucherDateTo.Value, "dd-MMM-yyyy"))
        strTmpLine = strTmpLine.Replace("#Date#", Format(G__CUR_DATE, "dd-MMM-yyyy"))
        strTmpLine = strTmpLine.Replace("#MonthYear#", Format(G__CUR_DATE, "MMM-yyyy"))
        strTmpLine = strTmpLine.Replace("#Month#", Format(G__CUR_DATE, "MMMM"))

        strTmpLine = strTmpLine.Replace("#FirmName#", Trim(G__COMPANYNAME))
        strTmpLine = strTmpLine.Replace("#FirmAdrL1#", Trim(G__COMPANYADDRESSLINE1))
        strTmpLine = strTmpLine.Replace("#FirmAdrL2#", Trim(G__COMPANYADDRESSLINE2))

        strTmpLine = strTmpLine.Replace("#Session#", Trim(G__CUR_SESSIONDESC))

        FindAndReplace = strTmpLine
    End Function
#End Region

#Region "SEND IN EXCEL"
    ''' <summary>
    ''' Exports the transfer list to a new Excel workbook. Header lines, title, firm line and date
    ''' range are each merged across A:C. Then come headings, ticked rows with bank amounts, the
    ''' bank total and the footer lines, after which Excel is shown. Cells are written through the
    ''' application's active sheet.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim oApp As New Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet

        Dim startRowIndex As Long
        startRowIndex = 1
        ' Header and footer lines are read under the same key as the printed transfer list.
        strSource = "Transfer List"

        oApp.Caption = "Transfer List"
        'Worksheets 
        oApp.Workbooks.Add()
        ' Create work
        oBook = oApp.ActiveWorkbook
        'Getting a reference to SheetOne ("Sheet1")
        oSheet = oBook.Worksheets("Sheet1")

        Dim lngNowRow As Long
        ' Reuses the print row cursor. Printing resets it at its report header, so the two do not
        ' clash.
        iRR = 0
        '''''''''''''''''''''HLine1
        tmpStr = GetPrintSetupEnvironment("HLine1", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            ' Each non-blank header line takes the next row and is merged across A:C. HLine1 is
            ' also bolded.
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr

            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Font.Bold = True
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''HLine2
        tmpStr = GetPrintSetupEnvironment("HLine2", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''HLine3
        tmpStr = GetPrintSetupEnvironment("HLine3", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''HLine4
        tmpStr = GetPrintSetupEnvironment("HLine4", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''HLine5
        tmpStr = GetPrintSetupEnvironment("HLine5", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''HLine6
        tmpStr = GetPrintSetupEnvironment("HLine6", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''HLine7
        tmpStr = GetPrintSetupEnvironment("HLine7", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)

            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            startRowIndex = startRowIndex + 1
        End If

        oApp.Cells.Range("A" & Trim(startRowIndex)).Value = "TRANSFER LIST FOR DIFFERENT ACCOUNTS"

        oApp.Cells.Range("A" & Trim(startRowIndex)).Font.Size = 18
        oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
        oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).HorizontalAlignment = 3
        startRowIndex = startRowIndex + 1

        oApp.Cells.Range("A" & Trim(startRowIndex)).Value = Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2)
        oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
        oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).HorizontalAlignment = 3
        startRowIndex = startRowIndex + 1

        oApp.Cells.Range("A" & Trim(startRowIndex)).Value = "From " & dtVoucherDate.Text & " To " & dtVoucherDateTo.Text
        oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
        oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).HorizontalAlignment = 3
        startRowIndex = startRowIndex + 1

        ' Remembers the heading row so the border range can start there.
        lngNowRow = startRowIndex

        oApp.Cells.Range("A" & Trim(startRowIndex)).Value = "Account Name"
        oApp.Cells.Range("B" & Trim(startRowIndex)).Value = "Amount(Rs.)"
        oApp.Cells.Range("C" & Trim(startRowIndex)).Value = "Narration"

        oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Font.Bold = True

        ' Setting ColumnWidth on one cell sizes its whole column.
        oApp.Cells.Range("A" & Trim(startRowIndex)).ColumnWidth = 50
        oApp.Cells.Range("B" & Trim(startRowIndex)).ColumnWidth = 20
        oApp.Cells.Range("C" & Trim(startRowIndex)).ColumnWidth = 20
        startRowIndex = startRowIndex + 1
        ' Only ticked rows are written, one per sheet row, taking the amount from bank column 7 as
        ' the printed list does.
        While iRR < DGrid.RowCount
            If DGrid(10, iRR).Value = True Then

                oApp.Cells.Range("A" & Trim(startRowIndex)).Value = DGrid(5, iRR).Value
                oApp.Cells.Range("B" & Trim(startRowIndex)).Value = DGrid(7, iRR).Value
                oApp.Cells.Range("C" & Trim(startRowIndex)).Value = DGrid(9, iRR).Value

                startRowIndex = startRowIndex + 1

            End If
            iRR = iRR + 1
        End While
        ' The border range runs from the heading row to startRowIndex, which is the row the total
        ' goes into next, so the total row is boxed too. For example, headings on row 8 and three
        ' ticked rows give data on rows 9–11, the total on 12 and borders on A8:C12.
        oApp.Cells.Range("A" & Trim(lngNowRow) & ":" & "C" & Trim(startRowIndex)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        oApp.Cells.Range("A" & Trim(startRowIndex)).Value = "Total :"
        oApp.Cells.Range("A" & Trim(startRowIndex)).Font.Bold = True

        ' The total is copied as the formatted text from txtTotalAmtBank.
        oApp.Cells.Range("B" & Trim(startRowIndex)).Value = txtTotalAmtBank.Text
        oApp.Cells.Range("B" & Trim(startRowIndex)).Font.Bold = True
        startRowIndex = startRowIndex + 1

        '''''''''''''''''''''FLine1
        tmpStr = GetPrintSetupEnvironment("FLine1", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)

            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''FLine2
        tmpStr = GetPrintSetupEnvironment("FLine2", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''FLine3
        tmpStr = GetPrintSetupEnvironment("FLine3", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''FLine4
        tmpStr = GetPrintSetupEnvironment("FLine4", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            startRowIndex = startRowIndex + 1
        End If

        '''''''''''''''''''''FLine5
        tmpStr = GetPrintSetupEnvironment("FLine5", Trim(strSource))
        If Not Trim(tmpStr) = "" Then
            tmpStr = FindAndReplace(tmpStr)
            oApp.Cells.Range("A" & Trim(startRowIndex)).Value = tmpStr
            oApp.Cells.Range("A" & Trim(startRowIndex) & ":" & "C" & Trim(startRowIndex)).Merge()
            startRowIndex = startRowIndex + 1
        End If


        ' Excel is shown only after all cells are filled; the workbook is left open and unsaved
        ' for the user.
        oApp.Visible = True 'Make it visible

    End Sub
#End Region

End Class
