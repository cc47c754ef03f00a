''' <summary>
''' Edits one ledger and its list of transaction heads, holding the heads in the Grid control until
''' SaveData writes them. Choosing or typing a ledger ID runs CheckExistanceOfLedgerID. That either
''' loads the ledger through PrintData, with the header from P_Ledgers and the rows from
''' P_LedgerAutoDetails via SetDataInGrid, or leaves the form in add mode. The Add, Modify, Delete
''' and Add For All buttons change only grid rows, in columns 5 to 14, and each ends with
''' FillDataInPHID so the ID drop-downs match the grid. byteOperation carries the mode between these
''' handlers and SaveData, which removes the ledger's stored rows and, for add or modify, reinserts
''' the header and every grid row in one transaction.
''' </summary>
Public Class frmLedgers
    ''' <summary>
    ''' Current mode, one of GC__ADDNEW, GC__MODIFY, GC__DELETE or GC__DISPLAY. It is set on load,
    ''' by PrintData, by CheckExistanceOfLedgerID and by the delete-ledger button, and SaveData
    ''' reads it to choose which permission to check and which SQL to run.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Permission flags are compared with "Y": Display gates loading a ledger, while AddNew, Modify
    ''' and Delete gate SaveData according to byteOperation.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(1005)

    Private Sub frmLedgers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dtr As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.Open()
        Me.MdiParent = My.Forms.MDIParent1
        FillDataInPHID()
        ' Existing ledger IDs fill the ID combo so one can be picked, and picking one triggers
        ' CheckExistanceOfLedgerID.
        Cmd = New OleDb.OleDbCommand("Select Distinct LedgerID From P_Ledgers", Cn)
        Dtr = Cmd.ExecuteReader

        While Dtr.Read()
            cmbLedgerID.Items.Add(Trim(Dtr.GetString(0)))
        End While

        Cmd = Nothing
        ' Only voucher types whose code is above 100 are offered.
        Cmd = New OleDb.OleDbCommand("Select Distinct VoucherTypeName From TblVoucherType Where VoucherTypeCode > 100", Cn)
        Dtr = Cmd.ExecuteReader

        While Dtr.Read()
            cmbVoucherType.Items.Add(Trim(Dtr.GetString(0)))
        End While

        Cmd = Nothing
        Cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Cn)
        Dtr = Cmd.ExecuteReader
        ' "All" is listed first; cmdAdd also falls back to it when the course is blank, and it is
        ' stored as the course code unchanged.
        cmbCourseCode.Items.Add("All")
        While Dtr.Read()
            cmbCourseCode.Items.Add(Trim(Dtr.GetString(0)))
        End While

        Cmd = Nothing

        ' The form opens in add mode, with Add enabled and Modify and Delete disabled until
        ' CheckPHIDInGrid finds an existing head.
        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"
        cmdAdd.Enabled = True
        cmdModify.Enabled = False
        cmdDelete.Enabled = False
        cmbPostInLedger.Text = "Yes"
        cmbIsRoundOff.Text = "No"
        CmbTHType.Text = "IN"
        ' SetGrid leaves the header row and one blank entry row, which cmdAdd fills next.
        SetGrid()
        Cn.Close()
    End Sub
    Private Sub frmLedgers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short

        ' The character code is compared with the Keys values: Escape (27) closes the form through
        ' ExitPoint, and Enter (13) is sent on as a Tab so Enter moves to the next control.
        KeyAscii = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()

        ElseIf KeyAscii = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dtr As OleDb.OleDbDataReader
        Cn.ConnectionString = ConString
        Cn.Open()
        ' The part list is always "All" followed by whatever parts are stored for the course code
        ' now shown; it is cleared first so a new course does not keep the old parts.
        Cmd = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dtr = Cmd.ExecuteReader
        cmbPart.Items.Clear()
        cmbPart.Items.Add("All")
        While Dtr.Read()
            cmbPart.Items.Add(Trim(Dtr.GetString(0)))
        End While
        Cn.Close()
    End Sub
    Private Sub cmbLedgerID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLedgerID.LostFocus
        CheckExistanceOfLedgerID()
    End Sub

    Private Sub cmbLedgerID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLedgerID.SelectedValueChanged
        CheckExistanceOfLedgerID()
    End Sub
    Private Sub CheckExistanceOfLedgerID()

        ' Blank IDs are ignored, which also covers the clearing done by ExitPoint and cmbExit
        ' before the form closes.
        If Trim(cmbLedgerID.Text) = "" Then Exit Sub
        ' Without Display permission the ID is cleared, so the next LostFocus or change event
        ' returns early at the blank check above.
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the Ledger setting.", MsgBoxStyle.Information)
            cmbLedgerID.Text = ""
            Exit Sub
        End If
        ' An existing ID loads the ledger and switches to modify mode inside PrintData. An unknown
        ' ID keeps add mode, with whatever grid rows are already on screen.
        If IsExistStrValue("P_Ledgers", "LedgerID", cmbLedgerID.Text) Then
            Call PrintData(cmbLedgerID.Text)
        Else
            byteOperation = GC__ADDNEW
            txtOperation.Text = "NEW"
        End If

    End Sub
    Private Sub cmbTHID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTHID.SelectedValueChanged
        CheckPHIDInGrid()
    End Sub

    Private Sub cmbTHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTHID.LostFocus
        If Trim(cmbTHID.Text) = "" Then
            Exit Sub
        End If
        CheckPHIDInGrid()
    End Sub
    ''' <summary>
    ''' Looks up the typed head ID in grid column 5, starting at row 1 below the header. A match
    ''' copies columns 6 to 14 into the editors and enables Modify and Delete. With no match the
    ''' loop ends with bytei equal to Grid.Rows and the buttons go back to add mode. Only the first
    ''' matching row is ever used.
    ''' </summary>
    Private Sub CheckPHIDInGrid()
        Dim bytei As Byte
        bytei = 1
        Do While bytei < Grid.Rows
            If Trim(Grid.TextMatrix(bytei, 5)) = Trim(cmbTHID.Text) Then
                txtTHTitle.Text = Trim(Grid.TextMatrix(bytei, 6))
                CmbTHType.Text = Trim(Grid.TextMatrix(bytei, 7))
                cmbPostInLedger.Text = Trim(Grid.TextMatrix(bytei, 8))
                cmbIsRoundOff.Text = Trim(Grid.TextMatrix(bytei, 9))
                cmbVoucherType.Text = Trim(Grid.TextMatrix(bytei, 10))
                cmbCourseCode.Text = Trim(Grid.TextMatrix(bytei, 11))
                cmbPart.Text = Trim(Grid.TextMatrix(bytei, 12))
                txtExpression.Text = Trim(Grid.TextMatrix(bytei, 13))
                txtNarration.Text = Trim(Grid.TextMatrix(bytei, 14))
                cmdAdd.Enabled = False
                cmdModify.Enabled = True
                cmdDelete.Enabled = True
                Exit Do
            End If
            bytei = bytei + 1
        Loop
        If bytei >= Grid.Rows Then
            cmdAdd.Enabled = True
            cmdModify.Enabled = False
            cmdDelete.Enabled = False
        End If
    End Sub

    Private Sub cmbVoucherType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucherType.SelectedValueChanged
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dtr As OleDb.OleDbDataReader
        Dim bytVoucherType As Byte
        Cn.ConnectionString = ConString
        ' The selected voucher type name is turned into its numeric code, and that code picks the
        ' source of the pick list below.
        bytVoucherType = GetVoucherTypeCodeToName(cmbVoucherType.Text)

        Cn.Open()
        ' FillDataInPHID clears the pick list and reloads the grid's head IDs, so the entries
        ' added below come after them and are not doubled on a second change.
        FillDataInPHID()
        ' Codes 101 and 102 list the fee heads recorded for that voucher type, and 112 lists
        ' receipt heads after "All". 111 adds the single entry FormSaleAmount, and 103 lists every
        ' fee head after "All". Any other code leaves only the grid IDs.
        If bytVoucherType = 101 Or bytVoucherType = 102 Then
            Cmd = New OleDb.OleDbCommand("Select Distinct FH_Code From P_FH_InVoucher Where V_Type=" & bytVoucherType, Cn)
            Dtr = Cmd.ExecuteReader
            While Dtr.Read()
                cmbPickFeeHeadID.Items.Add(Trim(Dtr.GetString(0)))
            End While
            Cmd = Nothing
        ElseIf bytVoucherType = 112 Then
            Cmd = New OleDb.OleDbCommand("Select Distinct RC_Code From P_ReceiptHead", Cn)
            Dtr = Cmd.ExecuteReader
            cmbPickFeeHeadID.Items.Add("All")
            While Dtr.Read()
                cmbPickFeeHeadID.Items.Add(Trim(Dtr.GetString(0)))
            End While
            Cmd = Nothing
        ElseIf bytVoucherType = 111 Then
            cmbPickFeeHeadID.Items.Add("FormSaleAmount")
        ElseIf bytVoucherType = 103 Then
            Cmd = New OleDb.OleDbCommand("Select Distinct FH_Code From P_FH_InVoucher", Cn)
            Dtr = Cmd.ExecuteReader
            cmbPickFeeHeadID.Items.Add("All")
            While Dtr.Read()
                cmbPickFeeHeadID.Items.Add(Trim(Dtr.GetString(0)))
            End While
            Cmd = Nothing
        End If
        Cn.Close()
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' The five checks run in order and stop at the first failure, focusing the field to fix;
        ' narration is optional.
        If Trim(cmbTHID.Text) = "" Then
            MsgBox("Transaction Head ID Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbTHID.Focus()
            Exit Sub
        ElseIf Trim(txtTHTitle.Text) = "" Then
            MsgBox("Transaction Head Title Should Not Be Blank.", MsgBoxStyle.Critical)
            txtTHTitle.Focus()
            Exit Sub
        ElseIf Trim(cmbVoucherType.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbVoucherType.Focus()
            Exit Sub
        ElseIf Trim(txtExpression.Text) = "" Then
            MsgBox("Expression Should Not Be Blank.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        ElseIf IsExpressionRight(txtExpression.Text) = False Then
            MsgBox("Wrong Expression/Formula.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        End If

        ' A blank course or part is stored as "All", which SaveData maps to PartSeqNo 0.
        If Trim(cmbCourseCode.Text) = "" Then
            cmbCourseCode.Text = "All"
        End If
        If Trim(cmbPart.Text) = "" Then
            cmbPart.Text = "All"
        End If

        ' The values go into the last row, which is always the blank entry row; growing Rows
        ' afterwards keeps one blank row at the end. For example, from Rows = 2 the head lands in
        ' row 1 and Rows becomes 3. A duplicate ID is added as a new row, and CheckPHIDInGrid,
        ' Modify and Delete then act only on the first row with that ID.
        Grid.TextMatrix(Grid.Rows - 1, 5) = Trim(cmbTHID.Text)
        Grid.TextMatrix(Grid.Rows - 1, 6) = Trim(txtTHTitle.Text)
        Grid.TextMatrix(Grid.Rows - 1, 7) = Trim(CmbTHType.Text)
        Grid.TextMatrix(Grid.Rows - 1, 8) = Trim(cmbPostInLedger.Text)
        Grid.TextMatrix(Grid.Rows - 1, 9) = Trim(cmbIsRoundOff.Text)
        Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(cmbVoucherType.Text)
        Grid.TextMatrix(Grid.Rows - 1, 11) = Trim(cmbCourseCode.Text)
        Grid.TextMatrix(Grid.Rows - 1, 12) = Trim(cmbPart.Text)
        Grid.TextMatrix(Grid.Rows - 1, 13) = Trim(txtExpression.Text)
        Grid.TextMatrix(Grid.Rows - 1, 14) = Trim(txtNarration.Text)
        Grid.Rows = Grid.Rows + 1
        FillDataInPHID()
        cmbTHID.Focus()
    End Sub

    Private Sub cmdModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModify.Click
        If Trim(cmbTHID.Text) = "" Then
            MsgBox("Transaction Head ID Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbTHID.Focus()
            Exit Sub
        ElseIf Trim(txtTHTitle.Text) = "" Then
            MsgBox("Transaction Head Title Should Not Be Blank.", MsgBoxStyle.Critical)
            txtTHTitle.Focus()
            Exit Sub
        ElseIf Trim(cmbVoucherType.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbVoucherType.Focus()
            Exit Sub
        ElseIf Trim(txtExpression.Text) = "" Then
            MsgBox("Expression Should Not Be Blank.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        ElseIf IsExpressionRight(txtExpression.Text) = False Then
            MsgBox("Wrong Expression/Formula.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        End If

        If Trim(cmbCourseCode.Text) = "" Then
            cmbCourseCode.Text = "All"
        End If
        If Trim(cmbPart.Text) = "" Then
            cmbPart.Text = "All"
        End If

        ' The first row whose column 5 equals the head ID is overwritten, and if none matches the
        ' grid is unchanged. Because the ID is the key, changing cmbTHID before pressing Modify
        ' updates a different row, or none.
        Dim bytei As Byte
        bytei = 1
        Do While bytei < Grid.Rows
            If Trim(Grid.TextMatrix(bytei, 5)) = Trim(cmbTHID.Text) Then
                Grid.TextMatrix(bytei, 5) = Trim(cmbTHID.Text)
                Grid.TextMatrix(bytei, 6) = Trim(txtTHTitle.Text)
                Grid.TextMatrix(bytei, 7) = Trim(CmbTHType.Text)
                Grid.TextMatrix(bytei, 8) = Trim(cmbPostInLedger.Text)
                Grid.TextMatrix(bytei, 9) = Trim(cmbIsRoundOff.Text)
                Grid.TextMatrix(bytei, 10) = Trim(cmbVoucherType.Text)
                Grid.TextMatrix(bytei, 11) = Trim(cmbCourseCode.Text)
                Grid.TextMatrix(bytei, 12) = Trim(cmbPart.Text)
                Grid.TextMatrix(bytei, 13) = Trim(txtExpression.Text)
                Grid.TextMatrix(bytei, 14) = Trim(txtNarration.Text)
                Exit Do
            End If
            bytei = bytei + 1
        Loop
        FillDataInPHID()
        cmbTHID.Focus()
    End Sub

    ''' <summary>
    ''' Removes the first row with the shown head ID and clears the title, post-in and expression
    ''' editors, while the other editors keep their values. With no match nothing is removed.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim bytei As Byte
        bytei = 1
        Do While bytei < Grid.Rows
            If Trim(Grid.TextMatrix(bytei, 5)) = Trim(cmbTHID.Text) Then
                Grid.RemoveItem(bytei)
                txtTHTitle.Text = ""
                cmbPostInLedger.Text = Nothing
                txtExpression.Text = ""
                Exit Do
            End If
            bytei = bytei + 1
        Loop
        FillDataInPHID()
        cmbTHID.Focus()
    End Sub
    ''' <summary>
    ''' Rebuilds both the head ID list and the pick list from the non-blank IDs in grid column 5,
    ''' skipping header row 0 and the blank entry row. Every grid edit calls it, so a formula can
    ''' refer to heads just added.
    ''' </summary>
    Private Sub FillDataInPHID()
        Dim i As Integer
        i = 0
        cmbTHID.Items.Clear()
        cmbPickFeeHeadID.Items.Clear()
        i = 1
        Do While i < Grid.Rows
            If Trim(Grid.TextMatrix(i, 5)) <> "" Then
                cmbTHID.Items.Add(Trim(Grid.TextMatrix(i, 5)))
                cmbPickFeeHeadID.Items.Add(Trim(Grid.TextMatrix(i, 5)))
            End If
            i = i + 1
        Loop
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmdDeleteLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLedger.Click
        ' Delete mode is set before SaveData; if the user declines in ShowQuit, SaveData puts the
        ' mode back to MODIFY.
        byteOperation = GC__DELETE
        txtOperation.Text = "DELETE"
        SaveData()
    End Sub
    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        cmbLedgerID.Text = ""
        Call ExitPoint()
    End Sub

    ''' <summary>
    ''' Resets the grid to one header row and one blank row. Columns 0 to 4 get width 0 so they stay
    ''' hidden, and the data lives in columns 5 to 14 in the order of the FormatString captions.
    ''' Every other method indexes those columns by number.
    ''' </summary>
    Private Sub SetGrid()
        Grid.Clear()
        Grid.RowHeight(0) = 700
        Grid.Rows = 2
        Grid.FormatString = "|||||<TH ID|<Transaction  Head Title|<Type|<Post In|<Round Off|<Effected Voucher Type|<Course|<Part|<Expression/Formula|<Narration"
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1000
        Grid.ColWidth(6) = 2500
        Grid.ColWidth(7) = 1100
        Grid.ColWidth(8) = 1100
        Grid.ColWidth(9) = 1100
        Grid.ColWidth(10) = 2000
        Grid.ColWidth(11) = 1000
        Grid.ColWidth(12) = 1000
        Grid.ColWidth(13) = 6000
        Grid.ColWidth(14) = 1500

        Grid.Row = 1
        Grid.Col = 8
        Grid.Col = 7
    End Sub
    ''' <summary>
    ''' Writes the stored heads of one ledger into the grid from row 1, growing Rows by one per
    ''' record so the blank entry row stays last; it relies on SetGrid having just reset the grid,
    ''' as PrintData does. A stored flag of Y becomes Yes and anything else No, and the voucher code
    ''' becomes its name. PartSeqNo 0 becomes "All", while any other number is looked up with
    ''' GetPart for the course. SaveData applies the reverse mapping.
    ''' </summary>
    Private Sub SetDataInGrid(ByVal strLedgerID As String)
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dtr As OleDb.OleDbDataReader
        Dim bytei As Byte

        Cn.ConnectionString = ConString
        Cn.Open()
        bytei = 1

        Cmd = New OleDb.OleDbCommand("Select TH_ID,TH_Title,TransType,IsPostInLedger,IsRoundOff,EffectedVoucherTypeCode,CourseCode,PartSeqNo,Expression,Narration From P_LedgerAutoDetails Where LedgerID=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(strLedgerID)))
        Dtr = Cmd.ExecuteReader
        While Dtr.Read()
            Grid.TextMatrix(bytei, 5) = Dtr.GetString(0)
            Grid.TextMatrix(bytei, 6) = Dtr.GetString(1)
            Grid.TextMatrix(bytei, 7) = Dtr.GetString(2)
            Grid.TextMatrix(bytei, 8) = IIf(Trim(Dtr.GetString(3)) = "Y", "Yes", "No")
            Grid.TextMatrix(bytei, 9) = IIf(Trim(Dtr.GetString(4)) = "Y", "Yes", "No")
            Grid.TextMatrix(bytei, 10) = GetVoucherTypeNameToCode(Dtr.GetByte(5))
            Grid.TextMatrix(bytei, 11) = Dtr.GetString(6)
            Grid.TextMatrix(bytei, 12) = IIf(Dtr.GetByte(7) = 0, "All", GetPart(Dtr.GetString(6), Dtr.GetByte(7)))
            Grid.TextMatrix(bytei, 13) = Dtr.GetString(8)
            Grid.TextMatrix(bytei, 14) = Dtr.GetString(9)
            Grid.Rows = Grid.Rows + 1
            bytei = bytei + 1
        End While
        Cmd = Nothing
        Dtr.Close()
        Dtr = Nothing
        Cn.Close()
        Grid.Row = 1
        Grid.Col = 8
        Grid.Col = 7
    End Sub
    Private Sub ExitPoint()
        ' Clearing the IDs first means the ledger ID check returns early on any focus or change
        ' event raised while the form closes.
        cmbLedgerID.Text = ""
        cmbTHID.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Permission is checked against the current mode before anything else, and display mode never
    ''' saves. Validation then needs a ledger ID and a name, and ShowQuit asks for confirmation.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to create Ledger.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Ledger.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Ledger.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf byteOperation = GC__DISPLAY Then
            Exit Sub
        End If

        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Cn.ConnectionString = ConString
        Cn.Open()

        Dim trnTrans As OleDb.OleDbTransaction
        Dim i As Integer

        ' The connection opened above is closed on each early exit here.
        If Trim(cmbLedgerID.Text) = "" Then
            MsgBox("Ledger ID Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbLedgerID.Focus()
            Cn.Close()
            Exit Sub
        ElseIf Trim(txtLedgerName.Text) = "" Then
            MsgBox("Ledger Name Should Not Be Blank.", MsgBoxStyle.Critical)
            txtLedgerName.Focus()
            Cn.Close()
            Exit Sub
        End If

        ' A blank sequence number, bank balance or cash balance becomes 0 so the Parse calls below
        ' have a number to read.
        If Trim(txtOpeningBalCash.Text) = "" Then
            txtOpeningBalCash.Text = 0
        End If
        If Trim(txtSeqNo.Text) = "" Then
            txtSeqNo.Text = 0
        End If
        If Trim(txtOpeningBalBank.Text) = "" Then
            txtOpeningBalBank.Text = 0
        End If

        ' The save proceeds only when ShowQuit leaves MYQUIT at YES.
        Call ShowQuit(byteOperation)
        If MYQUIT = YES Then
            ' All deletes and inserts share this transaction. On any exception, including a failed
            ' Short.Parse or Double.Parse of the sequence number or balances, everything is rolled
            ' back and the stored ledger is left as it was.
            trnTrans = Cn.BeginTransaction
            Try
                ' Every write mode first removes the ledger header and all its detail rows, so a
                ' modify is a full replace: the grid as shown becomes the whole stored list. For
                ' delete this is the only step.
                If byteOperation = GC__MODIFY Or byteOperation = GC__ADDNEW Or byteOperation = GC__DELETE Then
                    Cmd = New OleDb.OleDbCommand("Delete From P_Ledgers Where LedgerID=? ", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(cmbLedgerID.Text)))
                    Cmd.Transaction = trnTrans
                    Cmd.ExecuteNonQuery()

                    Cmd = Nothing
                    Cmd = New OleDb.OleDbCommand("Delete From P_LedgerAutoDetails Where LedgerID=? ", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(cmbLedgerID.Text)))

                    Cmd.Transaction = trnTrans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                End If
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                    ' Rows - 2 is the last data row, because the final row is the blank entry row;
                    ' with Rows = 4, rows 1 and 2 are saved. Rows with a blank ID are skipped.
                    For i = 1 To Grid.Rows - 2
                        If Trim(Grid.TextMatrix(i, 5)) <> "" Then
                            Cmd = New OleDb.OleDbCommand("Insert Into P_LedgerAutoDetails (LedgerID,TH_ID,TH_Title,TransType,IsPostInLedger,IsRoundOff,EffectedVoucherTypeCode,CourseCode,PartSeqNo,Expression,Narration) Values(?,?,?,?,?,?,?,?,?,?,?)", Cn)
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(cmbLedgerID.Text)))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(Grid.TextMatrix(i, 5))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@TH_Title", Trim(Grid.TextMatrix(i, 6))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@TransType", Trim(Grid.TextMatrix(i, 7))))
                            ' Yes becomes Y, and any other text becomes N.
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@IsPostInLedger", IIf(Trim(Grid.TextMatrix(i, 8)) = "Yes", "Y", "N")))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@IsRoundOff", IIf(Trim(Grid.TextMatrix(i, 9)) = "Yes", "Y", "N")))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@EffectedVoucherTypeCode", GetVoucherTypeCodeToName(Trim(Grid.TextMatrix(i, 10)))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(Grid.TextMatrix(i, 11))))
                            ' "All" is stored as 0; otherwise GetPartSeqNo looks up the number for
                            ' the row's course and part.
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@PartSeqNo", IIf(Trim(Grid.TextMatrix(i, 12)) = "All", 0, GetPartSeqNo(Trim(Grid.TextMatrix(i, 11)), Trim(Grid.TextMatrix(i, 12))))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Expression", Trim(Grid.TextMatrix(i, 13))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Narration", Trim(Grid.TextMatrix(i, 14))))

                            Cmd.Transaction = trnTrans
                            Cmd.ExecuteNonQuery()
                        End If
                        Cmd = Nothing
                    Next
                    ' The header row is written after the details, still inside the same
                    ' transaction.
                    Cmd = New OleDb.OleDbCommand("Insert Into P_Ledgers (LedgerID,LedgerDesc,SeqNo,BankName,BankAcNo,OpeningBalBank,OpeningBalCash,BalAsOn) Values(?,?,?,?,?,?,?,?)", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(cmbLedgerID.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@LedgerDesc", Trim(txtLedgerName.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@SeqNo", Short.Parse(txtSeqNo.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@BankName", Trim(txtBankName.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@BankAcNo", Trim(txtACNo.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@OpeningBalBank", Double.Parse(txtOpeningBalBank.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@OpeningBalcash", Double.Parse(txtOpeningBalCash.Text)))
                    ' BalAsOn is passed as the date picker's display text.
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@BalAsOn", dtBlAsOn.Text))

                    Cmd.Transaction = trnTrans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing
                End If

                trnTrans.Commit()
                Cn.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trnTrans.Rollback()
                Cn.Close()
            End Try
            ' Whether the transaction committed or rolled back, the form closes and a fresh one
            ' opens in add mode through ShowLedgerCreationForm.
            Me.Close()
            ModuleLinkLibrary.ShowLedgerCreationForm(GC__ADDNEW)
        ElseIf byteOperation = GC__DELETE Then
            ' Declining a delete returns to modify mode, since cmdDeleteLedger switched it only
            ' for this call.
            byteOperation = GC__MODIFY
        End If
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Loads one ledger for editing: it resets the grid, fills in its heads, refreshes the ID
    ''' lists, then reads the header. Modify mode and the header fields are set only when a
    ''' P_Ledgers row exists, but the detail rows are shown either way.
    ''' </summary>
    Private Sub PrintData(ByVal strLedgerID As String)
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dtr As OleDb.OleDbDataReader

        Call SetGrid()
        Call SetDataInGrid(strLedgerID)
        Call FillDataInPHID()
        Cn.ConnectionString = ConString
        Cn.Open()
        Cmd = New OleDb.OleDbCommand("Select LedgerID,LedgerDesc,SeqNo,BankName,BankAcNo,OpeningBalBank,OpeningBalCash,BalAsOn From P_Ledgers Where LedgerID=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", strLedgerID))
        Dtr = Cmd.ExecuteReader
        If Dtr.Read() Then
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            txtLedgerName.Text = Trim(Dtr.GetString(1))
            ' Numbers and the date are shown as text; SaveData parses them back, so edits must
            ' stay numeric.
            txtSeqNo.Text = Trim(Dtr.GetInt16(2))
            txtBankName.Text = Trim(Dtr.GetString(3))
            txtACNo.Text = Trim(Dtr.GetString(4))
            txtOpeningBalBank.Text = Trim(Dtr.GetDouble(5))
            txtOpeningBalCash.Text = Trim(Dtr.GetDouble(6))
            dtBlAsOn.Value = Dtr.GetDateTime(7)
        End If
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Checks a formula by rebuilding it with every name replaced by a number and passing the
    ''' result to objJClass.Evaluate; any exception there rejects the formula. The text is split at
    ''' characters that IsOperator or IsParenthesis accept. Digit runs are kept, and each name must
    ''' pass IsValidLiteralInExpression before being replaced by Str of the current position. A
    ''' blank formula counts as right.
    ''' </summary>
    Private Function IsExpressionRight(ByVal strExp As String) As Boolean
        Dim dblExpAns As Double
        Dim strActualExp As String
        Dim bytei As Integer

        Dim objJClass As New SelvoRix.JClass
        If Trim(strExp) = "" Then
            IsExpressionRight = True
            Exit Function
        End If

        Dim intLengthOfExp As Integer
        intLengthOfExp = strExp.Length
        bytei = 1
        Dim strTempVariable As String
        strTempVariable = ""
        strActualExp = ""
        ' Take "A+10", with '+' accepted as an operator and A a grid ID. At position 2 the token A
        ' becomes " 2", giving "2 +". The loop then ends with "10" pending and bytei at 5, so the
        ' tail step adds "10", Mid past the end adds nothing, and "2 + 10" is evaluated.
        Do While bytei <= intLengthOfExp
            If IsOperator(Mid(strExp, bytei, 1)) = True Or IsParenthesis(Mid(strExp, bytei, 1)) = True Then

                If IsStrDigits(strTempVariable) = True Then
                    strActualExp = Trim(strActualExp) & " " & Trim(strTempVariable) & " " & Mid(strExp, bytei, 1)

                Else 'means its variable
                    If IsValidLiteralInExpression(strTempVariable) = True Then
                        strActualExp = Trim(strActualExp) & " " & IIf(Trim(strTempVariable) = "", "", Str(bytei)) & " " & Mid(strExp, bytei, 1)
                    Else
                        ' An unknown name shows this message and the formula is rejected.
                        MsgBox(strTempVariable & " Not a valid literal.", MsgBoxStyle.Critical)
                        IsExpressionRight = False
                        Exit Function
                    End If
                End If


                ' The token is reset after each operator or parenthesis, so two such characters in
                ' a row leave a blank token, which adds only the character itself.
                strTempVariable = ""
            Else
                strTempVariable = strTempVariable & Mid(strExp, bytei, 1)
            End If
            bytei = bytei + 1
        Loop
        'Evaluate for last part
        If IsStrDigits(strTempVariable) = True Then
            strActualExp = Trim(strActualExp) & " " & Trim(strTempVariable) & " " & Mid(strExp, bytei, 1)
        Else 'means its variable
            If IsValidLiteralInExpression(strTempVariable) = True Then
                strActualExp = Trim(strActualExp) & " " & IIf(Trim(strTempVariable) = "", "", Str(bytei)) & " " & Mid(strExp, bytei, 1)
            Else
                MsgBox(strTempVariable & " Not a valid literal.", MsgBoxStyle.Critical)
                IsExpressionRight = False
                Exit Function
            End If
        End If

        Dim sucV As Boolean
        sucV = False
        Try
            dblExpAns = objJClass.Evaluate(strActualExp)
            sucV = True
        Catch ex As Exception
            sucV = False
        End Try
        IsExpressionRight = sucV
    End Function


    ''' <summary>
    ''' A name is valid when it is blank or equals a head ID in grid column 5; otherwise
    ''' IsReceiptHead decides it for the code of the selected voucher type. Because only IDs already
    ''' in the grid match, a formula can refer only to heads added before it.
    ''' </summary>
    Private Function IsValidLiteralInExpression(ByVal strLiteral As String) As Boolean
        Dim bytei As Integer
        Dim blnFlag As Boolean
        blnFlag = False

        bytei = 1
        Do While bytei < Grid.Rows
            If Trim(Grid.TextMatrix(bytei, 5)) = Trim(strLiteral) Or Trim(strLiteral) = "" Then
                blnFlag = True
                Exit Do
            End If
            bytei = bytei + 1
        Loop
        If blnFlag = False Then
            blnFlag = IsReceiptHead(GetVoucherTypeCodeToName(cmbVoucherType.Text), strLiteral)
        End If

        IsValidLiteralInExpression = blnFlag
    End Function

    Private Sub txtOpeningBalBank_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOpeningBalBank.KeyPress
        Dim KeyAscii As Short

        ' GetDigit receives the current text and the key for signed decimal entry; when it leaves
        ' KeyAscii at 0, the key is marked handled and never reaches the box.
        KeyAscii = CShort(Asc(e.KeyChar))
        GetDigit(txtOpeningBalBank.Text, KeyAscii, Mode.SignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtOpeningBalCash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOpeningBalCash.KeyPress
        Dim KeyAscii As Short

        KeyAscii = CShort(Asc(e.KeyChar))
        ' Same filtering as the bank balance: signed decimal entry, with a zeroed key swallowed.
        GetDigit(txtOpeningBalCash.Text, KeyAscii, Mode.SignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtSeqNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeqNo.KeyPress
        Dim KeyAscii As Short

        KeyAscii = CShort(Asc(e.KeyChar))
        ' Unsigned integer entry, which suits the Short.Parse that SaveData applies to this box.
        GetDigit(txtSeqNo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbPickFeeHeadID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPickFeeHeadID.SelectedValueChanged
        Dim bytVoucherType As Byte
        ' Code 112 shows the receipt head description for the picked ID, and any other voucher
        ' type shows the fee head description, both in Label4.
        bytVoucherType = GetVoucherTypeCodeToName(cmbVoucherType.Text)

        If bytVoucherType = 112 Then
            Label4.Text = GetRC_DescToRC_Code(cmbPickFeeHeadID.Text)
        Else
            Label4.Text = GetFH_DescToFH_Code(cmbPickFeeHeadID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Adds one row per active course, or per active course and part when chkEachParts is checked;
    ''' all rows share the editors' type, flags, voucher type, formula and narration. A
    ''' cmbCourseType of "Self Financed" limits the rows to SelfFinanced='Y', "Financed" to 'N', and
    ''' anything else takes every active course. The head ID and title are not checked here.
    ''' </summary>
    Private Sub cmdAddForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddForAll.Click
        If Trim(cmbVoucherType.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbVoucherType.Focus()
            Exit Sub
        ElseIf Trim(txtExpression.Text) = "" Then
            MsgBox("Expression Should Not Be Blank.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        ElseIf IsExpressionRight(txtExpression.Text) = False Then
            MsgBox("Wrong Expression/Formula.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        ElseIf Trim(cmbCourseType.Text) = "" Then
            MsgBox("Course Type should not be blank.", MsgBoxStyle.Critical)
            cmbCourseType.Focus()
            Exit Sub
        End If

        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dtr As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.Open()
        If chkEachParts.Checked Then
            If Trim(cmbCourseType.Text) = "Self Financed" Then
                Cmd = New OleDb.OleDbCommand("Select P_Course.CourseCode,Part From P_Course,P_Course_Part Where SelfFinanced='Y' And P_Course.CourseCode =P_Course_Part.CourseCode And Active='Y' Order By P_Course.CourseCode,Part", Cn)
            ElseIf Trim(cmbCourseType.Text) = "Financed" Then
                Cmd = New OleDb.OleDbCommand("Select P_Course.CourseCode,Part From P_Course,P_Course_Part Where SelfFinanced='N' And P_Course.CourseCode =P_Course_Part.CourseCode And Active='Y' Order By P_Course.CourseCode,Part", Cn)
            Else
                Cmd = New OleDb.OleDbCommand("Select P_Course.CourseCode,Part From P_Course,P_Course_Part Where P_Course.CourseCode =P_Course_Part.CourseCode And Active='Y' Order By P_Course.CourseCode,Part", Cn)
            End If
        Else
            If Trim(cmbCourseType.Text) = "Self Financed" Then
                Cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course Where SelfFinanced='Y' And Active='Y' Order By CourseCode", Cn)
            ElseIf Trim(cmbCourseType.Text) = "Financed" Then
                Cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course Where SelfFinanced='N' And Active='Y' Order By CourseCode", Cn)
            Else
                Cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course where Active='Y' Order By CourseCode", Cn)
            End If
        End If

        Dtr = Cmd.ExecuteReader

        While Dtr.Read()
            ' Each ID is the typed head ID, then "v_", then the row index, so the new rows differ.
            ' With head ID FEE and Rows = 3, the new row 2 gets FEEv_2, and a blank head ID gives
            ' just v_2.
            Grid.TextMatrix(Grid.Rows - 1, 5) = Trim(cmbTHID.Text) & "v_" & Trim((Grid.Rows - 1).ToString)
            If chkEachParts.Checked Then
                ' The title is the course code, followed by the part when parts are split.
                Grid.TextMatrix(Grid.Rows - 1, 6) = Trim(Dtr.GetString(0)) & " " & Trim(Dtr.GetString(1))
            Else
                Grid.TextMatrix(Grid.Rows - 1, 6) = Trim(Dtr.GetString(0))
            End If
            Grid.TextMatrix(Grid.Rows - 1, 7) = Trim(CmbTHType.Text)
            Grid.TextMatrix(Grid.Rows - 1, 8) = Trim(cmbPostInLedger.Text)
            Grid.TextMatrix(Grid.Rows - 1, 9) = Trim(cmbIsRoundOff.Text)
            Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(cmbVoucherType.Text)
            Grid.TextMatrix(Grid.Rows - 1, 11) = Trim(Dtr.GetString(0))
            If chkEachParts.Checked Then
                Grid.TextMatrix(Grid.Rows - 1, 12) = Trim(Dtr.GetString(1))
            Else
                ' These "All" parts are saved as PartSeqNo 0.
                Grid.TextMatrix(Grid.Rows - 1, 12) = "All"
            End If
            Grid.TextMatrix(Grid.Rows - 1, 13) = Trim(txtExpression.Text)
            Grid.TextMatrix(Grid.Rows - 1, 14) = Trim(txtNarration.Text)
            ' Growing Rows per record keeps the blank entry row last, as cmdAdd does.
            Grid.Rows = Grid.Rows + 1
        End While
        Cmd = Nothing
        Dtr = Nothing

        FillDataInPHID()
        cmbTHID.Focus()
        Cn.Close()
    End Sub

    Private Sub cmdClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAll.Click
        ' Resets the grid to the header and one empty row, then rebuilds the ID lists.
        Call SetGrid()
        FillDataInPHID()
    End Sub
End Class
