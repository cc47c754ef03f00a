''' <summary>
''' Applies one bulk change to transport charges and writes it to the database: a percentage
''' increase or decrease, a fixed amount added or subtracted, or a new fixed amount. Each radio
''' button enables its own input box, and each box's KeyPress handler filters keystrokes through
''' GetDigit. Clicking cmdChange runs SaveData, which checks the Perm flag for byteOperation,
''' validates the chosen box, asks ShowQuit for confirmation, and then updates P_TransportPoints and
''' P_AdditionalCharges in one transaction. The session code, vehicle type and fee head read at load
''' time pick which P_AdditionalCharges rows change.
''' </summary>
Public Class frmChangesInTransportationCharge
    ''' <summary>
    ''' Set by whoever opens the form. SaveData compares it with GC__ADDNEW, GC__MODIFY and
    ''' GC__DELETE to choose which permission flag applies, and passes it to ShowQuit.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' SaveData requires this object's AddNew, Modify or Delete flag to equal "Y" for the matching
    ''' value of byteOperation.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(700)
    Private byteSessionCode As Byte
    Private strCourseCode As String
    Private bytPartSeqNo As Byte
    Private byteV_Type As Byte
    Private strFHCode As String
    Private byteInstallment_No As Byte

    ''' <summary>
    ''' Copies the session, vehicle type and fee head globals into fields once, so changing those
    ''' globals later does not affect a form that is already open. Setting rdbIncrease.Checked fires
    ''' its CheckedChanged handler, which enables and focuses txtIncrease, so percentage increase is
    ''' the starting mode while the other boxes start disabled.
    ''' </summary>
    Private Sub frmChangesInTransportationCharge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1
        byteSessionCode = G__CUR_SESSIONCODE
        byteV_Type = G__TRANSPORT_V_TYPE
        strFHCode = G__TRANSPORT_FEE_HEAD ' Getting Transport Fee Head Code

        rdbIncrease.Checked = True
        txtAddAmt.Enabled = False
        txtDecrease.Enabled = False
        txtSubAmt.Enabled = False
        txtSetAmt.Enabled = False
    End Sub

    ''' <summary>
    ''' Escape closes the form through ExitPoint, and Enter is turned into a Tab keystroke so that
    ''' pressing Enter moves focus to the next control.
    ''' </summary>
    Private Sub frmChangesInTransportationCharge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim nKeyAscii As Short

        nKeyAscii = Asc(e.KeyChar)

        If nKeyAscii = System.Windows.Forms.Keys.Escape Then
            ExitPoint()
        ElseIf nKeyAscii = System.Windows.Forms.Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(nKeyAscii)

        If nKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' GetDigit checks the key against the box's current text in Mode.UnsignedFloat. If the code is
    ''' 0 afterwards, the keystroke is marked handled so the character is not typed. The four
    ''' handlers below follow the same pattern for their own boxes.
    ''' </summary>
    Private Sub txtIncrease_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncrease.KeyPress
        Dim nKeyAscii As Short
        nKeyAscii = Asc(e.KeyChar)
        GetDigit(txtIncrease.Text, nKeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(nKeyAscii)

        If nKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAddAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddAmt.KeyPress
        Dim nKeyAscii As Short
        nKeyAscii = Asc(e.KeyChar)
        GetDigit(txtAddAmt.Text, nKeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(nKeyAscii)

        If nKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDecrease_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDecrease.KeyPress
        Dim nKeyAscii As Short
        nKeyAscii = Asc(e.KeyChar)
        GetDigit(txtDecrease.Text, nKeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(nKeyAscii)

        If nKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSubAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubAmt.KeyPress
        Dim nKeyAscii As Short
        nKeyAscii = Asc(e.KeyChar)
        GetDigit(txtSubAmt.Text, nKeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(nKeyAscii)

        If nKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSetAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSetAmt.KeyPress
        Dim nKeyAscii As Short
        nKeyAscii = Asc(e.KeyChar)
        GetDigit(txtSetAmt.Text, nKeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(nKeyAscii)

        If nKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' When its button becomes checked, each of these handlers enables and focuses its own box.
    ''' When the button is cleared, the handler disables the box again.
    ''' </summary>
    Private Sub rdbIncrease_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbIncrease.CheckedChanged
        If rdbIncrease.Checked Then
            txtIncrease.Enabled = True
            txtIncrease.Focus()
        Else
            txtIncrease.Enabled = False
        End If
    End Sub

    Private Sub rdbDecrease_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDecrease.CheckedChanged
        If rdbDecrease.Checked Then
            txtDecrease.Enabled = True
            txtDecrease.Focus()
        Else
            txtDecrease.Enabled = False
        End If
    End Sub

    Private Sub rdbSetAmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSetAmt.CheckedChanged
        If rdbSetAmt.Checked Then
            txtSetAmt.Enabled = True
            txtSetAmt.Focus()
        Else
            txtSetAmt.Enabled = False
        End If
    End Sub

    Private Sub rdbSubAmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSubAmt.CheckedChanged
        If rdbSubAmt.Checked Then
            txtSubAmt.Enabled = True
            txtSubAmt.Focus()
        Else
            txtSubAmt.Enabled = False
        End If
    End Sub

    Private Sub rdbAddAmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAddAmt.CheckedChanged
        If rdbAddAmt.Checked Then
            txtAddAmt.Enabled = True
            txtAddAmt.Focus()
        Else
            txtAddAmt.Enabled = False
        End If
    End Sub

    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the invariant culture, so "." is always the decimal separator whatever the machine's
    ''' regional settings. Blank or non-numeric text makes Double.Parse throw. Every call sits
    ''' inside SaveData's Try, so that exception rolls the transaction back.
    ''' </summary>
    Private Function ToAmount(ByVal strValue As String) As Double
        Return Double.Parse(Trim(strValue), System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Runs its steps in a fixed order: permission check, open the connection, validate the active
    ''' box, confirm through ShowQuit, then one transactional pair of updates, and close the form.
    ''' </summary>
    Private Sub SaveData()
        Dim cmd As OleDb.OleDbCommand
        Dim ObjCn As Object = New OleDb.OleDbConnection
        Dim Trans As OleDb.OleDbTransaction
        Dim strCond As String

        ' Each branch stops the save before any connection is opened.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to modify transport charges.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify transport charges.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to modify transport charges.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The connection is opened before validation, so every early exit below must close it.
        With ObjCn
            .ConnectionString = ConString
            .Open()
        End With

        If rdbIncrease.Checked Then
            If Trim(txtIncrease.Text) = "" Then
                MsgBox("Amount In Percentage Should Not be Blank", MsgBoxStyle.Critical)
                txtIncrease.Focus()
                ObjCn.Close()
                Exit Sub
            ElseIf Not (txtIncrease.Text > 0 And txtIncrease.Text <= 100) Then
                MsgBox("Amount In Percentage Should Be Between 0 to 100.", MsgBoxStyle.Critical)
                txtIncrease.Focus()
                ObjCn.Close()
                Exit Sub
            End If
        End If

        If rdbDecrease.Checked Then
            If Trim(txtDecrease.Text) = "" Then
                MsgBox("Amount In Percentage Should Not be Blank", MsgBoxStyle.Critical)
                txtDecrease.Focus()
                ObjCn.Close()
                Exit Sub
            ElseIf Not (txtDecrease.Text > 0 And txtDecrease.Text <= 100) Then
                MsgBox("Amount In Percentage Should Be Between 0 to 100.", MsgBoxStyle.Critical)
                txtDecrease.Focus()
                ObjCn.Close()
                Exit Sub
            End If
        End If

        If rdbAddAmt.Checked Then
            If Trim(txtAddAmt.Text) = "" Then
                MsgBox("Concession Amount Should Not be Blank", MsgBoxStyle.Critical)
                txtAddAmt.Focus()
                ObjCn.Close()
                Exit Sub
            End If
        End If

        ' ShowQuit receives the operation code, and its answer is read back from MYQUIT.
        Call ShowQuit(byteOperation)

        ' The updates run only when MYQUIT is YES after ShowQuit. Otherwise the form stays open.
        If MYQUIT = YES Then
            ' Both tables are changed under one transaction, so either both updates are kept or
            ' neither is.
            Trans = ObjCn.BeginTransaction
            Try
                ' The first checked button in this order decides the branch. Each branch updates
                ' every row of P_TransportPoints, because that statement has no Where clause, and
                ' then only the P_AdditionalCharges rows that match the vehicle type, fee head and
                ' session and have IsInPer equal to 0.
                If rdbAddAmt.Checked Then
                    ' Updating charges in P_TransportPoints table
                    cmd = New OleDb.OleDbCommand("Update P_TransportPoints Set Charges=(Charges + ?)  ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Amount", ToAmount(txtAddAmt.Text)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    ' OleDb binds each ? by position rather than by name, so the amount parameter
                    ' must be added before the fee head parameter. V_Type and SessionCode are
                    ' numbers written straight into the text.
                    cmd = New OleDb.OleDbCommand("Update P_AdditionalCharges Set Amount=(Amount + ?) Where V_Type=" & byteV_Type & " And FH_Code=? And IsInPer=0 And SessionCode=" & byteSessionCode & " ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Amount", ToAmount(txtAddAmt.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(strFHCode)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                ElseIf rdbSubAmt.Checked Then
                    ' Takes the same fixed amount off every row. For example, with 50 entered, a
                    ' charge of 500 becomes 450.
                    cmd = New OleDb.OleDbCommand("Update P_TransportPoints Set Charges=(Charges - ?)  ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Amount", ToAmount(txtSubAmt.Text)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    cmd = New OleDb.OleDbCommand("Update P_AdditionalCharges Set Amount=(Amount - ?) Where V_Type=" & byteV_Type & " And FH_Code=? And IsInPer=0 And SessionCode=" & byteSessionCode & " ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Amount", ToAmount(txtSubAmt.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(strFHCode)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                ElseIf rdbSetAmt.Checked Then
                    ' Overwrites every charge with the single value entered, whatever the charge
                    ' was before.
                    cmd = New OleDb.OleDbCommand("Update P_TransportPoints Set Charges=? ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Amount", ToAmount(txtSetAmt.Text)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    cmd = New OleDb.OleDbCommand("Update P_AdditionalCharges Set Amount=? Where V_Type=" & byteV_Type & " And FH_Code=? And IsInPer=0 And SessionCode=" & byteSessionCode & " ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Amount", ToAmount(txtSetAmt.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(strFHCode)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                ElseIf rdbIncrease.Checked Then
                    ' The result is rounded to a whole number. For example, 8 percent on a charge
                    ' of 130 gives Round(130 + 10.4, 0) = 140.
                    cmd = New OleDb.OleDbCommand("Update P_TransportPoints Set Charges= Round(Charges + ((Charges * ?)/100),0)  ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Percent", ToAmount(txtIncrease.Text)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    cmd = New OleDb.OleDbCommand("Update P_AdditionalCharges Set Amount=Round(Amount + ((Amount * ?)/100),0)  Where V_Type=" & byteV_Type & " And FH_Code=? And IsInPer=0 And SessionCode=" & byteSessionCode & " ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Percent", ToAmount(txtIncrease.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(strFHCode)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                ElseIf rdbDecrease.Checked Then
                    ' For example, 15 percent off a charge of 120 gives Round(120 - 18, 0) = 102.
                    cmd = New OleDb.OleDbCommand("Update P_TransportPoints Set Charges= Round(Charges - ((Charges * ?)/100),0)  ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Percent", ToAmount(txtDecrease.Text)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    cmd = New OleDb.OleDbCommand("Update P_AdditionalCharges Set Amount=Round(Amount - ((Amount * ?)/100),0)  Where V_Type=" & byteV_Type & " And FH_Code=? And IsInPer=0 And SessionCode=" & byteSessionCode & " ", ObjCn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Percent", ToAmount(txtDecrease.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(strFHCode)))
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If

                ' Reached only after both statements in the chosen branch succeed.
                Trans.Commit()

                ObjCn.Close()

            Catch ex As System.Exception
                ' Any failure, including a parse error from ToAmount, shows the error text and
                ' then rolls back, leaving both tables as they were.
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Trans.Rollback()
                ObjCn.Close()
            End Try

            ' The form closes after a commit and after a rollback alike.
            Me.Close()
        Else
            ' The user did not confirm, so only the connection is closed and the form stays open
            ' with its entries intact.
            ObjCn.Close()
        End If
    End Sub

End Class
