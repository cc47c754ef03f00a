' Maintains the fee heads stored in P_FeeHeads through one form. A flex grid lists every head, and
' the code box, the grid or the Enter key select which record is being worked on. ByteOperation
' holds the current mode, which every handler reads. It becomes modify when an existing code is
' typed or picked from the grid, and delete for the duration of Ctrl+D. SaveData checks
' permissions and fields, asks for confirmation through ShowQuit, then writes inside a transaction
' and reopens the form in add mode. Types are stored as the letters C and R (anything else reads
' as Normal) and shown as the labels "Concession (-)", "Refundable (+)" and "Normal (+)".
Imports System.Data.OleDb

Public Class frmFeeHeadCreation
    ''' <summary>
    ''' Public so the caller can set the mode before the form loads; it is compared with the GC__
    ''' constants throughout and changed by the code box, the grid, Ctrl+D and SaveData.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' SaveData refuses an add, modify or delete unless the matching AddNew, Modify or Delete flag
    ''' of this object equals "Y".
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(420)

    Private Sub frmFeeHeadCreation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        ' Only add mode sets the heading here; PrintData sets the alteration heading once a record
        ' is loaded.
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "FEE HEAD CREATION"
        End If
        cmbYesNo.Text = "Yes"
        FillGrid()
    End Sub

    Private Sub frmFeeHeadCreation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Windows.Forms.Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = System.Windows.Forms.Keys.Enter And Me.ActiveControl.Name <> cmbFeeHeadType.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmFeeHeadCreation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Dividing KeyData by &H10000 keeps only the modifier bits: Ctrl+S gives &H20053 \ &H10000
        ' = 2, so Shift = 2 means Control (Shift alone gives 1, Alt gives 4).
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        If KeyCode = Windows.Forms.Keys.Down Then
            Grid.Col = 0 : Grid.Focus()
        End If
        If KeyCode = Windows.Forms.Keys.S And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = Windows.Forms.Keys.D And Shift = 2 And ByteOperation <> GC__ADDNEW Then
            Dim PrevOperation As Byte = ByteOperation
            ByteOperation = GC__DELETE : SaveData()
            ' SaveData may change the mode itself, to modify when deletion is declined, so the old
            ' mode is restored only if it is still delete, as after a failed validation.
            If ByteOperation = GC__DELETE Then ByteOperation = PrevOperation
        End If
    End Sub

    Private Sub txtFeeHeadCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFeeHeadCode.KeyDown
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then
            MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub

    ''' <summary>
    ''' If the trimmed code matches a stored row, the form switches to modify and loads that row; a
    ''' blank or unknown code leaves the mode unchanged.
    ''' </summary>
    Private Sub txtFeeHeadCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFeeHeadCode.LostFocus
        Dim objCon As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        objCon.Open()
        Dim objCom1 As OleDbCommand = New OleDbCommand("Select FH_CODE From P_FeeHeads Where FH_CODE=?", objCon)
        objCom1.Parameters.Add(New OleDbParameter("@FH_CODE", Trim(txtFeeHeadCode.Text)))
        If Trim(txtFeeHeadCode.Text) <> "" Then
            If Trim(objCom1.ExecuteScalar) = Trim(txtFeeHeadCode.Text) Then
                ByteOperation = GC__MODIFY : PrintData(Trim(txtFeeHeadCode.Text))
            End If
        End If
        objCon.Close()
    End Sub

    Private Sub txtFeeHeadCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFeeHeadCode.TextChanged
        If ByteOperation <> GC__DISPLAY And Me.Visible = True Then
            ' Column 5 is the FH-Code column that FillGrid fills.
            MSHGridFind(Grid, txtFeeHeadCode.Text, 5)
        End If
    End Sub

    Private Sub cmbFeeHeadType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFeeHeadType.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Enter Then SaveData()
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim keyascii As Short = CShort(Asc(Chr(e.keyAscii)))
        Select Case keyascii
            Case vbKey1
                ' Typing "1" on a grid row loads the code in column 5 of that row for
                ' modification.
                ByteOperation = GC__MODIFY : PrintData(Grid.get_TextMatrix(Grid.Row, 5))
        End Select
    End Sub

    Private Sub ExitPoint()
        txtFeeHeadCode.Text = "" : Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid from P_FeeHeads in code order on every call, clearing what was shown
    ''' before.
    ''' </summary>
    Private Sub FillGrid()
        Dim objCon As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        objCon.Open()
        Dim objCom1 As OleDbCommand = New OleDbCommand("Select FH_Code,FH_Desc,FH_Type From P_FeeHeads Order by FH_Code", objCon)
        Dim objDR As OleDbDataReader = objCom1.ExecuteReader()
        Dim I As Integer = 1
        Grid.Clear()
        ' The format string defines eight columns; columns 0 to 4 get width 0 below and stay
        ' hidden, so data lives only in columns 5 to 7.
        Grid.FormatString = "|||||<FH-Code|<FH-Description|<FH-Type"
        ' Starting at two rows gives the header plus one empty row to write into, and each record
        ' read adds one more.
        Grid.Rows = 2 : Grid.set_ColWidth(0, 0) : Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0) : Grid.set_ColWidth(3, 0) : Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 1500) : Grid.set_ColWidth(6, 3000) : Grid.set_ColWidth(7, 3000)
        Do While objDR.Read
            Grid.Col = 5 : Grid.Row = I : Grid.Text = objDR.GetString(0)
            Grid.Col = 6 : Grid.Row = I : Grid.Text = objDR.GetString(1)
            ' Any stored type other than C or R is shown as Normal (+).
            Grid.Col = 7 : Grid.Row = I : Grid.Text = IIf(Trim(objDR.GetString(2)) = "C", "Concession (-)", IIf(Trim(objDR.GetString(2)) = "R", "Refundable (+)", "Normal (+)"))
            Grid.Rows = Grid.Rows + 1 : I = I + 1
        Loop
        ' Drops the spare row left by the loop: three records take Rows from 2 to 5, and this
        ' leaves 4, the header plus three; with no records it leaves only the header.
        Grid.Rows = Grid.Rows - 1
        ' In this single-line If every statement after Then is conditional, so the first data row
        ' is selected across all columns only when one exists.
        If Grid.Rows > 1 Then Grid.Row = 1 : Grid.Col = 0 : Grid.ColSel = Grid.Cols - 1
        objCon.Close()
    End Sub

    Private Sub SaveData()
        Dim objCon As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        objCon.Open()
        ' Permission checks come before any field validation, and every early exit closes the
        ' connection it opened.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new fee head.", MsgBoxStyle.Information) : objCon.Close() : Exit Sub
        ElseIf Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify fee head.", MsgBoxStyle.Information) : objCon.Close() : Exit Sub
        ElseIf Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete fee head.", MsgBoxStyle.Information) : objCon.Close() : Exit Sub
        ElseIf Trim(txtFeeHeadCode.Text) = "" Then
            MsgBox("Fee Head Code Should Not Be Blank", MsgBoxStyle.Critical) : txtFeeHeadCode.Focus() : objCon.Close() : Exit Sub
        End If
        Dim objCom1 As OleDbCommand = New OleDbCommand("Select FH_Code From P_FeeHeads Where FH_Code=?", objCon)
        objCom1.Parameters.Add(New OleDbParameter("@FH_Code", Trim(txtFeeHeadCode.Text)))
        ' A matching code blocks only an add; in modify and delete mode the code is expected to
        ' exist already.
        If Trim(objCom1.ExecuteScalar) = Trim(txtFeeHeadCode.Text) And ByteOperation = GC__ADDNEW Then
            MsgBox("Fee Head Code Already Exists.", MsgBoxStyle.OkOnly) : txtFeeHeadCode.Focus() : objCom1 = Nothing : objCon.Close() : Exit Sub
        End If
        objCom1 = Nothing
        If Trim(txtHeadDescription.Text) = "" Then
            MsgBox("Fee Head Description Should Not be Blank", MsgBoxStyle.Critical) : txtHeadDescription.Focus() : objCon.Close() : Exit Sub
        ElseIf Trim(cmbFeeHeadType.Text) = "" Then
            MsgBox("Fee Head Type Should Not be Blank", MsgBoxStyle.Critical) : cmbFeeHeadType.Focus() : objCon.Close() : Exit Sub
        ElseIf ByteOperation = GC__DELETE Then
            If IsExistStrValue("P_FH_InVoucher", "FH_Code", Trim(txtFeeHeadCode.Text)) Then
                MsgBox("Deletion Ristricted...! There are some transaction regarding this Fee Head.", MsgBoxStyle.Critical)
                objCon.Close() : Exit Sub
            ElseIf IsExistStrValue("P_AmountInFH", "FH_Code", Trim(txtFeeHeadCode.Text)) Then
                MsgBox("Deletion Ristricted...! There are some transaction regarding this Fee Head.", MsgBoxStyle.Critical)
                objCon.Close() : Exit Sub
            ElseIf IsExistStrValue("P_FeeVoucherDetails", "FH_Code", Trim(txtFeeHeadCode.Text)) Then
                MsgBox("Deletion Ristricted...! There are some transaction regarding this Fee Head.", MsgBoxStyle.Critical)
                objCon.Close() : Exit Sub
            End If
        End If
        ShowQuit(ByteOperation)
        ' Nothing is written unless ShowQuit leaves MYQUIT at YES.
        If MYQUIT = YES Then
            ' All three write paths share this transaction, so a failure leaves P_FeeHeads
            ' unchanged.
            Dim trnSave As OleDbTransaction = objCon.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    objCom1 = New OleDbCommand("Insert Into P_FeeHeads (FH_Code,FH_Desc,FH_Type,Active) Values(?,?,?,?)", objCon)
                    objCom1.Parameters.Add(New OleDbParameter("@FH_Code", Trim(txtFeeHeadCode.Text)))
                    objCom1.Parameters.Add(New OleDbParameter("@FH_Desc", Trim(txtHeadDescription.Text)))
                    ' Maps the label back to its stored letter; any text other than the two labels
                    ' is stored as N.
                    objCom1.Parameters.Add(New OleDbParameter("@FH_Type", IIf(cmbFeeHeadType.Text = "Concession (-)", "C", IIf(cmbFeeHeadType.Text = "Refundable (+)", "R", "N"))))
                    objCom1.Parameters.Add(New OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    objCom1.Transaction = trnSave : objCom1.ExecuteNonQuery() : objCom1 = Nothing
                ElseIf ByteOperation = GC__MODIFY Then
                    ' OleDb binds parameters by position, so they are added in the order of the
                    ' placeholders, with FH_Code last for the WHERE clause.
                    objCom1 = New OleDbCommand("Update P_FeeHeads Set FH_Type=?, FH_Desc=?, Active=? Where FH_Code=?", objCon)
                    objCom1.Parameters.Add(New OleDbParameter("@FH_Type", IIf(cmbFeeHeadType.Text = "Concession (-)", "C", IIf(cmbFeeHeadType.Text = "Refundable (+)", "R", "N"))))
                    objCom1.Parameters.Add(New OleDbParameter("@FH_Desc", Trim(txtHeadDescription.Text)))
                    objCom1.Parameters.Add(New OleDbParameter("@Active", IIf(cmbYesNo.Text = "Yes", "Y", "N")))
                    objCom1.Parameters.Add(New OleDbParameter("@FH_Code", Trim(txtFeeHeadCode.Text)))
                    objCom1.Transaction = trnSave : objCom1.ExecuteNonQuery() : objCom1 = Nothing
                ElseIf ByteOperation = GC__DELETE Then
                    objCom1 = New OleDbCommand("Delete From P_FeeHeads Where FH_Code=?", objCon)
                    objCom1.Parameters.Add(New OleDbParameter("@FH_Code", Trim(txtFeeHeadCode.Text)))
                    objCom1.Transaction = trnSave : objCom1.ExecuteNonQuery() : objCom1 = Nothing
                End If
                trnSave.Commit() : objCon.Close()
            Catch sqlerror As Exception
                ' Shows the error text, then a fixed notice, and rolls the transaction back.
                MsgBox(sqlerror.Message) : MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical) : trnSave.Rollback() : objCon.Close()
            End Try
            ' Runs after both commit and rollback, closing this form and reopening it in add mode.
            Me.Close() : ShowFeeHeadCreationForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' When confirmation is declined during a delete, the mode falls back to modify, so the
            ' record stays open for editing.
            ByteOperation = GC__MODIFY
        End If
        objCon.Close()
    End Sub

    ''' <summary>
    ''' Loads one fee head into the fields; it does nothing in add mode, and it leaves the fields
    ''' unchanged when no row matches.
    ''' </summary>
    Private Sub PrintData(ByVal strFHCode As String)
        Dim objCon As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        objCon.Open()
        If ByteOperation <> GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then lblHeading.Text = "FEE HEAD ALTERATION"
            Dim objCom1 As OleDbCommand = New OleDbCommand("Select FH_Code,FH_Desc,FH_Type,Active From P_FeeHeads Where FH_Code=?", objCon)
            objCom1.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
            Dim objDR As OleDbDataReader = objCom1.ExecuteReader
            If objDR.Read Then
                txtFeeHeadCode.Text = objDR.GetString(0)
                txtHeadDescription.Text = Trim(objDR.GetString(1))
                cmbFeeHeadType.Text = IIf(Trim(objDR.GetString(2)) = "C", "Concession (-)", IIf(Trim(objDR.GetString(2)) = "R", "Refundable (+)", "Normal (+)"))
                ' Any Active value other than Y is shown as No.
                cmbYesNo.Text = IIf(Trim(objDR.GetString(3)) = "Y", "Yes", "No")
            End If
            ' Locks the code box even when no row was found, so the key cannot change while a
            ' record is being edited.
            txtFeeHeadCode.Enabled = False
        End If
        objCon.Close()
    End Sub

End Class
