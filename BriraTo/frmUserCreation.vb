Option Strict Off
Option Explicit On
''' <summary>
''' Maintains the P_User table from one form: the grid lists every user, and entering an existing
''' user ID or pressing 1 on a grid row loads that user for editing, while in add-new mode an unused
''' ID is inserted as a new user. ByteOperation is the mode shared by loading, lookup, the keyboard
''' shortcuts and SaveData, and each of them can read or change it. SaveData validates the fields
''' and asks for confirmation through ShowQuit. It then writes every change for the current mode
''' inside one transaction, closes the form and calls ShowUserCreationForm with GC__ADDNEW.
''' </summary>
Public Class frmUserCreation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' It is compared against the GC__ constants. txtUserID_LostFocus, Grid_KeyPressEvent and the
    ''' Ctrl+D shortcut reassign it after the form opens, so SaveData always acts on whichever value
    ''' was set last.
    ''' </summary>
    Public ByteOperation As Byte      '1 = New, 2 = Change, 3 = Delete

    Private Sub frmUserCreation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        ' Only add-new mode gets its heading here; PrintData sets the alteration heading when a
        ' record is loaded in modify mode.
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "User Creation"
        End If

        cmbGroup.Items.Add("Operator")
        cmbGroup.Items.Add("Admin")
        ' These defaults map to the codes SaveData stores: any group text other than "Admin"
        ' becomes "O", and "Yes" becomes "Y".
        cmbGroup.Text = "Operator"
        cmbYesNo.Text = "Yes"

        FillGrid()
    End Sub

    Private Sub frmUserCreation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Asc of the typed character equals the Keys value for Escape (27) and Enter (13), so
        ' those keys can be compared directly against the character code.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> txtRetypePassword.Name Then
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmUserCreation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so dividing by 65536 leaves 1 for
        ' Shift, 2 for Control and 4 for Alt. For example, Ctrl+S gives 0x20053, which becomes 2,
        ' so the checks below fire only for Control with no other modifier.
        Dim Shift As Short = e.KeyData \ 65536

        If KeyCode = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If

        If KeyCode = Keys.S And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 And ByteOperation <> GC__ADDNEW Then
            ByteOperation = GC__DELETE
            SaveData()
        End If
    End Sub

    Private Sub txtUserID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserID.TextChanged
        ' The Visible check keeps text set before the form is shown from running a search. Column
        ' 5 is the column where FillGrid writes user IDs.
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then
            MSHGridFind(Grid, txtUserID.Text, 5)
        End If
    End Sub

    Private Sub txtUserID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then
            MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub

    Private Sub txtUserID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserID.LostFocus
        Dim MyDS As OleDb.OleDbCommand
        Dim Cn As Object = New OleDb.OleDbConnection
        Cn.ConnectionString = ConString
        Cn.open()

        ' IDs are compared in upper case. When no row matches, ExecuteScalar returns Nothing, Trim
        ' turns that into "", and the non-blank test stops an empty ID from matching.
        txtUserID.Text = UCase(txtUserID.Text)
        MyDS = New OleDb.OleDbCommand("Select U_ID From P_User Where U_ID=?", Cn)
        MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))

        If Trim(MyDS.ExecuteScalar) = Trim(txtUserID.Text) And Trim(txtUserID.Text) <> "" Then
            ' An ID that already exists switches the form from add to edit, and PrintData then
            ' locks the ID box.
            ByteOperation = GC__MODIFY
            PrintData(Trim(txtUserID.Text))
        End If

        Cn.Close()
    End Sub

    Private Sub txtUserName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.LostFocus
        txtUserName.Text = ProperText(txtUserName.Text)
    End Sub

    Private Sub txtRetypePassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetypePassword.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = Keys.Enter Then
            SaveData()
        End If
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii

        ' Keys.D1 is 49, the code of the character '1', so typing 1 on a row loads the user whose
        ' ID is in hidden-offset column 5 of that row.
        If KeyAscii = Keys.D1 Then
            ByteOperation = GC__MODIFY
            PrintData(Grid.get_TextMatrix(Grid.Row, 5))
        End If
    End Sub

    Private Sub ExitPoint()
        ' With the ID emptied, a LostFocus raised while closing fails the non-blank check in
        ' txtUserID_LostFocus and loads nothing.
        txtUserID.Text = ""
        Me.Close()
    End Sub

    Private Sub FillGrid()
        Dim MyDS As OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader
        Dim i As Integer
        Dim Cn As Object = New OleDb.OleDbConnection

        Cn.ConnectionString = ConString
        Cn.open()

        MyDS = New OleDb.OleDbCommand("Select U_ID,U_Name,U_Type From P_User Order by U_ID", Cn)
        DR = MyDS.ExecuteReader

        i = 1

        Grid.Clear()
        ' Five empty headers come before the three titles, giving eight columns. Columns 0 to 4
        ' are then set to zero width, so the visible data lives in columns 5, 6 and 7.
        Grid.FormatString = "|||||" & "<User ID   |" & "<User Name    |" & "<User Group"
        ' The grid starts with the header plus one spare row. Each record fills the spare row and
        ' adds another, and the extra row is removed after the loop.
        Grid.Rows = 2
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 800)
        Grid.set_ColWidth(6, 3000)
        Grid.set_ColWidth(7, 2200)

        While DR.Read
            Grid.Col = 5
            Grid.Row = i
            Grid.Text = DR.GetString(0)

            Grid.Col = 6
            Grid.Row = i
            Grid.Text = DR.GetString(1)

            Grid.Col = 7
            Grid.Row = i
            ' Only "O" maps to Operator; any other stored type is shown as Admin.
            Grid.Text = IIf(DR.GetString(2) = "O", "Operator", "Admin")

            Grid.Rows = Grid.Rows + 1
            i = i + 1
        End While
        ' The trailing spare row is dropped here. For example, three users take Rows from 2 to 5,
        ' which becomes 4: the header plus three data rows. With no users Rows drops to 1 and the
        ' selection below is skipped.
        Grid.Rows = Grid.Rows - 1
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If

        Cn.close()
    End Sub

    Private Sub SaveData()
        Dim Cn As Object = New OleDb.OleDbConnection
        Dim MyDS, LoadDS As OleDb.OleDbCommand
        Dim MyDR As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.open()

        If Trim(txtUserID.Text) = "" Then
            MsgBox("User ID Should Not be Blank", MsgBoxStyle.Critical)
            txtUserID.Focus()
            Cn.Close()
            Exit Sub
        Else
            MyDS = New OleDb.OleDbCommand("Select U_ID From P_User Where U_ID=?", Cn)
            MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))
            ' A matching ID is rejected only when adding; in modify or delete mode the match is
            ' the record being edited.
            If Trim(MyDS.ExecuteScalar) = Trim(txtUserID.Text) And ByteOperation = GC__ADDNEW Then
                MsgBox("User ID Already Exists.", MsgBoxStyle.Critical)
                txtUserID.Focus()
                MyDS = Nothing
                Cn.Close()
                Exit Sub
            Else
                MyDS = Nothing
            End If
        End If

        If Trim(txtUserName.Text) = "" Then
            MsgBox("User Name Should Not be Blank", MsgBoxStyle.Critical)
            Cn.Close()
            txtUserName.Focus()
            Exit Sub
        ElseIf Trim(txtNewPassword.Text) = "" Then
            MsgBox("User Must Have Password.", MsgBoxStyle.Critical)
            txtNewPassword.Focus()
            Cn.close()
            Exit Sub
        ElseIf Trim(txtNewPassword.Text) <> Trim(txtRetypePassword.Text) Then
            MsgBox("Password Mismatch.", MsgBoxStyle.Critical)
            txtNewPassword.Focus()
            Cn.close()
            Exit Sub
        ElseIf ByteOperation = GC__DELETE Then
            ' The current user, the ADMIN account and any user referenced by UserCode in the six
            ' voucher and certificate tables below can never be deleted. The first check that
            ' matches ends the save.
            If Trim(txtUserID.Text) = G__CURRENT_UID Then
                MsgBox("Deletion Ristricted...! You Are Current User.", MsgBoxStyle.Critical)
                Cn.close()
                Exit Sub
            ElseIf Trim(txtUserID.Text) = "ADMIN" Then
                MsgBox("Deletion Ristricted...! This Is The Supper Administrator.", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            ElseIf IsExistStrValue("P_FeeVoucher", "UserCode", Trim(txtUserID.Text)) = True Then
                MsgBox("Deletion Ristricted...! User has done some fee voucher entry.", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            ElseIf IsExistStrValue("P_ReceiptVoucher", "UserCode", Trim(txtUserID.Text)) = True Then
                MsgBox("Deletion Ristricted...! User has done some receipt voucher entry.", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            ElseIf IsExistStrValue("P_FormSale", "UserCode", Trim(txtUserID.Text)) = True Then
                MsgBox("Deletion Ristricted...! User has done some form sale entry.", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            ElseIf IsExistStrValue("P_RefundVoucher", "UserCode", Trim(txtUserID.Text)) = True Then
                MsgBox("Deletion Ristricted...! User has done some refund voucher entry.", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            ElseIf IsExistStrValue("P_TransferCertificate", "UserCode", Trim(txtUserID.Text)) = True Then
                MsgBox("Deletion Ristricted...! User has done some transfer certificate entry.", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            ElseIf IsExistStrValue("P_CharacterCertificate", "UserCode", Trim(txtUserID.Text)) = True Then
                MsgBox("Deletion Ristricted...! User has done some character certificate entry.", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            End If
        End If

        ShowQuit(ByteOperation)

        ' Nothing is written unless MYQUIT equals YES after ShowQuit.
        If MYQUIT = YES Then
            ' All writes go through Trans1 on Cn. Trans2 belongs to G__CONNECTIONtmp, whose reader
            ' over ADMIN's setup rows can stay open while the inserts run on Cn.
            Dim Trans1 As OleDb.OleDbTransaction = Cn.BeginTransaction
            G__CONNECTIONtmp.Open()
            Dim Trans2 As OleDb.OleDbTransaction = G__CONNECTIONtmp.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    MyDS = New OleDb.OleDbCommand("Insert Into P_User (U_ID,U_Name,U_Type,Password,Active) " & _
                            "Values(?,?,?,?,?)", Cn)
                    MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))
                    MyDS.Parameters.AddWithValue("?", txtUserName.Text)
                    MyDS.Parameters.AddWithValue("?", IIf(cmbGroup.Text = "Admin", "A", "O"))
                    MyDS.Parameters.AddWithValue("?", Encrypt_v1(txtNewPassword.Text))
                    MyDS.Parameters.AddWithValue("?", IIf(cmbYesNo.Text = "Yes", "Y", "N"))
                    MyDS.Transaction = Trans1
                    MyDS.ExecuteNonQuery()

                    ' The new user gets one permission row for each P_Services row, with Allowed
                    ' taken from that service's DefaultPermission.
                    MyDS = New OleDb.OleDbCommand("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) " & _
                        " Select ServiceNo,?,DefaultPermission,AddNew,Mod,Del,Disp,Prn,PrnDupt From P_Services", Cn)
                    MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))
                    MyDS.Transaction = Trans1
                    MyDS.ExecuteNonQuery()

                    ' The new user inherits a copy of every P_EnvironmentSetup row held by ADMIN,
                    ' stored under the new ID.
                    LoadDS = New OleDb.OleDbCommand("Select U_ID,FieldDetail,FieldValue From P_EnvironmentSetup Where U_ID='ADMIN'", G__CONNECTIONtmp)
                    LoadDS.Transaction = Trans2
                    MyDR = LoadDS.ExecuteReader

                    While MyDR.Read
                        MyDS = New OleDb.OleDbCommand("Insert Into P_EnvironmentSetup (U_ID,FieldDetail,FieldValue) " & _
                        "Values(?,?,?)", Cn)
                        MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))
                        MyDS.Parameters.AddWithValue("?", Trim(MyDR.GetString(1)))
                        MyDS.Parameters.AddWithValue("?", Trim(MyDR.GetString(2)))
                        MyDS.Transaction = Trans1
                        MyDS.ExecuteNonQuery()
                        MyDS = Nothing
                    End While
                    MyDR = Nothing
                    LoadDS = Nothing

                ElseIf ByteOperation = GC__MODIFY Then
                    ' All columns are rewritten, and the password is encrypted again from the text
                    ' box, so an unchanged password round-trips through Decrypt_v1 and Encrypt_v1.
                    MyDS = New OleDb.OleDbCommand("Update P_User Set U_ID=?, U_Name=?, U_Type=?,Password=?, Active=? Where U_ID=?", Cn)
                    MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))
                    MyDS.Parameters.AddWithValue("?", txtUserName.Text)
                    MyDS.Parameters.AddWithValue("?", IIf(cmbGroup.Text = "Admin", "A", "O"))
                    MyDS.Parameters.AddWithValue("?", Encrypt_v1(txtNewPassword.Text))
                    MyDS.Parameters.AddWithValue("?", IIf(cmbYesNo.Text = "Yes", "Y", "N"))
                    MyDS.Parameters.AddWithValue("?", txtUserID.Text)
                    MyDS.Transaction = Trans1
                    MyDS.ExecuteNonQuery()

                ElseIf ByteOperation = GC__DELETE Then
                    ' The user row, its permission rows and its environment rows are removed
                    ' together, so a rollback keeps all three tables consistent.
                    MyDS = New OleDb.OleDbCommand("Delete From P_User Where U_ID=?", Cn)
                    MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))
                    MyDS.Transaction = Trans1
                    MyDS.ExecuteNonQuery()
                    MyDS = New OleDb.OleDbCommand("Delete From P_ServiceAuthentication Where U_ID=?", Cn)
                    MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))
                    MyDS.Transaction = Trans1
                    MyDS.ExecuteNonQuery()

                    MyDS = New OleDb.OleDbCommand("Delete From P_EnvironmentSetup Where U_ID=?", Cn)
                    MyDS.Parameters.AddWithValue("?", Trim(txtUserID.Text))
                    MyDS.Transaction = Trans1
                    MyDS.ExecuteNonQuery()
                End If

                ' Trans1 commits before Trans2. If anything in the block throws, the catch rolls
                ' back both transactions and closes both connections.
                Trans1.Commit()
                Trans2.Commit()
                G__CONNECTIONtmp.Close()
                Cn.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Trans1.Rollback()
                Trans2.Rollback()
                Cn.Close()
                G__CONNECTIONtmp.Close()
            End Try
            Me.Close()
            ' The form closes even when the transaction was rolled back.
            ShowUserCreationForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' Declining the prompt after Ctrl+D restores modify mode, so the loaded user can still
            ' be edited.
            ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub PrintData(ByVal UID As String)
        Dim Cn As Object = New OleDb.OleDbConnection
        Dim MyDs As OleDb.OleDbCommand
        Dim MyDR As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.open()

        ' In add-new mode nothing is loaded. Otherwise the matched record replaces the field
        ' values, and if several rows came back the last one read would win.
        If ByteOperation <> GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then
                lblHeading.Text = "User Alteration"
            End If
            MyDs = New OleDb.OleDbCommand("Select U_ID,U_Name,U_Type,Password,Active From P_User Where U_ID=?", Cn)
            MyDs.Parameters.AddWithValue("?", UID)
            MyDR = MyDs.ExecuteReader
            While MyDR.Read
                txtUserID.Text = Trim(MyDR.GetString(0))
                txtUserName.Text = Trim(MyDR.GetString(1))
                cmbGroup.Text = IIf(MyDR.GetString(2) = "O", "Operator", "Admin")
                ' Both password boxes receive the same decrypted text, which lets SaveData's
                ' mismatch check pass when the user changes nothing.
                txtNewPassword.Text = Trim(Decrypt_v1(MyDR.GetString(3)))
                txtRetypePassword.Text = Trim(Decrypt_v1(MyDR.GetString(3)))
                cmbYesNo.Text = IIf(Trim(MyDR.GetString(4)) = "Y", "Yes", "No")
            End While
            ' The ID box is locked even when no row matched, so the key used by the update cannot
            ' be edited after a lookup.
            txtUserID.Enabled = False
        End If
        Cn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub
End Class
