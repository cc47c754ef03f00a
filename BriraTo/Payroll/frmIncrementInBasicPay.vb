' Lets the user raise basic pay for chosen employee categories by a percentage. On load, the form
' fills a grid with each distinct category from PS_Employee, all ticked. SaveData checks the
' Modify permission and a non-zero percentage, then builds one parameterised UPDATE for the ticked
' categories. It goes ahead only when MYQUIT equals YES after ShowQuit, and runs inside a
' transaction that commits or rolls back as a whole.
Imports DatabaseLibrary
Imports CommonLibrary
Imports System.Data.OleDb
Public Class frmIncrementInBasicPay
    ''' <summary>
    ''' SaveData reads its Modify flag, and only "Y" allows the update.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(830)

    Private Sub frmIncrementInBasicPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Con As New OleDbConnection
        Con.ConnectionString = DatabaseLibrary.ConString
        Con.Open()
        Me.MdiParent = MDIParent1
        Dim CMD As New OleDbCommand("Select Distinct Category From PS_Employee", Con)
        Dim Dr As OleDbDataReader
        Dr = CMD.ExecuteReader
        ' Column 0 is the tick box, and it starts True so every category is included unless
        ' unticked. Column 1 holds the category name that SaveData sends as a parameter.
        GridC.RowCount = 0
        While Dr.Read
            GridC.RowCount += 1
            GridC(0, GridC.RowCount - 1).Value = True
            GridC(1, GridC.RowCount - 1).Value = Dr.GetString(0)
        End While
        CMD = Nothing
        Dr = Nothing
        Con.Close()
    End Sub

    Private Sub frmIncrementInBasicPay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        If KeyAsc = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAsc = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' When KeyAsc has become zero, the key is swallowed instead of typed.
        e.KeyChar = Chr(KeyAsc)
        If KeyAsc = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtIncPer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncPer.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        ' GetDigit may change KeyAsc; when it leaves KeyAsc at zero, the key is swallowed below.
        Call GetDigit(txtIncPer.Text, KeyAsc, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAsc)
        If KeyAsc = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub SaveData()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to make increament in Basic Pay.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Con As New OleDbConnection
        Con.ConnectionString = DatabaseLibrary.ConString
        Con.Open()

        If Trim(txtIncPer.Text) = "" Or Val(txtIncPer.Text) = 0 Then
            MsgBox("Increment(%) Should Not be Blank Or Zero.", MsgBoxStyle.Critical)
            txtIncPer.Focus()
            Con.Close()
            Exit Sub
        End If
        Dim Str As String
        Dim Cat As String
        Dim CatList As New List(Of String)
        ' The literal first entry keeps the IN list valid when nothing is ticked, so the UPDATE
        ' matches only a category of that name.
        Str = "'NoData1'"
        Cat = ""
        For I As Integer = 0 To GridC.RowCount - 1
            If GridC(0, I).Value = True Then
                ' One placeholder is added per ticked row, in the same order as CatList, so the
                ' placeholders and parameters line up.
                Str = Str & ",?"
                CatList.Add(Trim(GridC(1, I).Value))
                If Trim(Cat) = "" Then
                    Cat = Trim(GridC(1, I).Value)
                Else
                    Cat = Cat & "/" & Trim(GridC(1, I).Value) & " "
                End If
            End If
        Next
        Call ShowQuit(GC__ADDNEW)
        If MYQUIT = YES Then
            Dim Transaction As OleDbTransaction
            Transaction = Con.BeginTransaction
            Try
                Dim CMD As OleDbCommand
                If rdbRound.Checked = True Then
                    ' The increment is a percentage of BasicPay plus GradePay and is added to
                    ' BasicPay alone. Example: BasicPay 10002, GradePay 2000, 3% gives 10002 +
                    ' 360.06 = 10362.06. Round to -1 gives 10360, Ceiling gives 10370, and the
                    ' plain branch keeps 10362.06.
                    CMD = New OleDbCommand("Update PS_Employee Set BasicPay=Round(BasicPay + (((BasicPay + GradePay) * ?)/100),-1) Where Category In(" & Str & ")", Con)
                ElseIf rdbCeiling.Checked = True Then
                    CMD = New OleDbCommand("Update PS_Employee Set BasicPay=Ceiling((BasicPay + (((BasicPay + GradePay) * ?)/100))/10)*10 Where Category In(" & Str & ")", Con)
                Else
                    CMD = New OleDbCommand("Update PS_Employee Set BasicPay=BasicPay + (((BasicPay + GradePay) * ?)/100) Where Category In(" & Str & ")", Con)
                End If
                ' OleDb binds ? parameters by position, not name. The percentage must therefore be
                ' added first for the SET clause, then the categories in CatList order for the IN
                ' list.
                CMD.Parameters.AddWithValue("@IncPer", Val(txtIncPer.Text))
                For Each CatName As String In CatList
                    CMD.Parameters.AddWithValue("@Category", CatName)
                Next

                CMD.Transaction = Transaction
                CMD.ExecuteNonQuery()
                Transaction.Commit()
                Con.Close()
            Catch xe As Exception
                MsgBox(xe.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Transaction.Rollback()
                Con.Close()
                Exit Sub
            End Try
            Me.Close()
            MsgBox("Increment is done successfully.", MsgBoxStyle.Information)
            txtIncPer.Text = ""
        Else
            Con.Close()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Call ExitPoint()
    End Sub

End Class
