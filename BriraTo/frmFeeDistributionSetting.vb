' Edits one fee distribution column, keyed by ColID, together with its list of expression rows,
' and writes both to P_FeeDestribution and P_FeeDistributionExp. Choosing an existing ColID loads
' the header fields and rows into the grid and switches byteOperation to modify. Rows are then
' added, changed or removed only in the grid, whose columns 5 to 12 hold each row and whose last
' row is left blank for the next entry. After each grid change, the expression ID combo and the
' pick list are rebuilt from grid column 5. Saving checks permissions and asks for confirmation.
' Inside one transaction it deletes everything stored for the ColID and, unless deleting, inserts
' the grid rows and the header again, after which the form closes and a fresh copy opens in add
' mode.
Imports System.Data.OleDb
Public Class frmFeeDistributionSetting
    ''' <summary>
    ''' Current mode, one of the GC__ constants. SaveData reads it to choose between replacing,
    ''' deleting or, for display, doing nothing.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Permission flags for this screen. Display, AddNew, Modify and Delete are each compared with
    ''' "Y" before the matching action is allowed.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(1005)
    ''' <summary>
    ''' Fills the ColID, voucher type and course lists from the database. It starts in new mode with
    ''' only Add enabled and builds an empty grid.
    ''' </summary>
    Private Sub frmFeeDistributionSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim OleDbCmdX As OleDbCommand
        Dim ODbReader As OleDbDataReader
        Dim OCon As Object = New OleDbConnection
        OCon.ConnectionString = ConString
        OCon.Open()

        MdiParent = MDIParent1
        FillDataInPHID()
        OleDbCmdX = New OleDbCommand("Select Distinct ColID From P_FeeDestribution", OCon)
        ODbReader = OleDbCmdX.ExecuteReader
        Do While ODbReader.Read
            cmbColID.Items.Add(Trim(ODbReader.GetString(0)))
        Loop
        OleDbCmdX = Nothing

        ' Only voucher types whose code is above 100 are offered.
        OleDbCmdX = New OleDbCommand("Select Distinct VoucherTypeName From TblVoucherType Where VoucherTypeCode > 100", OCon)
        ODbReader = OleDbCmdX.ExecuteReader
        Do While ODbReader.Read
            cmbVoucherType.Items.Add(Trim(ODbReader.GetString(0)))
        Loop
        OleDbCmdX = Nothing


        OleDbCmdX = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", OCon)
        ODbReader = OleDbCmdX.ExecuteReader
        ' All goes first so a row can apply to every course. cmdAdd uses All when the box is
        ' blank, and SaveData stores part All as sequence 0.
        cmbCourseCode.Items.Add("All")
        Do While ODbReader.Read
            cmbCourseCode.Items.Add(Trim(ODbReader.GetString(0)))
        Loop
        OleDbCmdX = Nothing
        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"
        cmdAdd.Enabled = True
        cmdModify.Enabled = False
        cmdDelete.Enabled = False
        cmbVisible.Text = "Yes"
        cmbIsRoundOff.Text = "No"
        SetGrid()
        OCon.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form through ExitPoint. Enter is turned into a Tab so the user moves to
    ''' the next field.
    ''' </summary>
    Private Sub frmFeeDistributionSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        If KeyAsc = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAsc = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Reloads the part list for the chosen course, always starting with All. The course text,
    ''' including All, is looked up as a course code like any other value.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim OleDbCmdX As OleDbCommand
        Dim ODbReader As OleDbDataReader
        Dim OCon As Object = New OleDbConnection
        OCon.ConnectionString = ConString
        OCon.Open()
        OleDbCmdX = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", OCon)
        OleDbCmdX.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ODbReader = OleDbCmdX.ExecuteReader
        cmbPart.Items.Clear()
        cmbPart.Items.Add("All")
        Do While ODbReader.Read
            cmbPart.Items.Add(Trim(ODbReader.GetString(0)))
        Loop
        OCon.Close()
    End Sub

    Private Sub cmbColID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbColID.LostFocus
        CheckExistanceOfLedgerID()
    End Sub

    Private Sub cmbColID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbColID.SelectedValueChanged
        CheckExistanceOfLedgerID()
    End Sub
    ''' <summary>
    ''' Runs on both LostFocus and a selection change, so it can fire more than once for the same
    ''' value. Each time an existing ColID is found, PrintData rebuilds the grid from the database,
    ''' replacing unsaved grid edits. For an unknown ColID the mode becomes new and the grid is left
    ''' as it is, so rows already entered are saved under the new ColID.
    ''' </summary>
    Private Sub CheckExistanceOfLedgerID()
        If Trim(cmbColID.Text) = "" Then Exit Sub
        ' Without display permission the box is cleared, so a later save stops at the blank ColID
        ' check.
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the fee distribution setting.", MsgBoxStyle.Information)
            cmbColID.Text = ""
            Exit Sub
        End If
        If IsExistStrValue("P_FeeDestribution", "ColID", cmbColID.Text) Then
            PrintData(cmbColID.Text)
        Else
            byteOperation = GC__ADDNEW
            txtOperation.Text = "NEW"
        End If

    End Sub


    Private Sub cmbTHID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTHID.SelectedValueChanged
        CheckPHIDInGrid()
    End Sub

    Private Sub cmbTHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTHID.LostFocus
        If Trim(cmbTHID.Text) = "" Then Exit Sub
        CheckPHIDInGrid()
    End Sub
    ''' <summary>
    ''' Searches grid rows from 1 for the ID in cmbTHID. On a match, the editing fields are filled
    ''' from that row and only Modify and Delete are enabled. If the loop runs off the end (i
    ''' reaches Grid.Rows), the ID is new and only Add is enabled. Example: with Grid.Rows = 4 and a
    ''' match in row 2, the loop exits with i = 2, so the final check leaves the buttons as the
    ''' match branch set them.
    ''' </summary>
    Private Sub CheckPHIDInGrid()
        Dim i As Byte = 1

        While i < Grid.Rows
            If Trim(Grid.TextMatrix(i, 5)) = Trim(cmbTHID.Text) Then
                txtTHTitle.Text = Trim(Grid.TextMatrix(i, 6))
                cmbVisible.Text = Trim(Grid.TextMatrix(i, 7))
                cmbIsRoundOff.Text = Trim(Grid.TextMatrix(i, 8))
                cmbVoucherType.Text = Trim(Grid.TextMatrix(i, 9))
                cmbCourseCode.Text = Trim(Grid.TextMatrix(i, 10))
                cmbPart.Text = Trim(Grid.TextMatrix(i, 11))
                txtExpression.Text = Trim(Grid.TextMatrix(i, 12))
                cmdAdd.Enabled = False
                cmdModify.Enabled = True
                cmdDelete.Enabled = True
                Exit While
            End If
            i += 1
        End While
        If i >= Grid.Rows Then
            cmdAdd.Enabled = True
            cmdModify.Enabled = False
            cmdDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the pick list for the chosen voucher type. FillDataInPHID first clears it and puts
    ''' back the expression IDs from the grid, then the heads for the type are appended, so a
    ''' formula can refer to either. Codes 101 and 102 list fee heads filtered by that code, 103
    ''' lists all fee heads after All, 112 lists receipt heads after All, and 111 adds the single
    ''' item FormSaleAmount. Any other code adds nothing.
    ''' </summary>
    Private Sub cmbVoucherType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucherType.SelectedValueChanged
        Dim OleDbCmdX As OleDbCommand
        Dim ODbReader As OleDbDataReader
        Dim OCon As Object = New OleDbConnection
        OCon.ConnectionString = ConString
        Dim bytVType As Byte = DatabaseLibrary.GetVoucherTypeCodeToName(cmbVoucherType.Text)
        OCon.Open()
        FillDataInPHID()
        If bytVType = 101 Or bytVType = 102 Then
            OleDbCmdX = New OleDbCommand("Select Distinct FH_Code From P_FH_InVoucher Where V_Type=" & bytVType, OCon)
            ODbReader = OleDbCmdX.ExecuteReader
            Do While ODbReader.Read
                cmbPickFeeHeadID.Items.Add(Trim(ODbReader.GetString(0)))
            Loop
            OleDbCmdX = Nothing
        ElseIf bytVType = 112 Then
            OleDbCmdX = New OleDbCommand("Select Distinct RC_Code From P_ReceiptHead", OCon)
            ODbReader = OleDbCmdX.ExecuteReader
            cmbPickFeeHeadID.Items.Add("All")
            Do While ODbReader.Read
                cmbPickFeeHeadID.Items.Add(Trim(ODbReader.GetString(0)))
            Loop
            OleDbCmdX = Nothing
        ElseIf bytVType = 111 Then
            cmbPickFeeHeadID.Items.Add("FormSaleAmount")
        ElseIf bytVType = 103 Then
            OleDbCmdX = New OleDbCommand("Select Distinct FH_Code From P_FH_InVoucher", OCon)
            ODbReader = OleDbCmdX.ExecuteReader
            cmbPickFeeHeadID.Items.Add("All")
            Do While ODbReader.Read
                cmbPickFeeHeadID.Items.Add(Trim(ODbReader.GetString(0)))
            Loop
            OleDbCmdX = Nothing
        End If
        OCon.Close()
    End Sub
    ''' <summary>
    ''' Validates the entry fields and writes them into the trailing blank grid row, then adds a new
    ''' blank row and refreshes the ID lists. It does not look for a duplicate ID itself;
    ''' CheckPHIDInGrid disables Add when cmbTHID already names a grid row. Nothing reaches the
    ''' database until SaveData.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Trim(cmbTHID.Text) = "" Then
            MsgBox("Transaction Head ID Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbTHID.Focus()
            Exit Sub
        End If
        If Trim(txtTHTitle.Text) = "" Then
            MsgBox("Narration Should Not Be Blank.", MsgBoxStyle.Critical)
            txtTHTitle.Focus()
            Exit Sub
        End If

        If Trim(cmbVoucherType.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbVoucherType.Focus()
            Exit Sub
        End If

        If Trim(txtExpression.Text) = "" Then
            MsgBox("Expression Should Not Be Blank.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        End If
        ' The formula is checked against the IDs already in the grid. It can therefore refer to
        ' earlier rows but not to the row being added, unless PostingInterpretorLib.IsReceiptHead
        ' accepts that name.
        If IsExpressionRight(txtExpression.Text) = False Then
            MsgBox("Wrong Expression/Formula.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        End If
        ' A blank course or part defaults to All, which SaveData turns into part sequence 0.
        If Trim(cmbCourseCode.Text) = "" Then
            cmbCourseCode.Text = "All"
        End If
        If Trim(cmbPart.Text) = "" Then
            cmbPart.Text = "All"
        End If
        ' Grid.Rows - 1 is the blank row kept at the end. For example, with 3 rows the new entry
        ' goes to row 2 and the grid grows to 4.
        Grid.TextMatrix(Grid.Rows - 1, 5) = Trim(cmbTHID.Text)
        Grid.TextMatrix(Grid.Rows - 1, 6) = Trim(txtTHTitle.Text)
        Grid.TextMatrix(Grid.Rows - 1, 7) = Trim(cmbVisible.Text)
        Grid.TextMatrix(Grid.Rows - 1, 8) = Trim(cmbIsRoundOff.Text)
        Grid.TextMatrix(Grid.Rows - 1, 9) = Trim(cmbVoucherType.Text)
        Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(cmbCourseCode.Text)
        Grid.TextMatrix(Grid.Rows - 1, 11) = Trim(cmbPart.Text)
        Grid.TextMatrix(Grid.Rows - 1, 12) = Trim(txtExpression.Text)
        Grid.Rows = Grid.Rows + 1
        FillDataInPHID()
        cmbTHID.Focus()
    End Sub

    ''' <summary>
    ''' Runs the same checks as Add, then overwrites the first grid row whose ID equals cmbTHID; if
    ''' no row matches, the grid is unchanged. Because the match is made on the ID text, editing
    ''' that text cannot rename a row.
    ''' </summary>
    Private Sub cmdModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModify.Click
        If Trim(cmbTHID.Text) = "" Then
            MsgBox("Transaction Head ID Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbTHID.Focus()
            Exit Sub
        End If
        If Trim(txtTHTitle.Text) = "" Then
            MsgBox("Transaction Head Title Should Not Be Blank.", MsgBoxStyle.Critical)
            txtTHTitle.Focus()
            Exit Sub
        End If

        If Trim(cmbVoucherType.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbVoucherType.Focus()
            Exit Sub
        End If

        If Trim(txtExpression.Text) = "" Then
            MsgBox("Expression Should Not Be Blank.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        End If
        If IsExpressionRight(txtExpression.Text) = False Then
            MsgBox("Wrong Expression/Formula.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        End If
        If Trim(cmbCourseCode.Text) = "" Then cmbCourseCode.Text = "All"
        If Trim(cmbPart.Text) = "" Then cmbPart.Text = "All"

        Dim i As Byte = 1
        While i < Grid.Rows
            If Trim(Grid.TextMatrix(i, 5)) = Trim(cmbTHID.Text) Then
                Grid.TextMatrix(i, 5) = Trim(cmbTHID.Text)
                Grid.TextMatrix(i, 6) = Trim(txtTHTitle.Text)
                Grid.TextMatrix(i, 7) = Trim(cmbVisible.Text)
                Grid.TextMatrix(i, 8) = Trim(cmbIsRoundOff.Text)
                Grid.TextMatrix(i, 9) = Trim(cmbVoucherType.Text)
                Grid.TextMatrix(i, 10) = Trim(cmbCourseCode.Text)
                Grid.TextMatrix(i, 11) = Trim(cmbPart.Text)
                Grid.TextMatrix(i, 12) = Trim(txtExpression.Text)

                Exit While
            End If
            i += 1
        End While
        FillDataInPHID()
        cmbTHID.Focus()
    End Sub

    ''' <summary>
    ''' Removes the first grid row with the ID in cmbTHID and clears the title, visible and
    ''' expression fields. The database changes only when SaveData later rewrites the whole ColID.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim i As Byte = 1
        While i < Grid.Rows
            If Trim(Grid.TextMatrix(i, 5)) = Trim(cmbTHID.Text) Then
                Grid.RemoveItem((i))
                txtTHTitle.Text = ""
                cmbVisible.Text = Nothing
                txtExpression.Text = ""
                Exit While
            End If
            i += 1
        End While
        FillDataInPHID()
        cmbTHID.Focus()

    End Sub
    ''' <summary>
    ''' Rebuilds cmbTHID and cmbPickFeeHeadID from the non-blank IDs in grid column 5, in grid
    ''' order. Clearing the pick list also drops the fee or receipt heads added by the voucher type
    ''' handler; they return only when the voucher type selection changes again.
    ''' </summary>
    Private Sub FillDataInPHID()
        Dim i As Integer = 0
        cmbTHID.Items.Clear()
        cmbPickFeeHeadID.Items.Clear()
        i = 1
        While i < Grid.Rows
            If Trim(Grid.TextMatrix(i, 5)) <> "" Then
                cmbTHID.Items.Add(Trim(Grid.TextMatrix(i, 5)))
                cmbPickFeeHeadID.Items.Add(Trim(Grid.TextMatrix(i, 5)))
            End If
            i += 1
        End While
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Sets delete mode before SaveData. If the user declines the confirmation, SaveData puts the
    ''' mode back to modify.
    ''' </summary>
    Private Sub cmdDeleteLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLedger.Click
        byteOperation = GC__DELETE
        txtOperation.Text = "DELETE"
        SaveData()
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        cmbColID.Text = ""
        ExitPoint()
    End Sub
    ''' <summary>
    ''' Resets the grid to a header row and one blank entry row. Columns 0 to 4 have width 0 and
    ''' hold nothing. Columns 5 to 12 are ID, narration, visible, round off, voucher type name,
    ''' course, part and formula, the layout every other method indexes into.
    ''' </summary>
    Private Sub SetGrid()
        Grid.Clear()
        Grid.RowHeight(0) = 700
        Grid.Rows = 2

        Grid.FormatString = "|||||<Expession ID|<Expession Narration|<Visible|<Round Off|<Effected Voucher Type|<Course|<Part|<Expression/Formula"
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1600
        Grid.ColWidth(6) = 2500
        Grid.ColWidth(7) = 1100
        Grid.ColWidth(8) = 1100
        Grid.ColWidth(9) = 2000
        Grid.ColWidth(10) = 1000
        Grid.ColWidth(11) = 1000
        Grid.ColWidth(12) = 8000
        Grid.Row = 1
        Grid.Col = 8
        Grid.Col = 7
    End Sub

    ''' <summary>
    ''' Loads the stored expression rows of a ColID in TH_ID order, starting at row 1 of a grid just
    ''' reset by SetGrid. The grid grows by one row per record, so a blank row stays last.
    ''' </summary>
    Private Sub SetDataInGrid(ByVal strLedgerID As String)
        Dim OleDbCmdX As OleDbCommand
        Dim ODbReader As OleDbDataReader
        Dim OCon As Object = New OleDbConnection
        OCon.ConnectionString = ConString
        OCon.Open()
        Dim i As Byte
        i = 1
        OleDbCmdX = New OleDbCommand("Select TH_ID,TH_Narration,IsVisible,IsRoundOff,EffectedVoucherTypeCode,CourseCode,PartSeqNo,Expression From P_FeeDistributionExp Where ColID=? Order By TH_ID", OCon)
        OleDbCmdX.Parameters.Add(New OleDbParameter("@ColID", (Trim(strLedgerID))))
        ODbReader = OleDbCmdX.ExecuteReader
        While ODbReader.Read
            Grid.TextMatrix(i, 5) = ODbReader.GetString(0)
            Grid.TextMatrix(i, 6) = ODbReader.GetString(1)
            ' Stored flags are turned into display text: Y becomes Yes, anything else No.
            Grid.TextMatrix(i, 7) = IIf(Trim(ODbReader.GetString(2)) = "Y", "Yes", "No")
            Grid.TextMatrix(i, 8) = IIf(Trim(ODbReader.GetString(3)) = "Y", "Yes", "No")
            ' The voucher type code becomes its name. Part sequence 0 becomes All, and other
            ' numbers are looked up with GetPart for the row's course.
            Grid.TextMatrix(i, 9) = DatabaseLibrary.GetVoucherTypeNameToCode(ODbReader.GetByte(4))
            Grid.TextMatrix(i, 10) = ODbReader.GetString(5)
            Grid.TextMatrix(i, 11) = IIf(ODbReader.GetByte(6) = 0, "All", DatabaseLibrary.GetPart(ODbReader.GetString(5), ODbReader.GetByte(6)))
            Grid.TextMatrix(i, 12) = ODbReader.GetString(7)
            Grid.Rows = Grid.Rows + 1
            i += 1
        End While
        OleDbCmdX = Nothing
        ODbReader = Nothing
        Grid.Row = 1
        Grid.Col = 8
        Grid.Col = 7
    End Sub
    ''' <summary>
    ''' With both boxes blank, their LostFocus handlers return at once if they fire while the form
    ''' closes.
    ''' </summary>
    Private Sub ExitPoint()
        cmbColID.Text = ""
        cmbTHID.Text = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks the permission for the current mode and returns before opening anything in display
    ''' mode. It then requires ColID and title, filling SeqNo with 0 and width with 1000 when they
    ''' are blank.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to set fee distribution.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify fee distribution.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete fee distribution.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If byteOperation = GC__DISPLAY Then Exit Sub
        Dim OleDbCmdX As OleDbCommand
        Dim OCon As Object = New OleDbConnection
        OCon.ConnectionString = ConString
        OCon.Open()
        If Trim(cmbColID.Text) = "" Then
            MsgBox("Column ID Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbColID.Focus()
            OCon.Close()
            Exit Sub
        End If
        If Trim(txtColTitle.Text) = "" Then
            MsgBox("Column Title Should Not Be Blank.", MsgBoxStyle.Critical)
            txtColTitle.Focus()
            OCon.Close()
            Exit Sub
        End If
        If Trim(txtSeqNo.Text) = "" Then
            txtSeqNo.Text = 0
        End If
        If Trim(txtColWidth.Text) = "" Then
            txtColWidth.Text = 1000
        End If
        ' The save goes ahead only when MYQUIT equals YES after ShowQuit. A declined delete puts
        ' the mode back to modify.
        ShowQuit(byteOperation)
        If MYQUIT <> YES Then
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
            End If
            Exit Sub
        End If

        Dim myTrans As OleDbTransaction
        ' All deletes and inserts share one transaction, so a failure in any row rolls back the
        ' whole ColID, deletes included.
        myTrans = OCon.BeginTransaction()
        Try
            ' Saving always replaces. Every stored row of the ColID is removed first, whether
            ' adding, modifying or deleting, and add and modify then insert the grid again.
            If byteOperation = GC__MODIFY Or byteOperation = GC__ADDNEW Or byteOperation = GC__DELETE Then
                OleDbCmdX = New OleDbCommand("Delete From P_FeeDestribution Where ColID=? ", OCon)
                OleDbCmdX.Parameters.Add(New OleDbParameter("@ColID", (Trim(cmbColID.Text))))
                OleDbCmdX.Transaction = myTrans
                OleDbCmdX.ExecuteNonQuery()
                OleDbCmdX = Nothing

                OleDbCmdX = New OleDbCommand("Delete From P_FeeDistributionExp Where ColID=? ", OCon)
                OleDbCmdX.Parameters.Add(New OleDbParameter("@ColID", (Trim(cmbColID.Text))))
                OleDbCmdX.Transaction = myTrans
                OleDbCmdX.ExecuteNonQuery()
                OleDbCmdX = Nothing
            End If
            If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                Dim i As Integer
                ' Rows 1 to Rows-2 are saved, since the last row is the blank entry row, and rows
                ' with a blank ID are skipped. Display text is mapped back: Yes becomes Y and
                ' anything else N, the voucher name becomes its code, and part All becomes 0 while
                ' other parts are looked up with GetPartSeqNo for the row's course.
                For i = 1 To Grid.Rows - 2
                    If Trim(Grid.TextMatrix(i, 5)) <> "" Then
                        OleDbCmdX = New OleDbCommand("Insert Into P_FeeDistributionExp (ColID,TH_ID,TH_Narration,IsVisible,IsRoundOff,EffectedVoucherTypeCode,CourseCode,PartSeqNo,Expression) Values(?,?,?,?,?,?,?,?,?)", OCon)
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@ColID", (Trim(cmbColID.Text))))
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@TH_ID", (Trim(Grid.TextMatrix(i, 5)))))
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@TH_Narration", (Trim(Grid.TextMatrix(i, 6)))))
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@IsVisible", (IIf(Trim(Grid.TextMatrix(i, 7)) = "Yes", "Y", "N"))))
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@IsRoundOff", (IIf(Trim(Grid.TextMatrix(i, 8)) = "Yes", "Y", "N"))))
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@EffectedVoucherTypeCode", GetVoucherTypeCodeToName(Trim(Grid.TextMatrix(i, 9)))))
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@CourseCode", (Trim(Grid.TextMatrix(i, 10)))))
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@PartSeqNo", (IIf(Trim(Grid.TextMatrix(i, 11)) = "All", 0, _
                                                                                    GetPartSeqNo(Trim(Grid.TextMatrix(i, 10)), _
                                                                                    Trim(Grid.TextMatrix(i, 11)))))))
                        OleDbCmdX.Parameters.Add(New OleDbParameter("@Expression", (Trim(Grid.TextMatrix(i, 12)))))
                        OleDbCmdX.Transaction = myTrans
                        OleDbCmdX.ExecuteNonQuery()
                    End If
                    OleDbCmdX = Nothing
                Next i
                ' The header row is written after its expression rows, with SeqNo parsed as a
                ' 16-bit integer.
                OleDbCmdX = New OleDbCommand("Insert Into P_FeeDestribution (ColID,ColTitle,SeqNo,ColWidth) Values(?,?,?,?)", OCon)
                OleDbCmdX.Parameters.Add(New OleDbParameter("@ColID", (Trim(cmbColID.Text))))
                OleDbCmdX.Parameters.Add(New OleDbParameter("@ColTitle", (Trim(txtColTitle.Text))))
                OleDbCmdX.Parameters.Add(New OleDbParameter("@SeqNo", (Int16.Parse(txtSeqNo.Text))))
                OleDbCmdX.Parameters.Add(New OleDbParameter("@ColWidth", (Trim(txtColWidth.Text))))
                OleDbCmdX.Transaction = myTrans
                OleDbCmdX.ExecuteNonQuery()
                OleDbCmdX = Nothing

            End If
            myTrans.Commit()
            OCon.Close()
        Catch eX As Exception
            MsgBox(eX.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            myTrans.Rollback()
            OCon.Close()
        End Try
        ' The form is closed and a new one opened in add mode whether the transaction committed or
        ' rolled back.
        Me.Close()
        ShowFeeDistributionSetting(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' Loads a ColID into the form: grid first, then the ID lists, then the header fields. The mode
    ''' switches to modify only when a header row exists in P_FeeDestribution; otherwise it stays as
    ''' it was, even if expression rows were loaded.
    ''' </summary>
    Private Sub PrintData(ByVal strLedgerID As String)
        SetGrid()
        SetDataInGrid(strLedgerID)
        FillDataInPHID()
        Dim OleDbCmdX As OleDbCommand
        Dim ODbReader As OleDbDataReader
        Dim OCon As Object = New OleDbConnection
        OCon.ConnectionString = ConString
        OCon.Open()
        OleDbCmdX = New OleDbCommand("Select ColID,ColTitle,SeqNo,ColWidth From P_FeeDestribution Where ColID=?", OCon)
        OleDbCmdX.Parameters.Add(New OleDbParameter("@ColID", strLedgerID))
        ODbReader = OleDbCmdX.ExecuteReader
        If ODbReader.Read Then
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            txtColTitle.Text = Trim(ODbReader.GetString(1))
            txtSeqNo.Text = Trim(ODbReader.GetInt16(2))
            txtColWidth.Text = Trim(ODbReader.GetInt32(3))
        End If
        OCon.Close()
    End Sub
    ''' <summary>
    ''' Checks only the shape of a formula. Each known literal is replaced by a number, and the
    ''' result is passed to the evaluator; an unknown literal or any exception means the formula
    ''' is rejected.
    ''' </summary>
    Private Function IsExpressionRight(ByVal strExp As String) As Boolean

        Dim strFullExp As String
        Dim dblExp As Double
        Dim bIsEvaluationOK As Boolean
        Dim MyJpackageExpressionEvaluator As New SelvoRix.JClass
        ' A blank formula returns True; every caller rejects a blank formula before calling.
        If Trim(strExp) = "" Then
            IsExpressionRight = True
            Exit Function
        End If
        Dim intLen As Integer = strExp.Length
        Dim i As Integer = 1
        Dim strExpression As String = ""
        strFullExp = ""
        ' Walks the formula one character at a time, collecting characters into strExpression
        ' until an operator or parenthesis ends the token. A token of digits is copied as is. A
        ' valid literal is replaced by Str(i), the current position, which serves only as a number
        ' the evaluator can parse. An empty token, as between ) and +, adds nothing but the
        ' operator.
        While i <= intLen
            If IsOperator(Mid(strExp, i, 1)) Or IsParenthesis(Mid(strExp, i, 1)) Then
                If IsStrDigits(strExpression) Then
                    strFullExp = Trim(strFullExp) & " " & Trim(strExpression) & " " & Mid(strExp, i, 1)
                Else
                    If IsValidLiteralInExpression(strExpression) Then
                        strFullExp = Trim(strFullExp) & " " & _
                                    IIf(Trim(strExpression) = "", "", Str(i)) & " " & _
                                    Mid(strExp, i, 1)
                    Else
                        ' Exit Function here leaves the return value at its default False, and the
                        ' message names the rejected token.
                        MsgBox(strExpression & " Not a valid literal.", MsgBoxStyle.Critical)
                        Exit Function
                    End If
                End If

                strExpression = ""
            Else
                strExpression = strExpression & Mid(strExp, i, 1)
            End If
            i += 1
        End While

        ' The last token is handled after the loop, when i is intLen + 1, so Mid returns an empty
        ' string and no operator is added. Example, if + counts as an operator and A is a grid ID:
        ' for A+12, the + at position 2 ends token A and gives 2 +, then 12 is appended, so the
        ' evaluator gets 2 + 12.
        If IsStrDigits(strExpression) Then
            strFullExp = Trim(strFullExp) & " " & Trim(strExpression) & " " & Mid(strExp, i, 1)
        Else
            If IsValidLiteralInExpression(strExpression) Then
                strFullExp = Trim(strFullExp) & " " & _
                            IIf(Trim(strExpression) = "", "", Str(i)) & " " & _
                            Mid(strExp, i, 1)
            Else
                MsgBox(strExpression & " Not a valid literal.", MsgBoxStyle.Critical)
                Exit Function
            End If
        End If
        bIsEvaluationOK = False
        ' Any exception from the evaluator counts as a bad formula; the numeric result itself is
        ' not used.
        Try
            dblExp = MyJpackageExpressionEvaluator.Evaluate(strFullExp)
            bIsEvaluationOK = True
        Catch ex As Exception
            bIsEvaluationOK = False
        End Try
        IsExpressionRight = bIsEvaluationOK
    End Function

    ''' <summary>
    ''' A token is valid if it is blank or equals the ID in column 5 of any grid row, including the
    ''' trailing blank row. Otherwise it is checked as a receipt head of the currently chosen
    ''' voucher type through PostingInterpretorLib.IsReceiptHead.
    ''' </summary>
    Private Function IsValidLiteralInExpression(ByVal strLiteral As String) As Boolean
        Dim i As Integer
        Dim bIsValidLiteral As Boolean = False

        For i = 1 To Grid.Rows - 1
            If Trim(Grid.TextMatrix(i, 5)) = Trim(strLiteral) Or _
                Trim(strLiteral) = "" Then

                bIsValidLiteral = True
                Exit For
            End If
        Next i
        If bIsValidLiteral = False Then
            bIsValidLiteral = PostingInterpretorLib.IsReceiptHead( _
                                    GetVoucherTypeCodeToName( _
                                    cmbVoucherType.Text), strLiteral)
        End If
        IsValidLiteralInExpression = bIsValidLiteral
    End Function

    ''' <summary>
    ''' Passes each keystroke to GetDigit in unsigned integer mode. When KeyAsc is 0 after that
    ''' call, the key is marked handled and is not typed.
    ''' </summary>
    Private Sub txtSeqNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeqNo.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        GetDigit(txtSeqNo.Text, KeyAsc, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Applies the same keystroke filtering to the column width box.
    ''' </summary>
    Private Sub txtColWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtColWidth.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        GetDigit(txtColWidth.Text, KeyAsc, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Shows in Label4 the description of the picked item: a receipt head lookup for voucher type
    ''' 112 and a fee head lookup for any other type, including when an expression ID is picked.
    ''' </summary>
    Private Sub cmbPickFeeHeadID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPickFeeHeadID.SelectedValueChanged
        Dim bytVoucherType As Byte
        bytVoucherType = DatabaseLibrary.GetVoucherTypeCodeToName(cmbVoucherType.Text)
        If bytVoucherType = 112 Then
            Label4.Text = GetRC_DescToRC_Code(cmbPickFeeHeadID.Text)
        Else
            Label4.Text = GetFH_DescToFH_Code(cmbPickFeeHeadID.Text)
        End If

    End Sub

    ''' <summary>
    ''' Creates one grid row per active course, or per course and part when chkEachParts is ticked,
    ''' limited by course type. Self Financed selects SelfFinanced='Y', Financed selects 'N', and
    ''' any other text selects all. Every row takes the voucher type, visible, round off and formula
    ''' from the form, and its narration is the course code, plus the part when parts are used.
    ''' </summary>
    Private Sub cmdAddForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddForAll.Click
        If Trim(cmbVoucherType.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbVoucherType.Focus()
            Exit Sub
        End If

        If Trim(txtExpression.Text) = "" Then
            MsgBox("Expression Should Not Be Blank.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        End If
        If IsExpressionRight(txtExpression.Text) = False Then
            MsgBox("Wrong Expression/Formula.", MsgBoxStyle.Critical)
            txtExpression.Focus()
            Exit Sub
        End If
        If Trim(cmbCourseType.Text) = "" Then
            MsgBox("Course Type should not be blank.", MsgBoxStyle.Critical)
            cmbCourseType.Focus()
            Exit Sub
        End If

        Dim OleDbCmdX As OleDbCommand
        Dim ODbReader As OleDbDataReader
        Dim OCon As Object = New OleDbConnection
        OCon.ConnectionString = ConString
        OCon.Open()
        If chkEachParts.Checked Then
            If Trim(cmbCourseType.Text) = "Self Financed" Then
                OleDbCmdX = New OleDbCommand("Select P_Course.CourseCode,Part From P_Course,P_Course_Part Where SelfFinanced='Y' And P_Course.CourseCode =P_Course_Part.CourseCode And Active='Y' Order By P_Course.CourseCode,Part", OCon)
            ElseIf Trim(cmbCourseType.Text) = "Financed" Then
                OleDbCmdX = New OleDbCommand("Select P_Course.CourseCode,Part From P_Course,P_Course_Part Where SelfFinanced='N' And P_Course.CourseCode =P_Course_Part.CourseCode And Active='Y' Order By P_Course.CourseCode,Part", OCon)
            Else
                OleDbCmdX = New OleDbCommand("Select P_Course.CourseCode,Part From P_Course,P_Course_Part Where P_Course.CourseCode =P_Course_Part.CourseCode And Active='Y' Order By P_Course.CourseCode,Part", OCon)
            End If
        Else
            If Trim(cmbCourseType.Text) = "Self Financed" Then
                OleDbCmdX = New OleDbCommand("Select CourseCode From P_Course Where SelfFinanced='Y' And Active='Y' Order By CourseCode", OCon)
            ElseIf Trim(cmbCourseType.Text) = "Financed" Then
                OleDbCmdX = New OleDbCommand("Select CourseCode From P_Course Where SelfFinanced='N' And Active='Y' Order By CourseCode", OCon)
            Else
                OleDbCmdX = New OleDbCommand("Select CourseCode From P_Course where Active='Y' Order By CourseCode", OCon)
            End If
        End If
        ODbReader = OleDbCmdX.ExecuteReader
        Do While ODbReader.Read
            ' The ID is the cmbTHID text plus v_ plus the row index. For example, prefix F on row
            ' 3 of a 4-row grid gives Fv_3. These IDs are not compared with rows already in the
            ' grid.
            Grid.TextMatrix(Grid.Rows - 1, 5) = Trim(cmbTHID.Text) & "v_" & Trim((Grid.Rows - 1).ToString)
            If chkEachParts.Checked Then
                Grid.TextMatrix(Grid.Rows - 1, 6) = Trim(ODbReader.GetString(0)) & " " & Trim(ODbReader.GetString(1))
            Else
                Grid.TextMatrix(Grid.Rows - 1, 6) = Trim(ODbReader.GetString(0))
            End If

            Grid.TextMatrix(Grid.Rows - 1, 7) = Trim(cmbVisible.Text)
            Grid.TextMatrix(Grid.Rows - 1, 8) = Trim(cmbIsRoundOff.Text)
            Grid.TextMatrix(Grid.Rows - 1, 9) = Trim(cmbVoucherType.Text)
            Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(ODbReader.GetString(0))
            If chkEachParts.Checked Then
                Grid.TextMatrix(Grid.Rows - 1, 11) = Trim(ODbReader.GetString(1))
            Else
                Grid.TextMatrix(Grid.Rows - 1, 11) = "All"
            End If
            Grid.TextMatrix(Grid.Rows - 1, 12) = Trim(txtExpression.Text)
            Grid.Rows = Grid.Rows + 1
        Loop
        OleDbCmdX = Nothing
        ODbReader = Nothing
        FillDataInPHID()
        cmbTHID.Focus()
        OCon.Close()
    End Sub

    ''' <summary>
    ''' Only the grid is reset. The ID lists keep the old IDs until FillDataInPHID next runs, and
    ''' nothing in the database changes until a save.
    ''' </summary>
    Private Sub cmdClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAll.Click
        SetGrid()
    End Sub
End Class
