' Maintains hostel beds as rows of P_HostelMaster, keyed by hostel name, room number and bed
' number, each with a status and an allotted registration number. Load fills the hostel list and
' sets up the grid. Picking a hostel runs CheckExists and lists that hostel's beds through
' FillGrid. Leaving any key field runs CheckExists, which sets the shared ByteOperation mode and
' lngRegNo. SaveData reads both to insert, update or delete inside a transaction.
Imports ADODB
Imports System.Data.OleDb

Public Class frmHostelMaster1

    ''' <summary>
    ''' Current mode. A caller can set it before Load, CheckExists resets it after each lookup, and
    ''' Ctrl+D switches it to GC__DELETE.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Holds the add, modify and delete rights that SaveData checks, each compared against "Y".
    ''' </summary>
    Private Perm As New PermissionOnCCC(850)
    ''' <summary>
    ''' AllotedToReg of the bed CheckExists last found, or 0 when no bed matched. A nonzero value
    ''' blocks deletion in SaveData.
    ''' </summary>
    Private lngRegNo As Long

    Private Sub frmHostelMaster1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDbCommand
        Dim dbread As OleDbDataReader

        Dim mycn As Object = New OleDb.OleDbConnection
        mycn.ConnectionString = ConString
        mycn.Open()
        Me.MdiParent = MDIParent1
        ' Only the NEW label is set here. For other modes txtOperation keeps its text until
        ' CheckExists runs.
        If ByteOperation = GC__ADDNEW Then '=================================  Binary Operation - NEW
            txtOperation.Text = "NEW"
        End If
        cmd = New OleDbCommand("Select Distinct HostelName From P_HostelMaster", mycn)
        dbread = cmd.ExecuteReader
        cmbHostelName.Items.Clear()
        While (dbread.Read = True)

            ' Names are trimmed so a picked name matches the trimmed parameters used in every
            ' later query.
            cmbHostelName.Items.Add(Trim(dbread.GetString(0)))
        End While
        cmd = Nothing
        dbread = Nothing
        mycn.Close()
        ' Default status for a new bed before any lookup replaces it.
        cmbStatus.Text = "OK"
        Grid.Clear()
        ' The format string yields eight columns: five empty ones, hidden below with width 0, then
        ' left-aligned Room, Bed and Status in columns 5 to 7. Rows = 2 means the header plus one
        ' blank row.
        Grid.FormatString = "|||||<Room No.|<Bed No.|<Status"
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0

        Grid.ColWidth(5) = 2000
        Grid.ColWidth(6) = 2000
        Grid.ColWidth(7) = 2000
        ' Does nothing at load when no hostel name is shown yet, leaving the empty grid set up
        ' above.
        FillGrid()
    End Sub

    Private Sub frmHostelMaster1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)
        ' Escape clears the key fields and closes the form. Enter is turned into Tab so it moves
        ' to the next field.
        If iKeyAscii = Keys.Escape Then '=====================  'Esc Key
            ExitPoint()
        ElseIf iKeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(iKeyAscii)
        If iKeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub frmHostelMaster1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer division by &H10000 shifts the modifier bits down: Shift gives 1, Ctrl gives 2,
        ' Alt gives 4. So Shift = 2 means Ctrl alone; Ctrl+Shift+S gives 3 and does not save.
        Dim Shift As Short = e.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If

        If KeyCode = Asc("S") And Shift = 2 Then '=====================  'Ctrl + S  (Save)
            SaveData()
        ElseIf KeyCode = Asc("D") And Shift = 2 And ByteOperation <> GC__ADDNEW Then '================= Delete
            ByteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            SaveData()
        End If
    End Sub

    Private Sub ExitPoint()
        cmbHostelName.Text = ""
        txtRoomNo.Text = ""
        txtBedNo.Text = ""
        Me.Close()
    End Sub

    Private Sub cmbHostelName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHostelName.LostFocus
        CheckExists()
        ' The grid lists a whole hostel, so only hostel changes refresh it; room and bed changes
        ' below only rerun the lookup.
        FillGrid()
    End Sub

    Private Sub cmbHostelName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHostelName.SelectedValueChanged
        CheckExists()
        FillGrid()
    End Sub

    Private Sub txtRoomNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRoomNo.LostFocus
        CheckExists()
    End Sub

    Private Sub txtBedNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBedNo.LostFocus
        CheckExists()
    End Sub

    ''' <summary>
    ''' Looks up the bed by the trimmed three-part key. If found, it loads status and registration
    ''' number, locks the key fields so the record being modified cannot change key, and enters
    ''' MODIFY. Otherwise it unlocks them and enters NEW. For example, hostel "A", room "101", bed
    ''' "1" stored with AllotedToReg 0 gives MODIFY with lngRegNo 0, so deletion is allowed.
    ''' </summary>
    Private Sub CheckExists()
        Dim mycn As Object = New OleDb.OleDbConnection
        mycn.ConnectionString = ConString
        mycn.Open()

        Dim cmd As OleDbCommand
        Dim DBRead As OleDbDataReader

        cmd = New OleDbCommand("Select Status,AllotedToReg From P_HostelMaster Where HostelName=? And RoomNo=? And BedNo=?", mycn)
        cmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
        cmd.Parameters.Add(New OleDbParameter("@RoomNo", Trim(txtRoomNo.Text)))
        cmd.Parameters.Add(New OleDbParameter("@BedNo", Trim(txtBedNo.Text)))
        DBRead = cmd.ExecuteReader
        If DBRead.Read = True Then
            cmbStatus.Text = DBRead.GetString(0)
            ' The registration column is read as a 64-bit integer to fill lngRegNo.
            lngRegNo = DBRead.GetInt64(1)
            cmbHostelName.Enabled = False
            txtRoomNo.Enabled = False
            txtBedNo.Enabled = False
            ByteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
        Else
            lngRegNo = 0
            cmbHostelName.Enabled = True
            txtRoomNo.Enabled = True
            txtBedNo.Enabled = True
            ByteOperation = GC__ADDNEW
            txtOperation.Text = "NEW"
        End If
        mycn.Close()
    End Sub

    Private Sub FillGrid()

        Dim cmd As OleDbCommand
        Dim dbread As OleDbDataReader
        Dim mycn As Object = New OleDb.OleDbConnection
        ' Returns before opening the connection when no hostel is chosen.
        If Trim(cmbHostelName.Text) = "" Then Exit Sub
        Dim i As Integer
        ' Row 0 is the header, so data starts at row 1.
        i = 1
        Grid.Clear()
        Grid.FormatString = "|||||<Room No.|<Bed No.|<Status"
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0

        Grid.ColWidth(5) = 2000
        Grid.ColWidth(6) = 2000
        Grid.ColWidth(7) = 2000
        mycn.ConnectionString = ConString
        mycn.Open()
        cmd = New OleDbCommand("Select RoomNo,BedNo,Status From P_HostelMaster Where HostelName=? Order by RoomNo", mycn)
        cmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
        dbread = cmd.ExecuteReader
        Do While (dbread.Read = True)
            Grid.Col = 5
            Grid.Row = i
            Grid.Text = dbread.GetString(0)
            Grid.Col = 6
            Grid.Row = i
            Grid.Text = dbread.GetString(1)
            Grid.Col = 7
            Grid.Row = i
            Grid.Text = dbread.GetString(2)

            ' Each record fills row i and then adds a row, leaving one spare blank row at the end.
            ' With three beds Rows goes 2 to 5, and the trim below makes it 4: the header plus
            ' three.
            Grid.Rows = Grid.Rows + 1
            i = i + 1
        Loop
        ' With no beds Rows drops from 2 to 1, leaving only the header, and the selection step is
        ' skipped.
        Grid.Rows = Grid.Rows - 1
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            ' Selects the whole first data row, from column 0 to the last column.
            Grid.ColSel = Grid.Cols - 1
        End If
        mycn.Close()
    End Sub

    Private Sub SaveData()

        ' Rights are checked before anything else, so a refused user gets no validation prompts
        ' and no connection is opened.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new hostel master record.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify hostel master record.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete hostel master record.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim mycn As Object = New OleDb.OleDbConnection
        mycn.ConnectionString = ConString
        mycn.Open()

        If Trim(cmbHostelName.Text) = "" Then
            MsgBox("Hostel Name Should Not be Blank", MsgBoxStyle.Critical)
            cmbHostelName.Focus()
            mycn.Close()
            Exit Sub
        End If
        If Trim(txtRoomNo.Text) = "" Then
            MsgBox("Room Number Should Not be Blank", MsgBoxStyle.Critical)
            txtRoomNo.Focus()
            mycn.Close()
            Exit Sub
        End If
        If Trim(txtBedNo.Text) = "" Then
            MsgBox("Bed Number Should Not be Blank", MsgBoxStyle.Critical)
            txtBedNo.Focus()
            mycn.Close()
            Exit Sub
        End If
        ' An allotted bed cannot be deleted. The mode goes back to MODIFY so the next save updates
        ' the record instead.
        If ByteOperation = GC__DELETE AndAlso lngRegNo <> 0 Then
            MsgBox("Deletion Ristricted...! This Bed No. Is Alloted To Registration No. " & lngRegNo, MsgBoxStyle.Critical)
            ByteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            mycn.Close()
            Exit Sub
        End If

        Dim trn As OleDb.OleDbTransaction
        Dim cmd As OleDbCommand
        ShowQuit(ByteOperation)
        ' The save runs only when ShowQuit leaves MYQUIT at YES.
        If MYQUIT = YES Then
            ' The insert, update or delete runs in one transaction and is committed only if it
            ' succeeds.
            trn = mycn.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then '=================================================== ADDNEW
                    cmd = New OleDbCommand("Insert Into P_HostelMaster (HostelName,RoomNo,BedNo,Status,AllotedToReg) Values(?,?,?,?,?)", mycn)
                    cmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@RoomNo", Trim(txtRoomNo.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@BedNo", Trim(txtBedNo.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@Status", Trim(cmbStatus.Text)))
                    ' New beds always start unallotted.
                    cmd.Parameters.Add(New OleDbParameter("@AllotedToReg", 0))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                ElseIf ByteOperation = GC__MODIFY Then '=============================================== MODIFY
                    ' Only Status changes; the key fields are locked by CheckExists while in
                    ' MODIFY.
                    cmd = New OleDbCommand("Update P_HostelMaster Set Status=? Where HostelName=? And RoomNo=? And BedNo=?", mycn)
                    cmd.Parameters.Add(New OleDbParameter("@Status", Trim(cmbStatus.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@RoomNo", Trim(txtRoomNo.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@BedNo", Trim(txtBedNo.Text)))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                ElseIf ByteOperation = GC__DELETE Then '======================================================= Delete
                    cmd = New OleDbCommand("Delete From P_HostelMaster Where HostelName=? And RoomNo=? And BedNo=?", mycn)
                    cmd.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@RoomNo", Trim(txtRoomNo.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@BedNo", Trim(txtBedNo.Text)))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If
                trn.Commit()
                mycn.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' Rolls back the failed statement after the error message has been shown.
                trn.Rollback()
                mycn.Close()
            End Try
            ' Runs after either commit or rollback, then calls ShowHostelMaster with GC__ADDNEW.
            Me.Close()
            ShowHostelMaster(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' A declined delete returns to MODIFY, so a later Ctrl+S updates rather than deletes.
            ByteOperation = GC__MODIFY
        End If
        ' Closes the connection on every path that reaches the end, including a declined save.
        mycn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub
End Class
