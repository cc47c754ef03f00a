' Lets an operator edit each user's rights over the program's services in a grid and save them to
' the database. On load the form fills the user list, leaving out ADMIN, and fills the grid with
' each service's default rights from P_Services. Choosing a user resets the grid to those defaults
' and then lays that user's stored rows from P_ServiceAuthentication over them. Set replaces all
' of that user's stored rows inside one transaction, and Default reloads the service defaults.
' Only FillGrid decides which right cells are read-only, so it must run before MarkAuthentication
' or cmbSet_Click read that flag.
Imports System.Data.OleDb
Public Class frmServiceAuthentication
    ''' <summary>
    ''' Fills both lists, then leaves the grid, Set and Default disabled; choosing a user in cmbUser
    ''' is the only step here that enables them.
    ''' </summary>
    Private Sub frmServiceAuthentication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        cn.ConnectionString = ConString
        cn.Open()
        Me.MdiParent = MDIParent1
        ' ADMIN is excluded by the query, so it never appears in the list and its rights cannot be
        ' edited on this form.
        cmd = New OleDbCommand("Select U_ID From P_User Where Not U_ID='ADMIN'", cn)
        dr = cmd.ExecuteReader
        ' Each ID is trimmed before it is added, and that same trimmed text later becomes the U_ID
        ' parameter in every lookup and save.
        While dr.Read
            cmbUser.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing
        FillGrid()
        Grid.Enabled = False
        cmbSet.Enabled = False
        cmdDefault.Enabled = False
        cn.Close()
    End Sub
    ''' <summary>
    ''' Escape closes the form through the same path as the Exit button, and Enter is turned into a
    ''' Tab so focus moves to the next control.
    ''' </summary>
    Private Sub frmServiceAuthentication_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyCode As Short = Asc(e.KeyChar)
        If KeyCode = Keys.Escape Then
            ExitPoint()
        ElseIf KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyCode)
        ' A key code of 0 is swallowed; every other key passes through unchanged.
        If KeyCode = 0 Then e.Handled = True
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the service table. Column 0 is the Allowed checkbox, column 1 holds
    ''' the hidden ServiceNo key, column 2 the name, and columns 3 to 8 the six rights. Setting
    ''' RowCount to 0 drops old rows and their read-only flags, so each call starts clean.
    ''' </summary>
    Private Sub FillGrid()
        Dim cn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        cn.ConnectionString = ConString
        cn.Open()
        cmd = New OleDbCommand("Select DefaultPermission,ServiceNo,ServiceName,AddNew,Mod,Del,Disp,Prn,PrnDupt From P_Services Order By ServiceNo", cn)
        dr = cmd.ExecuteReader
        Dim RowNum As Integer = 0
        Grid.RowCount = 0
        Grid.Columns(0).Width = 60
        Grid.Columns(1).Visible = False
        Grid.Columns(2).Width = 300
        Grid.Columns(3).Width = 70
        Grid.Columns(4).Width = 70
        Grid.Columns(5).Width = 70
        Grid.Columns(6).Width = 70
        Grid.Columns(7).Width = 70
        Grid.Columns(8).Width = 100
        While dr.Read
            ' RowNum always equals the current row count, so each insert appends and rows keep the
            ' ServiceNo order of the query.
            Grid.Rows.Insert(RowNum)
            ' The default permission counts as granted only when the trimmed text is exactly "1";
            ' any other value leaves the box unchecked.
            If Trim(dr.GetString(0)) = "1" Then
                Grid.Item(0, RowNum).Value = True
            Else
                Grid.Item(0, RowNum).Value = False
            End If
            ' ServiceNo is read as a 16-bit integer into the hidden column, and later queries and
            ' inserts use it as the per-row key.
            Grid.Item(1, RowNum).Value = dr.GetInt16(1)
            Grid.Item(2, RowNum).Value = dr.GetString(2)
            ' Each right follows one rule: "Y" checks the box, "N" clears it, and any other value
            ' clears it and locks it. For example, " y " upper-cases and trims to "Y" and is
            ' checked, while "X" gives a locked, unchecked cell.
            If Trim(UCase(dr.GetString(3))) = "Y" Then
                Grid.Item(3, RowNum).Value = True
            ElseIf Trim(UCase(dr.GetString(3))) = "N" Then
                Grid.Item(3, RowNum).Value = False
            Else
                Grid.Item(3, RowNum).Value = False
                Grid.Item(3, RowNum).ReadOnly = True
            End If
            If Trim(UCase(dr.GetString(4))) = "Y" Then
                Grid.Item(4, RowNum).Value = True
            ElseIf Trim(UCase(dr.GetString(4))) = "N" Then
                Grid.Item(4, RowNum).Value = False
            Else
                Grid.Item(4, RowNum).Value = False
                Grid.Item(4, RowNum).ReadOnly = True
            End If
            If Trim(UCase(dr.GetString(5))) = "Y" Then
                Grid.Item(5, RowNum).Value = True
            ElseIf Trim(UCase(dr.GetString(5))) = "N" Then
                Grid.Item(5, RowNum).Value = False
            Else
                Grid.Item(5, RowNum).Value = False
                Grid.Item(5, RowNum).ReadOnly = True
            End If
            If Trim(UCase(dr.GetString(6))) = "Y" Then
                Grid.Item(6, RowNum).Value = True
            ElseIf Trim(UCase(dr.GetString(6))) = "N" Then
                Grid.Item(6, RowNum).Value = False
            Else
                Grid.Item(6, RowNum).Value = False
                Grid.Item(6, RowNum).ReadOnly = True
            End If
            If Trim(UCase(dr.GetString(7))) = "Y" Then
                Grid.Item(7, RowNum).Value = True
            ElseIf Trim(UCase(dr.GetString(7))) = "N" Then
                Grid.Item(7, RowNum).Value = False
            Else
                Grid.Item(7, RowNum).Value = False
                Grid.Item(7, RowNum).ReadOnly = True
            End If
            If Trim(UCase(dr.GetString(8))) = "Y" Then
                Grid.Item(8, RowNum).Value = True
            ElseIf Trim(UCase(dr.GetString(8))) = "N" Then
                Grid.Item(8, RowNum).Value = False
            Else
                Grid.Item(8, RowNum).Value = False
                Grid.Item(8, RowNum).ReadOnly = True
            End If
            RowNum = RowNum + 1
        End While
        cmd = Nothing
        dr = Nothing
        cn.Close()
    End Sub
    ''' <summary>
    ''' Shows the chosen user's name, then refreshes the grid for that user or disables editing when
    ''' the box text is empty.
    ''' </summary>
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim cmd As OleDbCommand
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        cmd = New OleDbCommand("Select U_Name From P_User Where U_ID=?", cn)
        cmd.Parameters.AddWithValue("@U_ID", Trim(cmbUser.Text))
        ' If no user row matches, ExecuteScalar returns Nothing and Trim turns it into an empty
        ' label.
        lblUserName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing
        If Trim(cmbUser.Text) <> "" Then
            ' The grid is reset to the service defaults, then stored rights are laid over them.
            ' A service with no stored row for this user keeps its default values.
            FillGrid()
            MarkAuthentication()
            Grid.Enabled = True
            cmbSet.Enabled = True
            cmdDefault.Enabled = True
        Else
            Grid.Enabled = False
            cmbSet.Enabled = False
            cmdDefault.Enabled = False
        End If
        cn.Close()
    End Sub
    ''' <summary>
    ''' Lays the chosen user's stored rights over the defaults already in the grid, querying once
    ''' per row by user and ServiceNo. A row with no stored record keeps its defaults.
    ''' </summary>
    Private Sub MarkAuthentication()
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        For i As Integer = 0 To Grid.RowCount - 1
            ' A new command is built for each row, and its reader is closed at the end of the
            ' loop, because an OleDb connection allows only one open reader at a time.
            cmd = New OleDbCommand("Select Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt From P_ServiceAuthentication Where U_ID=? And ServiceNo=?", cn)
            cmd.Parameters.AddWithValue("@U_ID", Trim(cmbUser.Text))
            cmd.Parameters.AddWithValue("@ServiceNo", Grid.Item(1, i).Value)
            dr = cmd.ExecuteReader
            If dr.Read Then
                ' Stored Allowed is compared to "1", which matches the 1 or 0 that cmbSet_Click
                ' writes.
                If Trim(dr.GetString(0)) = "1" Then
                    Grid.Item(0, i).Value = True
                Else
                    Grid.Item(0, i).Value = False
                End If
                ' Locked cells are forced to False whatever was stored, so the service definition
                ' wins over the user row. In an unlocked cell, a stored value other than "Y" or
                ' "N" leaves the default that FillGrid put there.
                If Grid.Item(3, i).ReadOnly = False Then
                    If Trim(UCase(dr.GetString(1))) = "Y" Then
                        Grid.Item(3, i).Value = True
                    ElseIf Trim(UCase(dr.GetString(1))) = "N" Then
                        Grid.Item(3, i).Value = False
                    End If
                Else
                    Grid.Item(3, i).Value = False
                End If
                If Grid.Item(4, i).ReadOnly = False Then
                    If Trim(UCase(dr.GetString(2))) = "Y" Then
                        Grid.Item(4, i).Value = True
                    ElseIf Trim(UCase(dr.GetString(2))) = "N" Then
                        Grid.Item(4, i).Value = False
                    End If
                Else
                    Grid.Item(4, i).Value = False
                End If
                If Grid.Item(5, i).ReadOnly = False Then
                    If Trim(UCase(dr.GetString(3))) = "Y" Then
                        Grid.Item(5, i).Value = True
                    ElseIf Trim(UCase(dr.GetString(3))) = "N" Then
                        Grid.Item(5, i).Value = False
                    End If
                Else
                    Grid.Item(5, i).Value = False
                End If
                If Grid.Item(6, i).ReadOnly = False Then
                    If Trim(UCase(dr.GetString(4))) = "Y" Then
                        Grid.Item(6, i).Value = True
                    ElseIf Trim(UCase(dr.GetString(4))) = "N" Then
                        Grid.Item(6, i).Value = False
                    End If
                Else
                    Grid.Item(6, i).Value = False
                End If
                If Grid.Item(7, i).ReadOnly = False Then
                    If Trim(UCase(dr.GetString(5))) = "Y" Then
                        Grid.Item(7, i).Value = True
                    ElseIf Trim(UCase(dr.GetString(5))) = "N" Then
                        Grid.Item(7, i).Value = False
                    End If
                Else
                    Grid.Item(7, i).Value = False
                End If
                If Grid.Item(8, i).ReadOnly = False Then
                    If Trim(UCase(dr.GetString(6))) = "Y" Then
                        Grid.Item(8, i).Value = True
                    ElseIf Trim(UCase(dr.GetString(6))) = "N" Then
                        Grid.Item(8, i).Value = False
                    End If
                Else
                    Grid.Item(8, i).Value = False
                End If
            End If
            dr.Close()
            cmd = Nothing
            dr = Nothing
        Next
        cn.Close()
    End Sub
    ''' <summary>
    ''' Saves the grid for the chosen user by deleting all of that user's rows and inserting one row
    ''' per grid row, all inside one transaction.
    ''' </summary>
    Private Sub cmbSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSet.Click
        Dim cmd As OleDbCommand
        Dim cn As Object = New OleDbConnection
        Dim tmpAdd, tmpModi, tmpDel, tmpView, tmpPrn, tmpPrnDupt As String
        cn.ConnectionString = ConString
        cn.Open()
        ' The user check runs after the connection is opened, so the connection is closed again
        ' before leaving.
        If Trim(cmbUser.Text) = "" Then
            MsgBox("Select User.", MsgBoxStyle.Critical)
            cmbUser.Focus()
            cn.Close()
            Exit Sub
        End If
        tmpAdd = ""
        tmpModi = ""
        tmpDel = ""
        tmpView = ""
        tmpPrn = ""
        tmpPrnDupt = ""
        Dim MyT As OleDbTransaction
        ' Every command on this connection must be given MyT, because OleDb rejects a command on a
        ' connection that has a pending transaction unless it is enlisted in it.
        MyT = cn.BeginTransaction
        Try
            cmd = New OleDbCommand("Delete From P_ServiceAuthentication Where U_ID=?", cn)
            cmd.Parameters.AddWithValue("@U_ID", Trim(cmbUser.Text))
            cmd.Transaction = MyT
            cmd.ExecuteNonQuery()
            ' Each right is written as a letter: a locked cell becomes "X", a checked cell "Y",
            ' and an unchecked cell "N". For example, a row with Add checked, Del locked and the
            ' rest unchecked stores AddNew "Y", Del "X", and "N" for the others. FillGrid then
            ' locks the "X" cells again when it reads the defaults.
            For i As Integer = 0 To Grid.RowCount - 1
                If Grid.Item(3, i).ReadOnly = False Then
                    If Grid.Item(3, i).Value = True Then
                        tmpAdd = "Y"
                    ElseIf Grid.Item(3, i).Value = False Then
                        tmpAdd = "N"
                    End If
                Else
                    tmpAdd = "X"
                End If
                If Grid.Item(4, i).ReadOnly = False Then
                    If Grid.Item(4, i).Value = True Then
                        tmpModi = "Y"
                    ElseIf Grid.Item(4, i).Value = False Then
                        tmpModi = "N"
                    End If
                Else
                    tmpModi = "X"
                End If
                If Grid.Item(5, i).ReadOnly = False Then
                    If Grid.Item(5, i).Value = True Then
                        tmpDel = "Y"
                    ElseIf Grid.Item(5, i).Value = False Then
                        tmpDel = "N"
                    End If
                Else
                    tmpDel = "X"
                End If
                If Grid.Item(6, i).ReadOnly = False Then
                    If Grid.Item(6, i).Value = True Then
                        tmpView = "Y"
                    ElseIf Grid.Item(6, i).Value = False Then
                        tmpView = "N"
                    End If
                Else
                    tmpView = "X"
                End If
                If Grid.Item(7, i).ReadOnly = False Then
                    If Grid.Item(7, i).Value = True Then
                        tmpPrn = "Y"
                    ElseIf Grid.Item(7, i).Value = False Then
                        tmpPrn = "N"
                    End If
                Else
                    tmpPrn = "X"
                End If
                If Grid.Item(8, i).ReadOnly = False Then
                    If Grid.Item(8, i).Value = True Then
                        tmpPrnDupt = "Y"
                    ElseIf Grid.Item(8, i).Value = False Then
                        tmpPrnDupt = "N"
                    End If
                Else
                    tmpPrnDupt = "X"
                End If
                cmd = New OleDbCommand("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt)  Values(?,?,?,?,?,?,?,?,?) ", cn)
                cmd.Parameters.AddWithValue("@ServiceNo", Grid.Item(1, i).Value)
                cmd.Parameters.AddWithValue("@U_ID", Trim(cmbUser.Text))
                ' Allowed is written as the number 1 or 0; MarkAuthentication reads it back as
                ' text and compares it to "1".
                cmd.Parameters.AddWithValue("@Allowed", IIf(Grid.Item(0, i).Value = True, 1, 0))
                cmd.Parameters.AddWithValue("@AddNew", Trim(tmpAdd))
                cmd.Parameters.AddWithValue("@Mod", Trim(tmpModi))
                cmd.Parameters.AddWithValue("@Del", Trim(tmpDel))
                cmd.Parameters.AddWithValue("@Disp", Trim(tmpView))
                cmd.Parameters.AddWithValue("@Prn", Trim(tmpPrn))
                cmd.Parameters.AddWithValue("@PrnDupt", Trim(tmpPrnDupt))
                cmd.Transaction = MyT
                cmd.ExecuteNonQuery()
            Next
            ' The delete and all inserts become visible together. Set is disabled until another
            ' user is chosen or Default is clicked.
            MyT.Commit()
            cn.Close()
            cmbSet.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            MyT.Rollback()
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the service defaults, dropping unsaved edits and the user's stored overlay, and
    ''' enables Set so those defaults can be saved for the selected user.
    ''' </summary>
    Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
        FillGrid()
        cmdDefault.Enabled = False
        cmbSet.Enabled = True
    End Sub
    ''' <summary>
    ''' Closes the form the same way Escape does.
    ''' </summary>
    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub
End Class
