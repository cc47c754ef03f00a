' Maintains the P_Category table of student categories (name, sequence number, active flag)
' through add, modify and delete operations on one form. ByteOperation holds the current mode: the
' caller sets it before Load, and grid keys 1, 2 and 3, Ctrl+D, and leaving the name box on an
' existing name all change it. FillGrid lists every category, PrintData copies one row into the
' edit controls, and SaveData writes according to the mode. After a confirmed save the form closes
' and reopens in add mode. Each method opens and closes its own OleDb connection.
Imports System.Data.OleDb
Public Class frmCategory
    Public ByteOperation As Byte
    ''' <summary>
    ''' SaveData compares its AddNew, Modify and Delete flags with "Y" to allow each kind of write.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(100)

    Private Sub frmCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Add New Student's Category"
        End If
        cmbYesNo.Text = "Yes"
        FillGrid()
    End Sub

    Private Sub frmCategory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim keyvalue As Short = Asc(e.KeyChar)
        If keyvalue = vbKeyEscape Then
            ExitPoint()
        ElseIf keyvalue = vbKeyReturn And Not Me.ActiveControl.Name = txtSeqNo.Name Then
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(keyvalue)
        If keyvalue = 0 Then e.Handled = True
    End Sub

    Private Sub frmCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim keyCode As Short = e.KeyCode
        ' Integer division moves the modifier bits down. For Ctrl+S, KeyData is &H20053, so Shift
        ' becomes 2. A value of exactly 2 means Ctrl alone, and Ctrl+Shift gives 3.
        Dim Shift As Short = e.KeyData \ &H10000
        If keyCode = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If
        If keyCode = Keys.S And Shift = 2 Then
            SaveData()
        ElseIf keyCode = Keys.D And Shift = 2 And ByteOperation <> GC__ADDNEW Then
            ByteOperation = GC__DELETE
            SaveData()
        End If
    End Sub

    Private Sub txtCategoryName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCategoryName.KeyDown
        ' The check on Me.Visible stops the grid from moving while the form is still loading.
        If ByteOperation <> GC__DISPLAY And Me.Visible Then
            CommonLibrary.MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub

    Private Sub txtCategoryName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategoryName.LostFocus
        Dim DbCon As New OleDbConnection, cmd As OleDb.OleDbCommand
        DbCon.ConnectionString = DatabaseLibrary.ConString
        DbCon.open()
        cmd = New OleDbCommand("Select CategoryName From P_Category Where CategoryName=?", DbCon)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@CategoryName", Trim(txtCategoryName.Text)))
        ' ExecuteScalar returns Nothing when there is no match, and Trim turns that into "", so
        ' only an exact existing name switches to modify and loads that row.
        If Trim(txtCategoryName.Text) <> "" AndAlso Trim(cmd.ExecuteScalar) = Trim(txtCategoryName.Text) Then
            ByteOperation = GC__MODIFY
            PrintData(Trim(txtCategoryName.Text))
        End If
        DbCon.Close()
    End Sub

    Private Sub txtCategoryName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCategoryName.TextChanged
        If ByteOperation <> GC__DISPLAY And Me.Visible Then
            ' Column 5 is the visible category-name column that FillGrid fills.
            CommonLibrary.MSHGridFind(Grid, txtCategoryName.Text, 5)
        End If
    End Sub

    Private Sub txtSeqNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeqNo.KeyPress
        Dim keyvalue As Short = Asc(e.KeyChar)
        If keyvalue = vbKeyReturn Then
            SaveData()
        Else
            ' GetDigit may change keyvalue. A value of 0 afterwards means the key is rejected and
            ' marked handled.
            CommonLibrary.GetDigit(txtSeqNo.Text, keyvalue, CommonLibrary.Mode.Unsignedint)
            e.KeyChar = Chr(keyvalue)
            If keyvalue = 0 Then e.Handled = True
        End If
    End Sub
    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii
        ' Keys.D1 is 49, which is Asc("1"), so typing the digit 1 on the grid row selects modify.
        If KeyAscii = Keys.D1 Then
            ByteOperation = GC__MODIFY
            PrintData(Grid.TextMatrix(Grid.Row, 5))
        ElseIf KeyAscii = Keys.D2 Then
            ByteOperation = GC__ADDNEW
            lblHeading.Text = "Add New Student's Category"
            txtCategoryName.Enabled = True
            txtCategoryName.Text = ""
            txtSeqNo.Text = ""
            ' In add mode PrintData does no lookup, so this call only opens and closes a
            ' connection.
            PrintData(vbNullString)
        ElseIf KeyAscii = Keys.D3 Then
            ByteOperation = GC__DELETE
            ' Delete mode loads the row without changing the heading. The user then confirms with
            ' Ctrl+D or Enter in the sequence box.
            PrintData(Grid.TextMatrix(Grid.Row, 5))
        End If
    End Sub
    Private Sub ExitPoint()
        txtCategoryName.Text = ""
        Close()
    End Sub

    Private Sub FillGrid()
        Dim DbCon As New OleDbConnection, Cmd As OleDb.OleDbCommand, DbRead As OleDb.OleDbDataReader, Cnt As Integer
        DbCon.ConnectionString = DatabaseLibrary.ConString
        DbCon.open()
        Cmd = New OleDbCommand("Select CategoryName,SeqNo,Active From P_Category Order by CategoryName", DbCon)
        DbRead = Cmd.ExecuteReader
        Cnt = 1
        Grid.Clear()
        ' Five empty headings create columns 0 to 4, which are then hidden with zero width. The
        ' data goes in columns 5 to 7.
        Grid.FormatString = "|||||<Category Name|<Seq.No.|<Active"
        ' The grid starts with the header row plus one blank row. Each record fills the blank row
        ' and adds another, and the spare row is removed after the loop. With 3 records the count
        ' goes 2 to 5 to 4.
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 2700
        Grid.ColWidth(6) = 1200
        Grid.ColWidth(7) = 1200
        While DbRead.Read()
            Grid.Col = 5
            Grid.Row = Cnt
            Grid.Text = DbRead.GetString(0)
            Grid.Col = 6
            Grid.Row = Cnt
            ' SeqNo is read as a byte, so the stored values must fit in 0 to 255.
            Grid.Text = DbRead.GetByte(1)
            Grid.Col = 7
            Grid.Row = Cnt
            Grid.Text = IIf(Trim(DbRead.GetString(2)) = "Y", "Yes", "No")
            Grid.Rows = Grid.Rows + 1
            Cnt += 1
        End While
        Grid.Rows = Grid.Rows - 1
        ' When at least one record exists, the first data row is selected across all columns.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        DbCon.Close()
    End Sub

    Private Sub SaveData()
        ' Permissions are checked before any connection opens. A refused delete also resets the
        ' mode to modify, so the form stays in edit state.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new category.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify category.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete category.", MsgBoxStyle.Information)
            ByteOperation = GC__MODIFY
            Exit Sub
        End If

        Dim DbCon As New OleDbConnection, Cmd As OleDb.OleDbCommand, trn As OleDbTransaction
        DbCon.ConnectionString = DatabaseLibrary.ConString
        DbCon.Open()
        If Trim(txtCategoryName.Text) = "" Then
            MsgBox("Category Name Should Not Be Blank", MsgBoxStyle.Critical)
            txtCategoryName.Focus()
            DbCon.Close()
            Exit Sub
        End If
        Cmd = New OleDbCommand("Select CategoryName From P_Category Where CategoryName=?", DbCon)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@CategoryName", Trim(txtCategoryName.Text)))
        ' This is a case-insensitive duplicate check, and it only blocks adds. A missing row gives
        ' "", which never equals the non-blank name checked above.
        If String.Compare(Trim(Cmd.ExecuteScalar), Trim(txtCategoryName.Text), True) = 0 And ByteOperation = GC__ADDNEW Then
            MsgBox("Category Already Exists.")
            txtCategoryName.Focus()
            Cmd = Nothing
            DbCon.Close()
            Exit Sub
        End If
        Cmd = Nothing

        If Trim(txtSeqNo.Text) = "" Then
            MsgBox("Sequence Number Should Not be Blank", MsgBoxStyle.Critical)
            txtSeqNo.Focus()
            DbCon.Close()
            Exit Sub
        End If

        ' Delete is blocked while P_Installment, P_DSSInfoOfStudent or P_AmountOnSubject still
        ' reference this category name.
        If ByteOperation = GC__DELETE Then
            If DatabaseLibrary.IsExistStrValue("P_Installment", "Category", Trim(txtCategoryName.Text)) = True Then
                MsgBox("Deletion Ristricted...! There are some installments have been set for this category.", MsgBoxStyle.Critical)
                DbCon.Close()
                Exit Sub
            ElseIf DatabaseLibrary.IsExistStrValue("P_DSSInfoOfStudent", "Category", Trim(txtCategoryName.Text)) = True Then
                MsgBox("Deletion Ristricted...! There are some enrollment of students of this category.", MsgBoxStyle.Critical)
                DbCon.Close()
                Exit Sub
            ElseIf DatabaseLibrary.IsExistStrValue("P_AmountOnSubject", "Category", Trim(txtCategoryName.Text)) = True Then
                MsgBox("Deletion Ristricted...! There are some amount for course have been set for this category.", MsgBoxStyle.Critical)
                DbCon.Close()
                Exit Sub
            End If
        End If

        ' ShowQuit sets MYQUIT, and only a YES answer proceeds to write.
        CommonLibrary.ShowQuit(ByteOperation)
        If CommonLibrary.MYQUIT = YES Then
            trn = DbCon.BeginTransaction()
            Try
                If ByteOperation = GC__ADDNEW Then
                    ' OleDb binds "?" placeholders by position, not by name, so the Add calls must
                    ' follow the placeholder order.
                    Cmd = New OleDbCommand("Insert Into P_Category (CategoryName,SeqNo,Active) Values(?,?,?)", DbCon)
                    Cmd.Parameters.Add(New OleDbParameter("@CategoryName", Trim(txtCategoryName.Text)))
                    Cmd.Parameters.Add(New OleDbParameter("@SeqNo", Trim(txtSeqNo.Text)))
                    Cmd.Parameters.Add(New OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    Cmd.Transaction = trn
                    Cmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then
                    ' Active is bound first here because it is the first "?" in this statement.
                    Cmd = New OleDbCommand("Update P_Category Set Active=?, SeqNo=? Where CategoryName=?", DbCon)
                    Cmd.Parameters.Add(New OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    Cmd.Parameters.Add(New OleDbParameter("@SeqNo", Trim(txtSeqNo.Text)))
                    Cmd.Parameters.Add(New OleDbParameter("@CategoryName", Trim(txtCategoryName.Text)))
                    Cmd.Transaction = trn
                    Cmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    Cmd = New OleDbCommand("Delete From P_Category Where CategoryName=?", DbCon)
                    Cmd.Parameters.Add(New OleDbParameter("@CategoryName", Trim(txtCategoryName.Text)))
                    Cmd.Transaction = trn
                    Cmd.ExecuteNonQuery()
                End If
                trn.Commit()
                DbCon.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trn.Rollback()
                DbCon.Close()
            End Try
            ' The form reopens in add mode whether the transaction committed or rolled back, which
            ' also reloads the grid.
            Me.Close()
            ModuleLinkLibrary.ShowCategoryForm(GC__ADDNEW)
        Else
            ' A cancelled delete falls back to modify so later saves don't delete.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
            DbCon.Close()
        End If
    End Sub

    Private Sub PrintData(ByVal strCategoryName As String)
        Dim DbCon As New OleDbConnection, Cmd As OleDb.OleDbCommand, DbRead As OleDb.OleDbDataReader
        DbCon.ConnectionString = DatabaseLibrary.ConString
        DbCon.Open()

        ' In add mode the controls keep whatever the caller has just set.
        If ByteOperation <> GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then
                lblHeading.Text = "Modify Student's Category"
            End If

            Cmd = New OleDbCommand("Select CategoryName,SeqNo,Active From P_Category Where CategoryName=?", DbCon)
            Cmd.Parameters.Add(New OleDbParameter("@CategoryName", Trim(strCategoryName)))
            DbRead = Cmd.ExecuteReader
            If DbRead.Read Then
                txtCategoryName.Text = DbRead.GetString(0)
                ' Trim converts the byte to its decimal string.
                txtSeqNo.Text = Trim(DbRead.GetByte(1))
                cmbYesNo.Text = IIf(Trim(DbRead.GetString(2)) = "Y", "Yes", "No")
            End If
            ' The name box is locked because the name is the key used in the Where clause of
            ' update and delete.
            txtCategoryName.Enabled = False
        End If
        DbCon.Close()
    End Sub
End Class
