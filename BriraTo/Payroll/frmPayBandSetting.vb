' Sets GradePay and/or HRA in PS_Employee for every employee whose BasicPay falls within a range
' typed on the form. Key handlers limit the numeric boxes through GetDigit, and two check boxes
' choose which of the two columns is written, enabling or clearing their value boxes. Saving runs
' a fixed chain: permission check, open connection, input checks, ShowQuit confirmation, then one
' transaction holding one or two UPDATE statements. Control then returns to
' ShowPayBandSettingForm.
Imports System.Data.OleDb
Public Class frmPayBandSetting
    ''' <summary>
    ''' Built with code 825; SaveData reads only its Modify flag, and any value other than "Y" stops
    ''' the save before the database is touched.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(825)
    Private Sub frmPayBandSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        ' Both settings start selected, so a save sets both columns unless the user unticks one.
        chkPayBand.Checked = True
        chkHRA.Checked = True
    End Sub
    Private Sub frmPayBandSetting_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim K As Short
        ' Escape closes the form and Enter is sent on as Tab so focus moves to the next control; a
        ' K of zero marks the key as handled.
        K = Asc(e.KeyChar)
        If K = Keys.Escape Then
            Call ExitPoint()
        ElseIf K = Keys.Return Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(K)
        If K = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtBasicPayFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBasicPayFrom.KeyPress
        Dim K As Short
        K = Asc(e.KeyChar)
        ' The key code goes to GetDigit in UnsignedFloat mode; if K comes back as zero, the key is
        ' marked handled and never reaches the box. The other three numeric boxes use the same
        ' pattern.
        GetDigit(txtBasicPayFrom.Text, K, Mode.UnsignedFloat)
        e.KeyChar = Chr(K)
        If K = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtBasicPayTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBasicPayTo.KeyPress
        Dim K As Short
        K = Asc(e.KeyChar)
        GetDigit(txtBasicPayTo.Text, K, Mode.UnsignedFloat)
        e.KeyChar = Chr(K)
        If K = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtPayBand_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPayBand.KeyPress
        Dim K As Short
        K = Asc(e.KeyChar)
        GetDigit(txtPayBand.Text, K, Mode.UnsignedFloat)
        e.KeyChar = Chr(K)
        If K = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtHRA_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHRA.KeyPress
        Dim K As Short
        K = Asc(e.KeyChar)
        GetDigit(txtHRA.Text, K, Mode.UnsignedFloat)
        e.KeyChar = Chr(K)
        If K = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    Private Sub SaveData()
        ' Checked first, so an unauthorised user gets no connection and no validation messages.
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to st Pay Band and HRA.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Cmd As OleDbCommand
        ' The connection is opened before validation, so each rejecting branch below has to close
        ' it itself.
        Dim Cnn As Object = New OleDbConnection
        Cnn.ConnectionString = ConString
        Cnn.open()
        ' Checks stop at the first failure, in this order. For example, From 10000 and To 20000
        ' passes, while From 25000 and To 20000 is rejected.
        If Trim(txtBasicPayFrom.Text) = "" Or Val(txtBasicPayFrom.Text) > Val(txtBasicPayTo.Text) Then
            MsgBox("Wrong Range of Basic Pay.", MsgBoxStyle.Critical)
            txtBasicPayFrom.Focus()
            Cnn.Close()
            Exit Sub
        ElseIf chkPayBand.Checked = True And Trim(txtPayBand.Text) = "" Then
            MsgBox("Pay Band Should Not be Blank.", MsgBoxStyle.Critical)
            txtPayBand.Focus()
            Cnn.Close()
            Exit Sub
        ElseIf chkHRA.Checked = True And Trim(txtHRA.Text) = "" Then
            MsgBox("HRA Should Not be Blank.", MsgBoxStyle.Critical)
            txtHRA.Focus()
            Cnn.Close()
            Exit Sub
        ElseIf chkHRA.Checked = False And chkPayBand.Checked = False Then
            MsgBox("Tick Atleast One of The Pay Band And/Or HRA To Which You Want To Set.", MsgBoxStyle.Critical)
            chkPayBand.Focus()
            Cnn.Close()
            Exit Sub
        End If
        ShowQuit(GC__ADDNEW)
        ' Nothing is written unless MYQUIT is YES after ShowQuit.
        If MYQUIT = YES Then
            ' Both updates share one transaction, so both column changes are kept or neither is.
            Dim Trn As OleDbTransaction = Cnn.BeginTransaction
            Try
                If chkPayBand.Checked = True Then
                    Cmd = New OleDbCommand("Update PS_Employee Set GradePay=?" & _
                                           " Where BasicPay>=?" & _
                                           " And BasicPay<=? ", Cnn)
                    ' OleDb binds "?" by position, so parameters must be added as value, lower
                    ' bound, upper bound. The bounds are inclusive: with 10000 and 20000, a row
                    ' with BasicPay 20000 is updated.
                    Cmd.Parameters.AddWithValue("?", Val(Trim(txtPayBand.Text)))
                    Cmd.Parameters.AddWithValue("?", Val(Trim(txtBasicPayFrom.Text)))
                    Cmd.Parameters.AddWithValue("?", Val(Trim(txtBasicPayTo.Text)))
                    Cmd.Transaction = Trn
                    Cmd.ExecuteNonQuery()
                End If
                If chkHRA.Checked = True Then
                    Cmd = New OleDbCommand("Update PS_Employee Set HRA=?" & _
                                           " Where BasicPay>=?" & _
                                           " And BasicPay<=? ", Cnn)
                    Cmd.Parameters.AddWithValue("?", Val(Trim(txtHRA.Text)))
                    Cmd.Parameters.AddWithValue("?", Val(Trim(txtBasicPayFrom.Text)))
                    Cmd.Parameters.AddWithValue("?", Val(Trim(txtBasicPayTo.Text)))
                    Cmd.Transaction = Trn
                    Cmd.ExecuteNonQuery()
                End If
                Trn.Commit()
                Cnn.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Trn.Rollback()
                Cnn.Close()
            End Try
            ' Reached after either commit or rollback: the form closes, both value boxes are
            ' emptied, and ShowPayBandSettingForm is called.
            Me.Close()
            txtPayBand.Text = ""
            txtHRA.Text = ""
            ShowPayBandSettingForm()
        Else
            Cnn.Close()
        End If
    End Sub
    Private Sub chkPayBand_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPayBand.CheckStateChanged
        If chkPayBand.Checked = True Then
            txtPayBand.Enabled = True
        Else
            ' Unticking disables the box and clears its value; SaveData reads the box only while
            ' its check box is ticked.
            txtPayBand.Enabled = False
            txtPayBand.Text = ""
        End If
    End Sub
    Private Sub chkHRA_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHRA.CheckStateChanged
        If chkHRA.Checked = True Then
            txtHRA.Enabled = True
        Else
            txtHRA.Enabled = False
            txtHRA.Text = ""
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' All saving goes through SaveData, which holds the permission, validation, confirmation
        ' and transaction steps.
        Call SaveData()
    End Sub
    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Call ExitPoint()
    End Sub
End Class
