''' <summary>
''' Maintains the P_FormType table through one screen: Load puts every row in the grid, and a code
''' can then be added, loaded for change, or deleted. The field byteOperation holds the current
''' mode, and all the handlers share it. The caller sets it first, and it changes when an existing
''' code is typed or picked in the grid, when Ctrl+D is pressed, and inside SaveData. SaveData
''' checks permission and input, asks for confirmation through ShowQuit, and writes in one
''' transaction. After the confirmed path it closes the form and reopens it in add mode through
''' ShowFormTypeSetting.
''' </summary>
Public Class frmFormType
    ''' <summary>
    ''' Holds the current mode as one of the GC__ constants. SaveData and PrintData branch on it,
    ''' and the key and text handlers do nothing while it equals GC__DISPLAY.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Permission flags; only the value "Y" counts as granted for AddNew, Modify, Delete and
    ''' Display.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(630)
    Private Sub frmFormType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        ' Only add mode sets the caption here; the other modes set it when a record is loaded.
        If byteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
        End If
        Call FillGrid()
    End Sub
    Private Sub frmFormType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Character codes are compared with Keys values; this works because Escape (27) and Enter
        ' (13) share their codes with those keys.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            ' Enter moves focus to the next control, as Tab would.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        ' Writes the possibly changed code back into the event; a code of 0 swallows the key.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmFormType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' KeyData keeps the modifiers in its upper bits (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division by &H10000 leaves 1, 2 or 4. For Ctrl+S, KeyData is
        ' &H20053, which gives 2, so Shift = 2 means Control alone.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        If KeyCode = System.Windows.Forms.Keys.Down Then
            ' The Down arrow sends focus into the grid at its first column.
            Grid.Col = 0
            Grid.Focus()
        End If
        If KeyCode = Keys.S And Shift = 2 Then
            Call SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 And G__OPERATION <> GC__ADDNEW Then
            ' Switches to delete mode before saving; if the user declines the confirmation,
            ' SaveData switches back to modify.
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            Call SaveData()
        End If
    End Sub
    Private Sub txtFormTypeCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFormTypeCode.KeyDown
        ' The Visible test ignores keys that arrive before the form is shown.
        If Not byteOperation = GC__DISPLAY And Me.Visible = True Then
            Call MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub
    Private Sub txtFormTypeCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormTypeCode.LostFocus
        Dim i As Object = New System.Data.OleDb.OleDbConnection
        i.ConnectionString = ConString
        i.Open()
        Dim cmdValid As New System.Data.OleDb.OleDbCommand("Select FormTypeCode From P_FormType Where FormTypeCode=?", i)
        cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormTypeCode", Trim(txtFormTypeCode.Text)))
        ' A blank code skips the lookup. When no row matches, ExecuteScalar returns Nothing, which
        ' trims to "" and so never equals the typed code.
        If Not Trim(txtFormTypeCode.Text) = "" Then
            If Trim(cmdValid.ExecuteScalar) = Trim(txtFormTypeCode.Text) Then
                ' Typing a code that already exists turns the screen into modify mode and loads
                ' that record.
                byteOperation = GC__MODIFY
                Call PrintData(Trim(txtFormTypeCode.Text))
            End If
        End If
        i.Close()
    End Sub
    Private Sub txtFormTypeCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormTypeCode.TextChanged
        If Not byteOperation = GC__DISPLAY And Me.Visible = True Then
            ' Column 5 is where FillGrid writes the form type code, so the grid search runs
            ' against codes.
            Call MSHGridFind(Grid, txtFormTypeCode.Text, 5)
        End If
    End Sub
    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        Call GetDigit(txtAmount.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        ' Key "1" (49, Keys.D1) on a grid row loads that row for modification.
        Select Case e.keyAscii
            Case Keys.D1
                byteOperation = GC__MODIFY
                ' Loads the code held in column 5 of the selected row.
                Call PrintData(Grid.TextMatrix(Grid.Row, 5))
        End Select
    End Sub
    Private Sub ExitPoint()
        ' Blanking the code first means a LostFocus raised during closing takes the blank branch
        ' and runs no lookup.
        txtFormTypeCode.Text = ""
        Me.Close()
    End Sub
    Private Sub FillGrid()
        Dim i As Object = New System.Data.OleDb.OleDbConnection
        i.ConnectionString = ConString
        i.Open()
        Dim cmdFillGrid As New System.Data.OleDb.OleDbCommand("Select FormTypeCode,FormTypeDesc,FormNoPrefix,Price From P_FormType Order by FormTypeCode", i)
        Dim drd As System.Data.OleDb.OleDbDataReader = cmdFillGrid.ExecuteReader
        Dim iRowCount As Integer = 1
        With Grid
            .Clear()
            ' Five empty headings come before the captions, so columns 0–4 stay unlabeled; widths
            ' of 0 below hide them, leaving columns 5–8 on view.
            .FormatString = "|||||<Form Type|<Form Type Description|<Form No Prefix|>Amount"
            .Rows = 2
            .set_ColWidth(0, 0)
            .set_ColWidth(1, 0)
            .set_ColWidth(2, 0)
            .set_ColWidth(3, 0)
            .set_ColWidth(4, 0)
            .set_ColWidth(5, 1400)
            .set_ColWidth(6, 3000)
            .set_ColWidth(7, 1700)
            .set_ColWidth(8, 1000)
            ' Each record fills the current last row and then adds a new one, so the grid always
            ' has one spare row at the end.
            Do While drd.Read
                .Col = 5
                .Row = iRowCount
                .Text = drd.GetString(0)

                .Col = 6
                .Row = iRowCount
                .Text = drd.GetString(1)

                .Col = 7
                .Row = iRowCount
                .Text = drd.GetString(2)

                .Col = 8
                .Row = iRowCount
                .Text = FormatNum(drd.GetDouble(3), 2)

                .Rows = .Rows + 1
                iRowCount = iRowCount + 1
            Loop
            ' Removes that spare row. For 3 records, Rows goes from 2 up to 5 and then down to 4
            ' (header plus 3). For none, it ends at 1, and the selection step is skipped.
            .Rows = .Rows - 1
            If .Rows > 1 Then
                .Row = 1
                .Col = 0
                ' Selects the whole first data row, from column 0 to the last column.
                .ColSel = .Cols - 1
            End If
        End With
        i.Close()
    End Sub
    Private Sub SaveData()
        ' Permission is checked before any connection is opened, so a refusal needs no cleanup.
        If Not Perm.AddNew = "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new form type.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.Modify = "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify form type.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.Delete = "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete form type.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim i As Object = New System.Data.OleDb.OleDbConnection
        i.ConnectionString = ConString
        i.Open()

        If Trim(txtFormTypeCode.Text) = "" Then
            MsgBox("Form Type Code Should Not Be Blank", MsgBoxStyle.Critical)
            txtFormTypeCode.Focus()
            i.Close()
            Exit Sub
        End If

        Dim cmdValid As New System.Data.OleDb.OleDbCommand("Select FormTypeCode From P_FormType Where FormTypeCode=?", i)
        cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormTypeCode", Trim(txtFormTypeCode.Text)))
        ' The duplicate check applies only to additions; modify and delete expect the code to
        ' exist.
        If cmdValid.ExecuteScalar = Trim(txtFormTypeCode.Text) And byteOperation = GC__ADDNEW Then
            MsgBox("Form Type Code Already Exists.", MsgBoxStyle.OkOnly)
            txtFormTypeCode.Focus()
            cmdValid = Nothing
            i.Close()
            Exit Sub
        End If
        cmdValid = Nothing
        If Trim(txtFormTypeDescription.Text) = "" Then
            MsgBox("Form Type Description Should Not be Blank", MsgBoxStyle.Critical)
            txtFormTypeDescription.Focus()
            i.Close()
            Exit Sub
        End If

        If byteOperation = GC__DELETE Then
            ' A code still used in P_FormSale cannot be deleted.
            If IsExistStrValue("P_FormSale", "FormTypeCode", Trim(txtFormTypeCode.Text)) = True Then
                MsgBox("Deletion Ristricted...! ", MsgBoxStyle.Critical)
                i.Close()
                Exit Sub
            End If
        End If

        ' ShowQuit sets MYQUIT from the user's answer; only YES goes on to write.
        Call ShowQuit(byteOperation)
        If MYQUIT = YES Then
            ' OleDb rejects a command on a connection with a pending transaction unless the
            ' command's Transaction is set, so each command below assigns iTrans.
            Dim iTrans As System.Data.OleDb.OleDbTransaction = i.BeginTransaction()
            Try
                If byteOperation = GC__ADDNEW Then
                    ' OleDb binds ? placeholders by position, not by name, so the Add calls must
                    ' follow column order. New rows always get Active = 'Y'.
                    cmdValid = New System.Data.OleDb.OleDbCommand("Insert Into P_FormType (FormTypeCode,FormTypeDesc,FormNoPrefix,Price,InterviewApplicable,Active) Values(?,?,?,?,?,'Y')", i)
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormTypeCode", Trim(txtFormTypeCode.Text)))
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormTypeDesc", Trim(txtFormTypeDescription.Text)))
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormNoPrefix", Trim(txtFormNoPrefix.Text)))
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Price", (txtAmount.Text)))
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@InterviewApplicable", (IIf(chkInterviewApplicable.Checked = True, "Y", "N"))))
                    cmdValid.Transaction = iTrans
                    cmdValid.ExecuteNonQuery()
                ElseIf byteOperation = GC__MODIFY Then
                    cmdValid = New System.Data.OleDb.OleDbCommand("Update P_FormType Set FormTypeDesc=?, FormNoPrefix=?, Price=?, InterviewApplicable=? Where FormTypeCode=?", i)
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormTypeDesc", Trim(txtFormTypeDescription.Text)))
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormNoPrefix", Trim(txtFormNoPrefix.Text)))
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Price", (txtAmount.Text)))
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@InterviewApplicable", (IIf(chkInterviewApplicable.Checked = True, "Y", "N"))))
                    ' The code is added last because its placeholder sits in the WHERE clause,
                    ' after the four SET values.
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormTypeCode", Trim(txtFormTypeCode.Text)))
                    cmdValid.Transaction = iTrans
                    cmdValid.ExecuteNonQuery()
                ElseIf byteOperation = GC__DELETE Then
                    cmdValid = New System.Data.OleDb.OleDbCommand("Delete From P_FormType Where FormTypeCode=?", i)
                    cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormTypeCode", Trim(txtFormTypeCode.Text)))
                    cmdValid.Transaction = iTrans
                    cmdValid.ExecuteNonQuery()
                End If
                iTrans.Commit()
                i.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                iTrans.Rollback()
                i.Close()
            End Try
            ' The form is closed and reopened through ShowFormTypeSetting(GC__ADDNEW) after a commit
            ' and after a rollback alike, so anything typed is dropped.
            Me.Close()
            Call ShowFormTypeSetting(GC__ADDNEW)
        Else
            ' On a declined confirmation the form stays open with its input; a declined delete
            ' falls back to modify so the next save updates the record instead.
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
                txtOperation.Text = "MODIFY"
            End If
        End If
    End Sub
    Private Sub PrintData(ByVal strFormTypeCode As String)
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to display the details of form type.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim i As Object = New System.Data.OleDb.OleDbConnection
        i.ConnectionString = ConString
        i.Open()
        Dim cmdValid As System.Data.OleDb.OleDbCommand
        Dim drd As System.Data.OleDb.OleDbDataReader
        ' In add mode nothing is loaded; the connection just opens and closes.
        If Not byteOperation = GC__ADDNEW Then
            If byteOperation = GC__MODIFY Then txtOperation.Text = "MODIFY"
            cmdValid = New System.Data.OleDb.OleDbCommand("Select FormTypeCode,FormTypeDesc,FormNoPrefix,Price,InterviewApplicable,Active From P_FormType Where FormTypeCode=?", i)
            cmdValid.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FormTypeCode", strFormTypeCode))
            drd = cmdValid.ExecuteReader()
            If drd.Read Then
                txtFormTypeCode.Text = drd.GetString(0)
                txtFormTypeDescription.Text = Trim(drd.GetString(1))
                txtFormNoPrefix.Text = Trim(drd.GetString(2))
                txtAmount.Text = drd.GetDouble(3)
                ' The check box is ticked only when the stored value trims to "Y".
                chkInterviewApplicable.Checked = IIf(Trim(drd.GetString(4)) = "Y", True, False)
            End If
            ' The code is locked while editing because SaveData uses it as the key for UPDATE and
            ' DELETE.
            txtFormTypeCode.Enabled = False
        End If
        i.Close()
    End Sub

    ''' <summary>
    ''' The button takes the same path as Ctrl+S.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
End Class
