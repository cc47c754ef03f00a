Option Explicit On
Imports System.Data.SqlClient
Imports DatabaseLibrary
Imports CommonLibrary
Imports ModuleLinkLibrary
Imports System.Data.OleDb
Public Class frmLTHeads
    Public ByteOperation As Byte '/NOTE : In ByteOperation 1 For Add New , 2 For Update, 3 For Delete and 5 for Search
    Dim Perm As New PermissionOnCCC(1000)
    Private Sub frmLTHeads_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Add New Transaction Head"
        End If
        ' A new head defaults to active.
        cmbYesNo.Text = "Yes"
        FillGrid()
    End Sub
    Private Sub frmLTHeads_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAsc As Short = Asc(e.KeyChar)
        If KeyAsc = Keys.Escape Then '/NOTE : In this Case KeyAsc=27 = ESCAPE KEY PRESSED
            ExitPoint()
        ElseIf KeyAsc = Keys.Enter And Me.ActiveControl.Name <> txtSeqNo.Name Then
            SendKeys.Send("{TAB}") 'Go to Next Control if User Pressed Enter KEY i.e in this case KeyAsc=13
        End If
        e.KeyChar = Chr(KeyAsc)
        If KeyAsc = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmLTHeads_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '/NOTE : In this Case keycode=40=Down Arrow
        '/NOTE : In this Case KeyShiftCheck=1 For Shift Key
        '/NOTE : In this Case KeyShiftCheck=2 For CTRL Key
        '/NOTE : In this Case KeyShiftCheck=4 For ALT Key
        Dim KeyCode As Short = e.KeyCode
        ' Modifier bits sit above the key code, so dividing by &H10000 leaves 1 for Shift, 2 for
        ' Ctrl and 4 for Alt. Ctrl+S gives KeyData &H20053, which becomes 2; Ctrl+Shift+S becomes
        ' 3 and does not match.
        Dim KeyShiftCheck As Short = e.KeyData \ &H10000
        If KeyCode = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If
        If KeyCode = Keys.S And KeyShiftCheck = 2 Then 'Ctrl+Save )
            '/Code to Save Data
            Call SaveData()

        ElseIf KeyCode = Keys.D And KeyShiftCheck = 2 And ByteOperation <> GC__ADDNEW Then  'Ctrl+D For Delete Record, only if Mode is Not add
            'Code to Delete Data
            ByteOperation = GC__DELETE ' Mode for DELETE Operation
            ' Delete goes through SaveData so it gets the same permission check, validation and
            ' confirmation as save.
            SaveData()
        End If
    End Sub
    Private Sub txtHeadID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHeadID.KeyDown
        ' Grid syncing is skipped in search mode and while the form is not yet visible.
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then
            CommonLibrary.MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub
    Private Sub txtHeadID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeadID.LostFocus
        Dim cn As New System.Data.OleDb.OleDbConnection 'Taking Connection For Database
        cn.ConnectionString = ConString 'Assigning Connection to our Database
        cn.Open() 'Open Connectioin
        Dim cmdCheck As New System.Data.OleDb.OleDbCommand("Select TH_ID From P_TransactionHeads Where TH_ID=?", cn)
        cmdCheck.Parameters.Add(New OleDbParameter("@TH_ID", Trim(txtHeadID.Text)))
        ' If no row matches, ExecuteScalar returns Nothing and Trim turns it into "", so it only
        ' matches when the text is not blank. Leaving the ID of an existing head switches to
        ' modify mode and loads that head.
        If Trim(txtHeadID.Text) <> "" AndAlso Trim(cmdCheck.ExecuteScalar) = Trim(txtHeadID.Text) Then
            ByteOperation = GC__MODIFY
            Call PrintData(Trim(txtHeadID.Text))
        End If
        cn.Close()
    End Sub
    Private Sub txtHeadID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeadID.TextChanged
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then 'Visible is Checked to Handle a flaw on form's loading.
            CommonLibrary.MSHGridFind(Grid, txtHeadID.Text, 5)
        End If
    End Sub
    Private Sub txtSeqNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeqNo.KeyPress
        Dim KeyAsc As Short = Asc(e.KeyChar)
        If KeyAsc = Keys.Enter Then
            Call SaveData()
        Else
            CommonLibrary.GetDigit(txtSeqNo.Text, KeyAsc, CommonLibrary.Mode.Unsignedint)
            e.KeyChar = Chr(KeyAsc)
            ' If KeyAsc is zero after the digit filter, the key is dropped.
            If KeyAsc = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAsc As Short = e.keyAscii
        If KeyAsc = Keys.D1 Then
            ByteOperation = GC__MODIFY
            ' Column 5 holds the head ID.
            Call PrintData(Grid.TextMatrix(Grid.Row, 5))
            Exit Sub
        End If
    End Sub
    Private Sub ExitPoint()
        ' With the ID emptied, a LostFocus raised while closing skips the lookup.
        txtHeadID.Text = ""
        Me.Close()
    End Sub
    Private Sub FillGrid()
        Dim cn As New System.Data.OleDb.OleDbConnection 'Taking Connection For Database
        cn.ConnectionString = ConString 'Assigning Connection to our Database
        cn.Open() 'Open Connectioin
        Dim cmdFillGird As New System.Data.OleDb.OleDbCommand("Select TH_ID,TH_Desc,SeqNo,Active From P_TransactionHeads Order by TH_ID", cn)
        Dim rdFillGrid As System.Data.OleDb.OleDbDataReader = cmdFillGird.ExecuteReader
        Dim Rctr As Integer = 1
        Grid.Clear() 'Clear Grid Value
        ' Five empty headings make columns 0 to 4, which are hidden below. Head ID is always
        ' column 5, and the grid search and key handlers rely on that.
        Grid.FormatString = "|||||<" & "Head ID" & "|<" & "Head Description" & "|<" & "Seq.No." & "|<" & "Active"
        Grid.Rows = 2 'Rows Should Be Two In MSHGrid
        '/ Hide These Columns from User
        Grid.ColWidth(0) = 0 'Hide Column
        Grid.ColWidth(1) = 0 'Hide Column
        Grid.ColWidth(2) = 0 'Hide Column
        Grid.ColWidth(3) = 0 'Hide Column
        Grid.ColWidth(4) = 0 'Hide Column
        '/ Set Width of Column Visible to User
        Grid.ColWidth(5) = 1400
        Grid.ColWidth(6) = 3000
        Grid.ColWidth(7) = 1200
        Grid.ColWidth(8) = 1000

        Do While rdFillGrid.Read
            Grid.Col = 5 'for Head ID
            Grid.Row = Rctr
            Grid.Text = rdFillGrid.GetString(0)
            Grid.Col = 6 'For Head's Description
            Grid.Row = Rctr
            Grid.Text = rdFillGrid.GetString(1)
            Grid.Col = 7 'For Head's Sequence
            Grid.Row = Rctr
            Grid.Text = rdFillGrid.GetInt16(2)
            Grid.Col = 8 'For IS Active
            Grid.Row = Rctr
            ' Any Active value other than "Y", after trimming, is shown as No.
            Grid.Text = IIf(Trim(rdFillGrid.GetString(3)) = "Y", "Yes", "No")

            Grid.Rows = Grid.Rows + 1
            Rctr = Rctr + 1
        Loop
        Grid.Rows = Grid.Rows - 1 'For less calculation of More Rows Count
        ' With no records Rows is 1 (header only), so there is no row to select.
        If Grid.Rows > 1 Then
            Grid.Row = 1 'Make First Row Active
            Grid.Col = 0 'Make First Column Active
            Grid.ColSel = Grid.Cols - 1 'Make Cursor Selection From Start to End of Columns in a Row
        End If
        cn.Close()
    End Sub
    Private Sub SaveData()
        ' Each check applies only to its own mode, and all of them run before any connection is
        ' opened.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new Ledger Transaction Head.", vbInformation)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Ledger Transaction Head.", vbInformation)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Ledger Transaction Head.", vbInformation)
            Exit Sub
        End If

        Dim cn As New OleDb.OleDbConnection 'Taking Connection For Database
        cn.ConnectionString = ConString 'Assigning Connection to our Database
        cn.Open() 'Open Connection
        If Trim(txtHeadID.Text) = "" Then '-----Head ID
            MsgBox("Head ID Should Not Be Blank", vbCritical)
            txtHeadID.Focus()
            cn.Close()
            Exit Sub
        End If
        Dim CmdCheck As New OleDb.OleDbCommand("Select TH_ID From P_TransactionHeads Where TH_ID=?", cn)
        CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(txtHeadID.Text)))
        ' The duplicate check stops only adds; in modify or delete mode the head is expected to
        ' exist.
        If CmdCheck.ExecuteScalar = Trim(txtHeadID.Text) And ByteOperation = GC__ADDNEW Then
            MsgBox("Head ID Already Exists.")
            txtHeadID.Focus()
            CmdCheck = Nothing
            cn.Close()
            Exit Sub
        End If
        CmdCheck = Nothing
        If Trim(txtHeadDescription.Text) = "" Then '------Head Description
            MsgBox("Course Description Should Not be Blank", vbCritical)
            txtHeadDescription.Focus()
            cn.Close()
            Exit Sub
        End If

        If Trim(txtSeqNo.Text) = "" Then '------ Head Sequence
            MsgBox("Sequence Number Should Not be Blank", vbCritical)
            txtSeqNo.Focus()
            cn.Close()
            Exit Sub
        End If
        If ByteOperation = GC__DELETE Then
        End If
        CommonLibrary.ShowQuit(ByteOperation)
        ' The write runs only when MYQUIT is YES after ShowQuit.
        If MYQUIT = YES Then
            Dim TransHead As OleDb.OleDbTransaction
            ' Each write runs in one transaction, so a failed statement is rolled back.
            TransHead = cn.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    CmdCheck = New OleDb.OleDbCommand("Insert Into P_TransactionHeads (TH_ID,TH_Desc,SeqNo,Active) Values(?,?,?,?)", cn)
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(txtHeadID.Text)))
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@TH_Desc", Trim(txtHeadDescription.Text)))
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@SeqNo", txtSeqNo.Text))
                    ' Active is stored as "Y" or "N"; reading treats anything but "Y" as No.
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    CmdCheck.Transaction = TransHead
                    CmdCheck.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then
                    CmdCheck = New OleDb.OleDbCommand("Update P_TransactionHeads Set TH_Desc=?, SeqNo=?, Active=? Where TH_ID=?", cn)
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@TH_Desc", Trim(txtHeadDescription.Text)))
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@SeqNo", txtSeqNo.Text))
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    ' OLE DB parameters bind by position, not by name, so TH_ID must be added last
                    ' to match the last ? in the statement.
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(txtHeadID.Text)))
                    CmdCheck.Transaction = TransHead
                    CmdCheck.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    CmdCheck = New OleDb.OleDbCommand("Delete From P_TransactionHeads Where TH_ID=?", cn)
                    CmdCheck.Parameters.Add(New OleDb.OleDbParameter("@TH_ID", Trim(txtHeadID.Text)))
                    CmdCheck.Transaction = TransHead
                    CmdCheck.ExecuteNonQuery()
                End If
                TransHead.Commit()
                cn.Close()
            Catch ex As Exception '/NOTE : Any Error During Updating Process will be collected in ex object
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", vbCritical)
                TransHead.Rollback()
                cn.Close()
            End Try
            ' The form closes whether the write committed or was rolled back.
            Me.Close()
            ShowTransactionHeadsForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' A declined delete returns to modify mode, because delete can only be started on a
            ' head that is not being added.
            ByteOperation = GC__MODIFY
        End If
    End Sub
    Private Sub PrintData(ByVal strHeadID As String)
        Dim cn As New System.Data.OleDb.OleDbConnection 'Taking Connection For Database
        cn.ConnectionString = ConString 'Assigning Connection to our Database
        cn.Open() 'Open Connectioin
        ' Add mode loads nothing into the fields.
        If ByteOperation <> GC__ADDNEW Then '/ Print Data to Fields
            '/NOTE : In this case If Condition means While Editing or Deleting a record Data it will Print to Fields.
            If ByteOperation = GC__MODIFY Then '/ Given Condition is to Change Text of Form While Editing a record Data
                lblHeading.Text = "Transaction Head Alteration"
            End If
            Dim PrintID As New System.Data.OleDb.OleDbCommand("Select TH_ID,TH_Desc,SeqNo,Active From P_TransactionHeads Where TH_ID=?", cn)
            PrintID.Parameters.Add(New OleDbParameter("@TH_ID", Trim(strHeadID)))
            Dim Print As OleDb.OleDbDataReader = PrintID.ExecuteReader
            'Retrieve and Print Data to TextBoxes 
            If Print.Read Then
                txtHeadID.Text = Print.GetString(0)
                txtHeadDescription.Text = Trim(Print.GetString(1))
                txtSeqNo.Text = Print.GetInt16(2)
                cmbYesNo.Text = IIf(Trim(Print.GetString(3)) = "Y", "Yes", "No")
            End If
            ' The ID is locked once a head is loaded, so update and delete use the loaded key.
            txtHeadID.Enabled = False
        End If
        cn.Close()
    End Sub
End Class
