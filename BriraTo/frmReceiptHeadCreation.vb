' Maintains receipt head records in the P_ReceiptHead table: it lists them in a flex grid, loads
' one into the edit fields, and adds, modifies or deletes it. The byteOperation field holds the
' current mode. The caller sets it before the form loads, and the code box's lost-focus lookup,
' the grid's "1" key and Ctrl+D change it later; SaveData and PrintData both branch on it. Each
' database routine opens its own connection from ConString and closes it before returning. After a
' confirmed save the form closes and reopens itself in add-new mode through
' ShowReceiptHeadCreation.
Imports System.Data.OleDb

Public Class frmReceiptHeadCreation
    ''' <summary>
    ''' Mode code compared against GC__ADDNEW, GC__MODIFY, GC__DELETE and GC__DISPLAY; it must be
    ''' set before Load runs, because Load reads it to label the form.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display flags must each equal "Y" for the matching action to
    ''' go ahead.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(800)

    Private Sub frmReceiptHeadCreation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        ' Only add-new mode is labelled here; PrintData writes the "MODIFY" label once a record is
        ' loaded.
        If byteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
        End If
        FillGrid()
        cmbYesNo.Text = "Yes"
    End Sub

    Private Sub frmReceiptHeadCreation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape leaves the form. Enter acts as Tab everywhere except the amount box, where
        ' txtAmount_KeyPress treats Enter as save.
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> txtAmount.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmReceiptHeadCreation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Dividing KeyData by &H10000 leaves the modifier bits: Shift gives 1, Ctrl gives 2 and
        ' Ctrl+Shift gives 3, so the tests below accept Ctrl alone.
        Dim KeyCode As Short = e.KeyCode, Shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()

        End If
        If KeyCode = Keys.S And Shift = 2 Then
            Call SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 And G__OPERATION <> GC__ADDNEW Then
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            SaveData()
        End If
    End Sub

    Private Sub txtFormTypeCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReceiptHeadCode.KeyDown
        ' Arrow keys in the code box move the grid selection, except in display mode or before the
        ' form is shown.
        If byteOperation <> GC__DISPLAY And Me.Visible Then Call MoveUpDown(Grid, e.KeyCode)
    End Sub

    ''' <summary>
    ''' Switches to modify mode and loads the record when the typed code already exists.
    ''' ExecuteScalar returns Nothing when there is no row; Trim turns that into an empty string,
    ''' which cannot equal a non-blank code.
    ''' </summary>
    Private Sub txtFormTypeCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptHeadCode.LostFocus
        Dim FormTypeCodeComm As OleDbCommand
        Dim fn As New OleDb.OleDbConnection
        fn.ConnectionString = ConString
        fn.Open()
        FormTypeCodeComm = New OleDbCommand("Select RC_Code From P_ReceiptHead Where RC_Code=?", fn)
        FormTypeCodeComm.Parameters.Add(New OleDbParameter("@RC_Code", Trim(txtReceiptHeadCode.Text)))
        If Trim(txtReceiptHeadCode.Text) <> "" Then
            If Trim(FormTypeCodeComm.ExecuteScalar) = Trim(txtReceiptHeadCode.Text) Then
                byteOperation = GC__MODIFY
                Call PrintData(Trim(txtReceiptHeadCode.Text))
            End If
        End If
        fn.Close()
    End Sub

    Private Sub txtFormTypeCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptHeadCode.TextChanged
        If byteOperation <> GC__DISPLAY And Me.Visible Then
            ' Searches column 5, the code column, as the user types.
            MSHGridFind(Grid, txtReceiptHeadCode.Text, 5)
        End If
    End Sub

    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Enter Then
            Call SaveData()
            Exit Sub
        End If
        ' GetDigit screens the key for an unsigned decimal value; a KeyAscii of zero afterwards
        ' suppresses the key below.
        GetDigit(txtAmount.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii
        ' Keys.D1 is 49, the character code of "1", so typing 1 on a row loads that row's code
        ' from column 5 in modify mode.
        If KeyAscii = Keys.D1 Then
            byteOperation = GC__MODIFY
            Call PrintData(Grid.get_TextMatrix(Grid.Row, 5))
            Exit Sub
        End If
    End Sub

    Private Sub ExitPoint()
        txtReceiptHeadCode.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every P_ReceiptHead row in code order. GetString and GetDouble need
    ''' all four columns to be non-null.
    ''' </summary>
    Private Sub FillGrid()
        Dim MY_GRIDCOMM As OleDbCommand
        Dim MY_GRIDREADER As OleDbDataReader
        Dim I As Integer
        Dim fn As New OleDb.OleDbConnection
        fn.ConnectionString = ConString
        fn.Open()

        MY_GRIDCOMM = New OleDbCommand("Select RC_Code,RC_Desc,Amount,Active From P_ReceiptHead Order by RC_Code", fn)
        MY_GRIDREADER = MY_GRIDCOMM.ExecuteReader()
        I = 1
        Grid.Clear()
        ' Columns 0 to 4 have empty headings and get zero width below, so only code, description,
        ' right-aligned amount and active are visible.
        Grid.FormatString = "|||||<Receipt Head Code|<Receipt Head Description|>Fixed Amount|<Active"
        Grid.Rows = 2
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 1000)
        Grid.set_ColWidth(6, 3600)
        Grid.set_ColWidth(7, 1600)
        Grid.set_ColWidth(8, 900)

        Do While MY_GRIDREADER.Read()
            Grid.Col = 5
            Grid.Row = I
            Grid.Text = MY_GRIDREADER.GetString(0)
            Grid.Col = 6
            Grid.Row = I
            Grid.Text = MY_GRIDREADER.GetString(1)
            Grid.Col = 7
            Grid.Row = I
            Grid.Text = FormatNum(MY_GRIDREADER.GetDouble(2), 2)
            Grid.Col = 8
            Grid.Row = I
            ' Only a stored "Y" shows as "Yes"; any other value shows as "No".
            Grid.Text = IIf(Trim(MY_GRIDREADER.GetString(3)) = "Y", "Yes", "No")
            Grid.Rows = Grid.Rows + 1
            I = I + 1
        Loop
        Grid.Rows = Grid.Rows - 1
        ' Selects the whole first data row when there is one.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        fn.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order before anything is written: permission, blank code, duplicate code on
    ''' add, blank description, references on delete, then user confirmation.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new receipt head.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify receipt head.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete receipt head.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim SaveComm As OleDbCommand
        Dim FormTypeCodeComm As OleDbCommand
        Dim SaveTrans As OleDbTransaction
        Dim ERR_DESC As Exception
        Dim fn As New OleDb.OleDbConnection
        fn.ConnectionString = ConString
        fn.Open()
        If Trim(txtReceiptHeadCode.Text) = "" Then
            MsgBox("Form Type Code Should Not Be Blank", MsgBoxStyle.Critical)
            txtReceiptHeadCode.Focus()

            fn.Close()
            Exit Sub
        End If
        FormTypeCodeComm = New OleDbCommand("Select RC_Code From P_ReceiptHead Where RC_Code=?", fn)
        FormTypeCodeComm.Parameters.Add(New OleDbParameter("@RC_Code", Trim(txtReceiptHeadCode.Text)))
        ' The duplicate test applies only to add-new; for modify and delete the code is expected
        ' to exist.
        If FormTypeCodeComm.ExecuteScalar = Trim(txtReceiptHeadCode.Text) And byteOperation = GC__ADDNEW Then
            MsgBox("Receipt Head Code Already Exists.")
            txtReceiptHeadCode.Focus()
            FormTypeCodeComm = Nothing
            fn.Close()
            Exit Sub
        Else
            FormTypeCodeComm = Nothing
        End If
        If Trim(txtReceiptHeadDescription.Text) = "" Then
            MsgBox("Receipt Head Description Should Not be Blank", MsgBoxStyle.Critical)
            txtReceiptHeadDescription.Focus()

            fn.Close()
            Exit Sub
        End If

        ' AndAlso limits the voucher-detail lookup to deletes; a code used in
        ' P_ReceiptVoucherDetails cannot be deleted.
        If byteOperation = GC__DELETE AndAlso _
        IsExistStrValue("P_ReceiptVoucherDetails", "RC_Code", Trim(txtReceiptHeadCode.Text)) Then
            MsgBox("Deletion Ristricted...! ", MsgBoxStyle.Critical)
            fn.Close()
            Exit Sub
        End If

        ' ShowQuit sets MYQUIT, and only YES writes to the database.
        Call ShowQuit(byteOperation)
        If MYQUIT = YES Then
            SaveTrans = fn.BeginTransaction()
            Try
                If byteOperation = GC__ADDNEW Then
                    ' OLE DB parameters are bound by position, so the Add order must match the ?
                    ' placeholders; the names are not used for matching.
                    SaveComm = New OleDbCommand("Insert Into P_ReceiptHead (RC_Code,RC_Desc,Amount,Active) Values(?,?,?,?)", fn)
                    SaveComm.Parameters.Add(New OleDbParameter("@RC_Code", Trim(txtReceiptHeadCode.Text)))
                    SaveComm.Parameters.Add(New OleDbParameter("@RC_Desc", Trim(txtReceiptHeadDescription.Text)))
                    ' The amount is passed as the raw text from the box.
                    SaveComm.Parameters.Add(New OleDbParameter("@Amount", txtAmount.Text))
                    SaveComm.Parameters.Add(New OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    SaveComm.Transaction = SaveTrans
                    SaveComm.ExecuteNonQuery()
                ElseIf byteOperation = GC__MODIFY Then
                    ' RC_Code is added last here because its placeholder comes last, in the WHERE
                    ' clause.
                    SaveComm = New OleDbCommand("Update P_ReceiptHead Set  RC_Desc=?,Amount=?,Active=? Where RC_Code=?", fn)
                    SaveComm.Parameters.Add(New OleDbParameter("@RC_Desc", Trim(txtReceiptHeadDescription.Text)))
                    SaveComm.Parameters.Add(New OleDbParameter("@Amount", txtAmount.Text))
                    SaveComm.Parameters.Add(New OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    SaveComm.Parameters.Add(New OleDbParameter("@RC_Code", Trim(txtReceiptHeadCode.Text)))
                    SaveComm.Transaction = SaveTrans
                    SaveComm.ExecuteNonQuery()
                ElseIf byteOperation = GC__DELETE Then
                    SaveComm = New OleDbCommand("Delete From P_ReceiptHead Where RC_Code=?", fn)
                    SaveComm.Parameters.Add(New OleDbParameter("@RC_Code", Trim(txtReceiptHeadCode.Text)))
                    SaveComm.Transaction = SaveTrans
                    SaveComm.ExecuteNonQuery()
                End If
                SaveTrans.Commit()
                fn.Close()
            Catch ERR_DESC
                MsgBox(ERR_DESC.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' The rollback undoes a partial write. The form is still closed and reopened for a
                ' fresh entry after the error.
                Call SaveTrans.Rollback()
                fn.Close()
            End Try
            Me.Close()
            ShowReceiptHeadCreation(GC__ADDNEW)
        ElseIf byteOperation = GC__DELETE Then
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
        End If
    End Sub

    ''' <summary>
    ''' Requires Display permission. In add-new mode it only opens and closes the connection.
    ''' Otherwise it fills the fields from the matching row and locks the code box, so the key of a
    ''' loaded record cannot be edited.
    ''' </summary>
    Private Sub PrintData(ByVal strRCCode As String)
        If Perm.Display <> "Y" Then MsgBox("You are not authorised to display the details of receipt head.", MsgBoxStyle.Information) : Exit Sub
        Dim SupplierCodeReader As OleDbDataReader
        Dim SupplierCodeComm As OleDbCommand
        Dim fn As New OleDb.OleDbConnection

        fn.ConnectionString = ConString
        fn.Open()

        If byteOperation <> GC__ADDNEW Then
            If byteOperation = GC__MODIFY Then
                txtOperation.Text = "MODIFY"
            End If
            SupplierCodeComm = New OleDbCommand("Select RC_Code,RC_Desc,Amount,Active From P_ReceiptHead Where RC_Code=?", fn)
            SupplierCodeComm.Parameters.Add(New OleDbParameter("@RC_Code", Trim(strRCCode)))
            SupplierCodeReader = SupplierCodeComm.ExecuteReader()
            If SupplierCodeReader.Read Then
                txtReceiptHeadCode.Text = SupplierCodeReader.GetString(0)
                txtReceiptHeadDescription.Text = Trim(SupplierCodeReader.GetString(1))
                ' The Double is converted to text without fixed decimals, unlike the two-place
                ' format in the grid.
                txtAmount.Text = SupplierCodeReader.GetDouble(2)
                cmbYesNo.Text = IIf(Trim(SupplierCodeReader.GetString(3)) = "Y", "Yes", "No")
            End If
            txtReceiptHeadCode.Enabled = False
        End If
        fn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Call ExitPoint()
    End Sub

End Class
