' Maintains transport points, each a name with a charge per instalment in P_TransportPoints, and
' sets which receipt voucher type and fee head transport charges use. On load the form fills the
' voucher list, selects the saved voucher type and fee head from globals, and lists active points
' in the grid. A point enters modify mode when an existing name is typed and the box is left, or
' when 1 is pressed on a grid row; both paths call PrintData. SaveData checks permissions and
' input, asks for confirmation, writes inside a transaction, then reopens the form in add mode.
' Each handler opens and closes its own connection.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class frmTransportPoint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form mode, compared with GC__ADDNEW, GC__MODIFY, GC__DELETE and GC__DISPLAY. It is public so
    ''' it can be set before the form loads; Load reads it only to set the heading.
    ''' </summary>
    Public ByteOperation As Byte

    ''' <summary>
    ''' SaveData compares this object's AddNew, Modify and Delete flags with "Y" before doing any
    ''' database work.
    ''' </summary>
    Private Perm As PermissionOnCCC = New PermissionOnCCC(700)
    ''' <summary>
    ''' byteSessionCode filters fee heads in cmbVoucher_TextChanged. byteV_Type holds the code for
    ''' the voucher name currently in cmbVoucher.
    ''' </summary>
    Private byteSessionCode, byteV_Type As Byte

    Private Sub frmTransportPoint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmTransport As OleDbCommand, drTransport As OleDbDataReader
        Dim strFeeHead As String
        Dim cnTransport As Object = New OleDbConnection

        cnTransport.ConnectionString = ConString
        cnTransport.Open()

        Me.MdiParent = MDIParent1

        If ByteOperation = GC__ADDNEW Then lblHeading.Text = "Add New Transport Point"

        ' Lists only receipt-category voucher types whose codes fall in 101 to 112 inclusive.
        cmTransport = New OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=112 And VoucherCategory='REC'", cnTransport)
        drTransport = cmTransport.ExecuteReader

        cmbVoucher.Items.Clear()
        Do While drTransport.Read
            cmbVoucher.Items.Add(Trim(drTransport.GetString(0)))
        Loop
        cmTransport = Nothing
        drTransport = Nothing

        ' This must be set before cmbVoucher.Text is assigned below, because the TextChanged
        ' handler that fires uses it in its fee-head query.
        byteSessionCode = G__CUR_SESSIONCODE

        ' Lookup failures are ignored, so the form still opens with the grid filled even if the
        ' combos stay blank.
        Try
            ' Setting this text raises cmbVoucher_TextChanged, which clears and refills cmbFH. The
            ' saved fee head is added if missing and selected only after that, so it is not wiped.
            cmbVoucher.Text = GetVoucherTypeNameToCode(G__TRANSPORT_V_TYPE)
            ' The code is converted the same way cmbVoucher_TextChanged converts its items, so
            ' Contains compares values of the same form.
            strFeeHead = GetFH_DescToFH_Code(G__TRANSPORT_FEE_HEAD)
            If Not cmbFH.Items.Contains(strFeeHead) Then cmbFH.Items.Add(strFeeHead)
            cmbFH.Text = strFeeHead
        Catch exp As Exception
        End Try

        Call FillGrid()
        cnTransport.Close()
    End Sub

    ''' <summary>
    ''' Enter acts as Tab, except in txtAmount, where txtAmount_KeyPress treats Enter as save.
    ''' </summary>
    Private Sub frmTransportPoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> txtAmount.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmTransportPoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Modifier bits sit above the key code: Shift is &H10000, Control &H20000 and Alt &H40000.
        ' Ctrl+S gives &H20053 \ &H10000 = 2, so Shift = 2 means Control alone; Ctrl+Shift gives 3
        ' and is ignored.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Down
                Grid.Col = 0
                Grid.Focus()
            Case System.Windows.Forms.Keys.S  'Save
                If Shift = 2 Then SaveData()
            Case System.Windows.Forms.Keys.D  'Delete
                ' Delete is offered only after an existing point has been loaded.
                If Shift = 2 Then
                    If ByteOperation <> GC__ADDNEW Then
                        ByteOperation = GC__DELETE
                        SaveData()
                        ' If SaveData returned early on a permission or validation check, the mode
                        ' is still delete. It is put back to modify so a later Ctrl+S updates
                        ' instead of deleting.
                        If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' This runs on every text change, including each keystroke in the combo. It rebuilds cmbFH
    ''' with the fee heads linked to this session and voucher type in P_FH_InVoucher.
    ''' </summary>
    Private Sub cmbVoucher_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucher.TextChanged
        Dim cmTransport As OleDbCommand, drTransport As OleDbDataReader
        Dim cnTransport As Object = New OleDbConnection

        cnTransport.ConnectionString = ConString
        cnTransport.Open()

        If Trim(cmbVoucher.Text) <> "" Then byteV_Type = GetVoucherTypeCodeToName(Trim(cmbVoucher.Text))

        ' When the text is blank, byteV_Type and the old cmbFH items are left as they were.
        If Trim(cmbVoucher.Text) <> "" Then
            cmTransport = New OleDbCommand("Select FH_Code From P_FH_InVoucher Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_Type & " ", cnTransport)
            drTransport = cmTransport.ExecuteReader

            cmbFH.Items.Clear()
            Do While drTransport.Read
                cmbFH.Items.Add(GetFH_DescToFH_Code(Trim(drTransport.GetString(0))))
            Loop
            cmTransport = Nothing
            drTransport = Nothing
        End If

        cnTransport.Close()
    End Sub

    Private Sub txtTransportPoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTransportPoint.KeyDown
        ' Me.Visible keeps the handler inactive for events raised during Load.
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then
            MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub


    Private Sub txtTransportPoint_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransportPoint.LostFocus
        Dim cmTransport As OleDbCommand
        Dim cnTransport As Object = New OleDbConnection

        cnTransport.ConnectionString = ConString
        cnTransport.Open()

        ' OLE DB binds ? placeholders by position, so the parameter name is ignored. Only
        ' activated rows count as existing here.
        cmTransport = New OleDbCommand("Select TransportPoint From P_TransportPoints Where TransportPoint=? And Activated=1", cnTransport)
        cmTransport.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(txtTransportPoint.Text)))
        If Trim(txtTransportPoint.Text) <> "" Then
            ' With no row, the result trims to an empty string, which cannot equal the non-blank
            ' text, so unknown names stay in add mode.
            If Trim(CStr(cmTransport.ExecuteScalar)) = Trim(txtTransportPoint.Text) Then
                ByteOperation = GC__MODIFY
                PrintData(Trim(txtTransportPoint.Text))
            End If
        End If

        cnTransport.Close()
    End Sub

    Private Sub txtTransportPoint_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransportPoint.TextChanged
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then
            ' Searches column 5, the name column, as the user types.
            MSHGridFind(Grid, Me.txtTransportPoint.Text, 5)
        End If
    End Sub

    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Enter Then
            SaveData()
            Exit Sub
        End If
        ' GetDigit may set KeyAscii to 0 to reject a character, which then marks the key handled.
        GetDigit(txtAmount.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii

        ' Keys.D1 equals the character code of "1", so pressing 1 on a row loads that row's name
        ' from column 5.
        If KeyAscii = System.Windows.Forms.Keys.D1 Then
            ByteOperation = GC__MODIFY
            PrintData(Grid.get_TextMatrix(Grid.Row, 5))
            Exit Sub
        End If
    End Sub

    Private Sub ExitPoint()
        ' Clearing the name first means any LostFocus raised while closing sees it blank and skips
        ' the lookup.
        txtTransportPoint.Text = ""
        Me.Close()
    End Sub


    Private Sub FillGrid()
        Dim cmGrid As OleDbCommand, drGrid As OleDbDataReader
        Dim intRowCount As Integer
        Dim cnGrid As Object = New OleDbConnection

        cnGrid.ConnectionString = ConString
        cnGrid.Open()

        cmGrid = New OleDbCommand("Select TransportPoint,Charges From P_TransportPoints Where Activated=1 Order by TransportPoint", cnGrid)
        drGrid = cmGrid.ExecuteReader

        intRowCount = 1

        Grid.Clear()
        ' Six pipes make seven columns. Columns 0 to 4 have no headers and are hidden at zero
        ' width; column 5 is left-aligned (<) for the name and column 6 right-aligned (>) for the
        ' charges.
        Grid.FormatString = "|||||<Transport Point   " & "|" & ">Charges Per Inst."
        ' Starts with the header plus one blank row. Each record fills the current row and adds
        ' another, so one spare row is removed after the loop. For example, 3 records take Rows
        ' from 2 to 5, then trimmed to 4.
        Grid.Rows = 2
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 3300)
        Grid.set_ColWidth(6, 1850)

        Do While drGrid.Read
            Grid.Col = 5 : Grid.Row = intRowCount : Grid.Text = drGrid.GetString(0)
            Grid.Col = 6 : Grid.Row = intRowCount : Grid.Text = CStr(drGrid.GetDouble(1))

            Grid.Rows = Grid.Rows + 1
            intRowCount = intRowCount + 1
        Loop
        Grid.Rows = Grid.Rows - 1
        ' With no records Rows ends at 1 (header only), so nothing is selected. Otherwise the
        ' whole first row is selected.
        If Grid.Rows > 1 Then Grid.Row = 1 : Grid.Col = 0 : Grid.ColSel = Grid.Cols - 1
        cnGrid.Close()
    End Sub

    Private Sub SaveData()
        ' Permissions are checked before a connection is opened, so these exits have nothing to
        ' close.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new transport point.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify transport charges.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete transport point.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim cmTransport As OleDbCommand
        Dim cnTransport As Object = New OleDbConnection
        Dim Trans As OleDbTransaction

        cnTransport.ConnectionString = ConString
        cnTransport.Open()

        'Validations
        If Trim(txtTransportPoint.Text) = "" Then
            MsgBox("Transport Point Should Not Be Blank", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            txtTransportPoint.Focus()
            cnTransport.Close()
            Exit Sub
        End If

        cmTransport = New OleDbCommand("Select TransportPoint From P_TransportPoints Where TransportPoint=?", cnTransport)
        cmTransport.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(txtTransportPoint.Text)))

        ' This lookup has no Activated filter, so a deactivated row with the same name also blocks
        ' adding. The check applies only in add mode.
        If cmTransport.ExecuteScalar = Trim(txtTransportPoint.Text) And ByteOperation = GC__ADDNEW Then
            MsgBox("Transport Point Already Exists.")
            txtTransportPoint.Focus()
            cmTransport = Nothing
            cnTransport.Close()
            Exit Sub
        End If
        cmTransport = Nothing

        ' Val reads only the leading number: "0.00" gives 0 and is rejected, while "12abc" gives
        ' 12. Deletion also needs a non-zero amount, which PrintData has already loaded.
        If Trim(txtAmount.Text) = "" Or Val(txtAmount.Text) = 0 Then
            MsgBox("Charges Should Not be Blank.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            txtAmount.Focus()
            cnTransport.Close()
            Exit Sub
        End If

        If (ByteOperation = GC__DELETE) Then
            ' A point named in P_TransportAllowance cannot be deleted.
            If IsExistStrValue("P_TransportAllowance", "TransportPoint", Trim(txtTransportPoint.Text)) Then
                MsgBox("Deletion Ristricted...! This Transport Point has been alloted to some one.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                cnTransport.Close()
                Exit Sub
            End If
        End If
        'End of Validations

        Call ShowQuit(ByteOperation)
        ' ShowQuit sets MYQUIT; nothing is written unless the user confirms.
        If MYQUIT = YES Then
            ' OleDb requires every command on a connection with a pending transaction to be given
            ' that transaction, so each branch assigns it.
            Trans = cnTransport.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    cmTransport = New OleDbCommand("Insert Into P_TransportPoints (TransportPoint,Charges,Activated) Values(?,?,1)", cnTransport)
                    cmTransport.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(txtTransportPoint.Text)))
                    cmTransport.Parameters.Add(New OleDbParameter("@Charges", txtAmount.Text))
                    cmTransport.Transaction = Trans
                    cmTransport.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then
                    cmTransport = New OleDbCommand("Update P_TransportPoints Set Charges=? Where TransportPoint=?", cnTransport)
                    cmTransport.Parameters.Add(New OleDbParameter("@Charges", txtAmount.Text))
                    cmTransport.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(txtTransportPoint.Text)))
                    cmTransport.Transaction = Trans
                    cmTransport.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    ' The row is removed, not marked inactive.
                    cmTransport = New OleDbCommand("Delete From P_TransportPoints Where TransportPoint=?", cnTransport)
                    cmTransport.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(txtTransportPoint.Text)))
                    cmTransport.Transaction = Trans
                    cmTransport.ExecuteNonQuery()
                End If
                Trans.Commit()
                cnTransport.Close()
            Catch exp As Exception
                MsgBox(exp.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                Trans.Rollback()
                cnTransport.Close()
            End Try
            ' This is reached after both commit and rollback, so a fresh instance always opens in
            ' add mode.
            Me.Close()
            Call ShowTransportPoint(GC__ADDNEW)
        Else
            ' When the user declines, the mode goes back from delete to modify, as in the Ctrl+D
            ' handler.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub PrintData(ByVal strTransportPoint As String)
        Dim cmTransport As OleDbCommand, drTransport As OleDbDataReader
        Dim cnTransport As Object = New OleDbConnection

        cnTransport.ConnectionString = ConString
        cnTransport.Open()

        ' Nothing loads in add mode. The heading changes only for modify, so display mode keeps
        ' its own heading.
        If ByteOperation <> GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then lblHeading.Text = "Modify Transport Point"

            cmTransport = New OleDbCommand("Select TransportPoint, Charges From P_TransportPoints Where TransportPoint=?", cnTransport)
            cmTransport.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(strTransportPoint)))
            drTransport = cmTransport.ExecuteReader()

            If drTransport.Read Then
                txtTransportPoint.Text = drTransport.GetString(0)
                txtAmount.Text = CStr(drTransport.GetDouble(1))
            End If
            ' The name box is locked even if no row was found, so it cannot change while in modify
            ' mode.
            txtTransportPoint.Enabled = False
        End If
        cnTransport.Close()
    End Sub

    Private Sub cmdSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSet.Click
        ' This local byteV_Type hides the form-level field of the same name.
        Dim byteV_Type As Byte, strFH_Code As String

        If Trim(cmbVoucher.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            cmbVoucher.Focus()
            Exit Sub
        End If

        If Trim(cmbFH.Text) = "" Then
            MsgBox("Fee Head Should Not Be Blank.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            cmbFH.Focus()
            Exit Sub
        End If

        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        strFH_Code = GetFH_CodeToFH_Desc(cmbFH.Text)

        ' Str puts a leading space before positive numbers (Str(5) is " 5"), hence Trim. The
        ' choice is stored persistently and in the globals that Load reads to preselect the
        ' combos.
        SetEnvironment("Trans_V_Type", Trim(Str(byteV_Type)), "**", "")
        SetEnvironment("Trans_FH_Code", Trim(strFH_Code), "**", "")

        G__TRANSPORT_V_TYPE = byteV_Type
        G__TRANSPORT_FEE_HEAD = strFH_Code
    End Sub
End Class
