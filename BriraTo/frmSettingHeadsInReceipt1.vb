' Maintains which fee heads appear on receipt vouchers for a session, with each head's sequence
' number, group title and group sequence number, all stored in P_FH_InVoucher. Load fills the
' voucher, fee head and group title lists. Choosing a voucher sets byteV_Type and refreshes the
' grid through FillGrid. Leaving the fee head box on a head that already exists, or pressing Enter
' on a grid row, calls PrintData and switches to modify mode. SaveData checks permissions and
' input and writes inside a transaction. ByteOperation, byteV_Type and txtSessionCode.Text are the
' shared state that decides every query and write.
Imports System.Data.OleDb
Public Class frmSettingHeadsInReceipt1
    ''' <summary>
    ''' Set by the caller before the form loads. SaveData and PrintData read it against GC__ADDNEW,
    ''' GC__MODIFY and GC__DELETE, and the key handlers read it against GC__DISPLAY.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify and Delete flags are compared with "Y" at the top of SaveData to allow or
    ''' refuse each kind of write.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(430)
    ''' <summary>
    ''' Voucher type code of the current cmbVoucher entry. It is part of the WHERE clause of every
    ''' lookup and write on this form.
    ''' </summary>
    Dim byteV_Type As Byte
    Private Sub frmSettingHeadsInReceipt1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Con As Object, Cmd As OleDbCommand, Dr As OleDbDataReader
        Con = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        Me.MdiParent = MDIParent1


        ' Only add-new mode fills the session boxes here. Every later query puts
        ' txtSessionCode.Text straight into its SQL text.
        If ByteOperation = GC__ADDNEW Then
            txtSessionCode.Text = G__CUR_SESSIONCODE
            txtSessionDescription.Text = G__CUR_SESSIONDESC
            txtOperation.Text = "NEW"
        End If

        ' Offers only REC-category voucher types whose code is above 100 and at most 102.
        Cmd = New OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", Con)
        Dr = Cmd.ExecuteReader
        cmbVoucher.Items.Clear()

        Do While Dr.Read
            cmbVoucher.Items.Add(Trim(Dr.GetString(0)))
        Loop

        Cmd = Nothing
        Dr = Nothing
        If cmbVoucher.Items.Count > 0 Then
            cmbVoucher.Text = cmbVoucher.Items(0)
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        End If

        ' Only active fee heads are offered. Inactive codes can still be typed in.
        Cmd = New OleDbCommand("Select FH_Code From P_FeeHeads Where Active='Y'", Con)
        Dr = Cmd.ExecuteReader

        cmbFHCode.Items.Clear()

        Do While Dr.Read
            cmbFHCode.Items.Add(Trim(Dr.GetString(0)))
        Loop

        ' Group titles come from every session and voucher type, so an existing title can be
        ' reused anywhere.
        Cmd = New OleDbCommand("Select Distinct GroupTitle From P_FH_InVoucher", Con)
        Dr = Cmd.ExecuteReader

        cmbGrpTitle.Items.Clear()

        Do While Dr.Read
            cmbGrpTitle.Items.Add(Trim(Dr.GetString(0)))
        Loop
        Cmd = Nothing
        Dr = Nothing
        If cmbGrpTitle.Items.Count > 0 Then
            cmbGrpTitle.Text = cmbGrpTitle.Items.Item(0)
        End If

        Con.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form. Enter moves to the next control like Tab, except in txtGrpSeqNo,
    ''' whose own KeyPress saves on Enter. A character code of 0 is swallowed.
    ''' </summary>
    Private Sub frmSettingHeadsInReceipt1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim intasciichar As Short
        intasciichar = Asc(e.KeyChar)
        If intasciichar = Keys.Escape Then
            Call ExitPoint()
        ElseIf intasciichar = Keys.Enter And Not Me.ActiveControl.Name = txtGrpSeqNo.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(intasciichar)
        If intasciichar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmSettingHeadsInReceipt1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim ckey As Short
        ckey = CShort(e.KeyCode)
        Dim II As Short
        ' Integer division by &H10000 leaves only the modifier bits. For example, Ctrl+S gives
        ' KeyData &H20053, which divided by &H10000 is 2, so II = 2 means Ctrl with no other
        ' modifier.
        II = e.KeyData \ &H10000
        ' Down arrow jumps to the first column of the grid.
        If ckey = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If

        If ckey = Keys.S And II = 2 Then
            Call SaveData()
        ElseIf ckey = Keys.D And II = 2 And Not ByteOperation = GC__ADDNEW Then
            ByteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            Call SaveData()
            If Not Me.IsDisposed Then
                ByteOperation = GC__MODIFY
                txtOperation.Text = "MODIFY"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each voucher change recomputes the type code before reloading the grid, because FillGrid
    ''' filters on it.
    ''' </summary>
    Private Sub cmbVoucher_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucher.SelectedValueChanged
        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        FillGrid()
    End Sub

    Private Sub cmbFHCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFHCode.KeyDown
        ' Arrow keys in the fee head box are passed to MoveUpDown for the grid, except in display
        ' mode or while the form is hidden.
        If Not ByteOperation = GC__DISPLAY And Me.Visible Then
            MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub

    Private Sub cmbFHCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFHCode.LostFocus
        Dim Con As Object, Cmd As OleDbCommand
        Dim myStr As String
        Con = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        ' OleDb binds each ? by position, not by parameter name. Session and voucher type are
        ' written into the SQL text; only the code is a parameter.
        myStr = "Select FH_CODE From P_FH_InVoucher Where FH_CODE=? And SessionCode=" & txtSessionCode.Text & " And V_Type=" & byteV_Type & " "
        Cmd = New OleDbCommand(myStr, Con)
        Cmd.Parameters.Add(New OleDbParameter("@FH_CODE", Trim(cmbFHCode.Text)))
        If Not Trim(cmbFHCode.Text) = "" Then
            ' With no match, ExecuteScalar returns Nothing and Trim makes it "", so a non-blank
            ' code falls to the Else branch. That branch only shows the description and keeps the
            ' current mode.
            If Trim(Cmd.ExecuteScalar) = Trim(cmbFHCode.Text) Then
                ByteOperation = GC__MODIFY
                txtOperation.Text = "MODIFY"
                Call PrintData(Trim(cmbFHCode.Text()))
            Else
                txtHeadDescription.Text = GetFH_DescToFH_Code(Trim(cmbFHCode.Text))
            End If
        End If

        Con.Close()

    End Sub
    Private Sub cmbFHCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFHCode.TextChanged
        ' As the code is typed, MSHGridFind searches grid column 6, which FillGrid fills with fee
        ' head codes.
        If Not ByteOperation = GC__DISPLAY And Me.Visible Then
            MSHGridFind(Grid, cmbFHCode.Text, 6)
        End If
    End Sub

    Private Sub cmbGrpTitle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGrpTitle.LostFocus
        Dim Cmd As OleDbCommand, Dr As OleDbDataReader, con As Object, myStr As String
        con = New OleDbConnection
        con.ConnectionString = ConString
        con.Open()
        ' Reads the group sequence number already used by this title in the current session and
        ' voucher type, so a new head joins the group under the same number. Only the first row is
        ' used. An unknown title leaves txtGrpSeqNo unchanged.
        myStr = "Select GroupSeqNo From P_FH_InVoucher Where GroupTitle=? And SessionCode=" & txtSessionCode.Text & " And V_Type=" & byteV_Type & " "
        Cmd = New OleDbCommand(myStr, con)
        Cmd.Parameters.Add(New OleDbParameter("@GroupTitle", Trim(cmbGrpTitle.Text)))
        Dr = Cmd.ExecuteReader()

        If Dr.Read() Then
            txtGrpSeqNo.Text = Dr.GetByte(0)
        End If
        con.Close()
    End Sub

    Private Sub txtSeqNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeqNo.KeyPress
        Dim intASCIIChar As Short
        intASCIIChar = Asc(e.KeyChar)
        ' GetDigit restricts input to unsigned integer keys. A code of 0 afterwards means the key
        ' was rejected, so the event is marked handled.
        Call GetDigit(txtSeqNo.Text, intASCIIChar, Mode.Unsignedint)
        e.KeyChar = Chr(intASCIIChar)
        If intASCIIChar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtGrpSeqNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGrpSeqNo.KeyPress
        Dim intASCIIChar As Short
        intASCIIChar = Asc(e.KeyChar)
        Select Case intASCIIChar
            ' txtGrpSeqNo is the last field, so Enter here saves instead of tabbing on.
            Case Keys.Enter
                Call SaveData()
            Case Else

                Call GetDigit(txtGrpSeqNo.Text, intASCIIChar, Mode.Unsignedint)
                e.KeyChar = Chr(intASCIIChar)
                If intASCIIChar = 0 Then
                    e.Handled = True
                End If
        End Select
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim intASCIIChar As Short

        intASCIIChar = e.keyAscii
        ' Enter on a grid row loads that row's fee head code from column 6 for editing.
        If intASCIIChar = System.Windows.Forms.Keys.Enter Then
            ByteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            PrintData(Grid.TextMatrix(Grid.Row, 6))
        End If
    End Sub


#Region "User Defined Functions"
    Private Sub ExitPoint()
        ' The box is cleared before closing, so a LostFocus raised during the close finds it blank
        ' and skips its lookup.
        cmbFHCode.Text = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the joined P_FH_InVoucher and P_FeeHeads rows for the current session
    ''' and voucher type, in Sequence_No order.
    ''' </summary>
    Private Sub FillGrid()
        Dim Con As Object, Cmd As OleDbCommand, Dr As OleDbDataReader
        Dim i As Integer
        Con = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()

        Cmd = New OleDbCommand("Select GroupSeqNo,GroupTitle,Sequence_No,P_FH_InVoucher.FH_Code,FH_Desc From P_FH_InVoucher,P_FeeHeads Where V_Type=" & byteV_Type & " And SessionCode=" & txtSessionCode.Text & " And P_FH_InVoucher.FH_Code=P_FeeHeads.FH_Code  Order by P_FH_InVoucher.Sequence_No ", Con)

        Dr = Cmd.ExecuteReader()
        i = 1
        Grid.Clear()
        Grid.FormatString = "|||S.No.|<Group Title|S.No.|<Fee Head Code|<Fee Head Description"
        ' The grid starts with the header plus one empty row. Each record fills row i and adds one
        ' more row, so one spare row is removed after the loop. For example, 3 records grow Rows
        ' from 2 to 5, and removing the spare leaves 4: the header and 3 data rows. With no
        ' records, Rows drops to 1.
        Grid.Rows = 2

        ' Columns 0 to 2 have zero width and hold no data. Column 6 keeps the fee head code that
        ' other handlers read back.
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 600
        Grid.ColWidth(4) = 2000
        Grid.ColWidth(5) = 600
        Grid.ColWidth(6) = 1500
        Grid.ColWidth(7) = 3000

        Do While Dr.Read
            Grid.Col = 3
            Grid.Row = i
            Grid.Text = Dr.GetByte(0)
            Grid.Col = 4
            Grid.Row = i
            Grid.Text = Dr.GetString(1)
            Grid.Col = 5
            Grid.Row = i
            Grid.Text = Dr.GetByte(2)
            Grid.Col = 6
            Grid.Row = i
            Grid.Text = Dr.GetString(3)
            Grid.Col = 7
            Grid.Row = i
            Grid.Text = Dr.GetString(4)
            Grid.Rows = Grid.Rows + 1
            i = i + 1
        Loop

        Grid.Rows = Grid.Rows - 1

        ' When data exists, the whole first data row is selected.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        Con.Close()

    End Sub

    Private Sub SaveData()
        ' Permission checks run before any connection is opened. A refusal leaves the mode
        ' unchanged.
        If Not Perm.AddNew = "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new fee head in voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Modify = "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify fee head in voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Delete = "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete fee head in voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Conn As Object, Cmd As OleDbCommand, Dr As OleDbDataReader
        Dim Tran As OleDbTransaction
        Dim MyErr As Exception
        Conn = New OleDbConnection
        Conn.ConnectionString = ConString
        Conn.Open()
        If Trim(cmbFHCode.Text) = "" Then
            MsgBox("Fee Head Code Should Not Be Blank", MsgBoxStyle.Critical)
            cmbFHCode.Focus()
            Conn.Close()
            Exit Sub
        End If
        Cmd = New OleDbCommand("Select FH_Code From P_FH_InVoucher Where FH_Code=? And V_Type=" & byteV_Type & " And SessionCode =" & txtSessionCode.Text & " ", Conn)
        Cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
        ' The duplicate check blocks only add-new. In modify or delete mode a match is expected.
        If Trim(Cmd.ExecuteScalar) = Trim(cmbFHCode.Text) And ByteOperation = GC__ADDNEW Then
            MsgBox("Fee Head Code Already Exists.")
            cmbFHCode.Focus()
            Cmd = Nothing
            Conn.Close()
            Exit Sub
        End If
        Cmd = Nothing

        ' A sequence number is required even for a delete.
        If Trim(txtSeqNo.Text) = "" Then
            MsgBox("Sequence Number Should Not be Blank", MsgBoxStyle.Critical)
            txtSeqNo.Focus()
            Conn.Close()
            Exit Sub
        End If
        ' A delete is refused if the head has voucher detail rows for this session and voucher
        ' type, or any P_AmountInFH row.
        If (ByteOperation = GC__DELETE) Then 'Deletion....
            Cmd = New OleDbCommand("Select FH_Code From P_FeeVoucher,P_FeeVoucherDetails Where SessionCode=" & Trim(txtSessionCode.Text) & " And P_FeeVoucher.V_Type=" & byteV_Type & " And FH_Code=? And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No ", Conn)
            Cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
            Dr = Cmd.ExecuteReader()
            If Dr.Read Then
                MsgBox("Deletion Ristricted...! There are some transactions on this fee head in the selected voucher....", MsgBoxStyle.Critical)
                Conn.Close()
                Exit Sub
            End If
            Cmd = Nothing
            Dr = Nothing
            ' This condition is built as text rather than as a parameter, so single quotes in the
            ' code are doubled.
            If IsAnyRecord("P_AmountInFH", "SessionCode=" & Trim(txtSessionCode.Text) & " And V_Type=" & byteV_Type & " And FH_Code='" & Replace(Trim(cmbFHCode.Text), "'", "''") & "' ") Then
                MsgBox("Deletion Ristricted...! There are some transactions on this fee head in the selected voucher.", MsgBoxStyle.Critical)
                Conn.Close()
                Exit Sub
            End If

        End If
        ShowQuit(ByteOperation)


        ' The write runs only when MYQUIT is YES after ShowQuit.
        If MYQUIT = YES Then

            ' Every command on this connection must have Cmd.Transaction set while the transaction
            ' is pending, otherwise OleDb refuses to run it.
            Tran = Conn.BeginTransaction
            Try
                If (ByteOperation = GC__ADDNEW) Then
                    Cmd = New OleDbCommand("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Values(?,?,?,?,?,?)", Conn)
                    With Cmd.Parameters
                        .Add(New OleDbParameter("@SessionCode", Trim(txtSessionCode.Text)))
                        .Add(New OleDbParameter("@V_Type", byteV_Type))
                        .Add(New OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
                        .Add(New OleDbParameter("@Sequence_No", txtSeqNo.Text))
                        .Add(New OleDbParameter("@GroupTitle", Trim(cmbGrpTitle.Text)))
                        .Add(New OleDbParameter("@GroupSeqNo", txtGrpSeqNo.Text))
                    End With
                    Cmd.Transaction = Tran
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                    ' The group number entered is applied to every row sharing this group title in
                    ' the session and voucher type. For example, if "Tuition" rows had GroupSeqNo
                    ' 1 and 2 is entered, all of them become 2.
                    Cmd = New OleDbCommand("Update P_FH_InVoucher Set GroupSeqNo=? Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & byteV_Type & " And GroupTitle=?", Conn)
                    Cmd.Parameters.Add(New OleDbParameter("@GroupSeqNo", txtGrpSeqNo.Text))
                    Cmd.Parameters.Add(New OleDbParameter("@GroupTitle", Trim(cmbGrpTitle.Text)))
                    Cmd.Transaction = Tran
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                ElseIf (ByteOperation = GC__MODIFY) Then

                    ' Modify finds the row by fee head code, so PrintData locks that box to keep
                    ' the key from changing.
                    Cmd = New OleDbCommand("Update P_FH_InVoucher Set Sequence_No=?, GroupTitle=?  Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & byteV_Type & " And FH_Code=?", Conn)
                    Cmd.Parameters.Add(New OleDbParameter("@Sequence_No", txtSeqNo.Text))
                    Cmd.Parameters.Add(New OleDbParameter("@GroupTitle", Trim(cmbGrpTitle.Text)))
                    Cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
                    Cmd.Transaction = Tran
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing
                    Cmd = New OleDbCommand("Update P_FH_InVoucher Set GroupSeqNo=? Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & byteV_Type & " And GroupTitle=?", Conn)
                    Cmd.Parameters.Add(New OleDbParameter("@GroupSeqNo", txtGrpSeqNo.Text))
                    Cmd.Parameters.Add(New OleDbParameter("@GroupTitle", Trim(cmbGrpTitle.Text)))
                    Cmd.Transaction = Tran
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                ElseIf (ByteOperation = GC__DELETE) Then
                    Cmd = New OleDbCommand("Delete From P_FH_InVoucher Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & byteV_Type & " And FH_Code=?", Conn)
                    Cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
                    Cmd.Transaction = Tran
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing
                End If
                Tran.Commit()
                Conn.Close()
            Catch MyErr
                MsgBox(MyErr.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Tran.Rollback()
                Conn.Close()
                Exit Sub
            End Try

            ' After an add, the grid refreshes and the code and sequence boxes clear for the next
            ' entry, while the group fields stay. After a modify or delete, the form closes and a
            ' fresh add-new form opens.
            If ByteOperation = GC__ADDNEW Then
                FillGrid()
                cmbFHCode.Text = Nothing
                txtSeqNo.Text = ""
                cmbFHCode.Focus()
            Else
                Me.Close()
                ShowSettingHeadsInReceiptForm(GC__ADDNEW)
            End If

        ElseIf ByteOperation = GC__DELETE Then
            ByteOperation = GC__MODIFY
        End If
        Conn.Close()

    End Sub

    ''' <summary>
    ''' Fills the edit fields from the stored row for this session, voucher type and fee head. The
    ''' fee head and voucher boxes are then disabled because SaveData identifies the row by them.
    ''' Nothing is loaded in add-new mode.
    ''' </summary>
    Private Sub PrintData(ByVal strFHCode As String)
        Dim Con As Object, Cmd As OleDbCommand, Dr As OleDbDataReader
        Con = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        If Not ByteOperation = GC__ADDNEW Then
            Cmd = New OleDbCommand("Select SessionCode,FH_Code,Sequence_No,GroupTitle,GroupSeqNo From P_FH_InVoucher Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & byteV_Type & " And FH_Code=?", Con)
            Cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
            Dr = Cmd.ExecuteReader()

            If Dr.Read() Then
                txtSessionCode.Text = Dr.GetByte(0)
                ' The session description is looked up from the session code the row holds.
                txtSessionDescription.Text = GetSessionDesciption(Dr.GetByte(0))
                cmbFHCode.Text = Trim(Dr.GetString(1))
                txtHeadDescription.Text = GetFH_DescToFH_Code(Trim(Dr.GetString(1)))
                txtSeqNo.Text = Dr.GetByte(2)
                cmbGrpTitle.Text = Trim(Dr.GetString(3))
                txtGrpSeqNo.Text = Dr.GetByte(4)

            End If

            cmbFHCode.Enabled = False
            cmbVoucher.Enabled = False
        End If
        Con.Close()
    End Sub

#End Region

End Class
