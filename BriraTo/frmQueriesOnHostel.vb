' Exports hostel bed allotments to a new Excel workbook, filtered by a chosen hostel or "All" and
' optionally by allotment date. On load, the hostel list is filled from P_HostelMaster. The export
' button checks the display permission in Perm and then calls QueryOnHostel. That method writes
' title and header rows, then reads bed rows ordered by hostel, room and bed. For each allotted
' bed it runs a second query against P_Student on the same open connection to fill the student
' columns.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Data.OleDb

Public Class frmQueriesOnHostel
    Dim SessionCode As Byte
    ''' <summary>
    ''' Holds the WHERE fragments for the current export; it is rebuilt from scratch on each
    ''' QueryOnHostel call.
    ''' </summary>
    Dim strCond As String
    ''' <summary>
    ''' Its Display flag decides whether the hostel allotment export may run; it is created once per
    ''' form instance.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(860)

    Private Sub frmQueriesOnHostel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ConnectionObj As Object = New OleDbConnection
        Dim CommandDetail As OleDbCommand
        Dim rsDetail As OleDbDataReader

        ' This connection serves only the hostel list and is closed at the end of Load.
        ConnectionObj.ConnectionString = ConString
        ConnectionObj.Open()
        MdiParent = MDIParent1

        CommandDetail = New OleDbCommand("Select Distinct HostelName From P_HostelMaster", ConnectionObj)
        rsDetail = CommandDetail.ExecuteReader()
        ' "All" is added first so it can be the default, and QueryOnHostel treats it as no hostel
        ' filter.
        cmbHostelName.Items.Add("All")
        Do While rsDetail.Read()
            cmbHostelName.Items.Add(Trim(rsDetail.GetString(0)))
        Loop
        cmbHostelName.Text = "All"
        CommandDetail = Nothing
        rsDetail = Nothing

        ' Checking rdbDate raises rdbDate_CheckedChanged, which enables the date pickers.
        rdbDate.Checked = True
        rdbAll.Checked = True

        ConnectionObj.Close()
    End Sub

    Private Sub frmQueriesOnHostel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Keys.Escape and Keys.Enter equal the character codes 27 and 13, so the key's ASCII value
        ' can be compared with them directly.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            ' Turns Enter into Tab, so Enter moves focus to the next control.
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdSendToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendToExcel.Click
        ' The action depends on the selected tab's name; only TabPage1 produces an export, and
        ' TabPage2 currently does nothing.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            ' Only a Display value of exactly "Y" allows the export.
            If Perm.Display <> "Y" Then
                MsgBox("You are not authorised to show query on hostel allotment.", MsgBoxStyle.Information)
                Exit Sub
            End If
            QueryOnHostel()
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then

        End If
    End Sub

    Private Sub QueryOnHostel()
        Dim CmdHostel As OleDbCommand
        Dim CmdStudent As OleDbCommand
        Dim rsHostel As OleDbDataReader
        Dim rsStudent As OleDbDataReader
        Dim RowCnt As Long
        Dim i As Long
        Dim j As Long
        Dim k As Long

        Dim oXL As Excel.Application

        ' Excel stays hidden until every row is written; it is shown at the end.
        oXL = New Excel.Application()
        Dim ConnectionObj As Object = New OleDbConnection

        ConnectionObj.ConnectionString = ConString
        ConnectionObj.Open()
        ' The Finally block closes the database connection even if reading or writing to Excel
        ' throws.
        Try

        oXL.Caption = "Hostel Allotment Status"
        oXL.Workbooks.Add()
        ' The merge spans A to O, matching the 15 report columns set up in row 3.
        oXL.Cells.Range("A1:O1").Merge()
        oXL.Cells.Range("A1").Value = "Hostel Allotment Status"
        oXL.Cells.Range("A1:O1").Font.Size = 16
        oXL.Cells.Range("A1:O1").Font.Bold = True
        oXL.Cells.Range("A1:O1").HorizontalAlignment = 3

        oXL.Cells.Range("A2:O2").Merge()
        oXL.Cells.Range("A2").Value = G__COMPANYNAME
        oXL.Cells.Range("A2:O2").Font.Size = 16
        oXL.Cells.Range("A2:O2").Font.Bold = True
        oXL.Cells.Range("A2:O2").HorizontalAlignment = 3

        ' Row 3 holds the column headers, and ColumnWidth is measured in characters.
        oXL.Cells.Range("A3").Value = "Hostel Name"
        oXL.Cells.Range("A3").ColumnWidth = 30
        oXL.Cells.Range("B3").Value = "Room #"
        oXL.Cells.Range("B3").ColumnWidth = 8
        oXL.Cells.Range("C3").Value = "Bed #"
        oXL.Cells.Range("C3").ColumnWidth = 8
        oXL.Cells.Range("D3").Value = "Room Status"
        oXL.Cells.Range("D3").ColumnWidth = 12
        oXL.Cells.Range("E3").Value = "Allotment Status"
        oXL.Cells.Range("E3").ColumnWidth = 16
        oXL.Cells.Range("F3").Value = "Alloted Date"
        oXL.Cells.Range("F3").ColumnWidth = 12
        oXL.Cells.Range("G3").Value = "Reg. Number"
        oXL.Cells.Range("G3").ColumnWidth = 12
        oXL.Cells.Range("H3").Value = "Student’s Name"
        oXL.Cells.Range("H3").ColumnWidth = 25
        oXL.Cells.Range("I3").Value = "Course"
        oXL.Cells.Range("I3").ColumnWidth = 10
        oXL.Cells.Range("J3").Value = "Address"
        oXL.Cells.Range("J3").ColumnWidth = 15
        oXL.Cells.Range("K3").Value = "Location"
        oXL.Cells.Range("K3").ColumnWidth = 15
        oXL.Cells.Range("L3").Value = "City"
        oXL.Cells.Range("L3").ColumnWidth = 15
        oXL.Cells.Range("M3").Value = "State"
        oXL.Cells.Range("M3").ColumnWidth = 15
        oXL.Cells.Range("N3").Value = "Contact1"
        oXL.Cells.Range("N3").ColumnWidth = 12
        oXL.Cells.Range("O3").Value = "Contact2"
        oXL.Cells.Range("O3").ColumnWidth = 12
        oXL.Cells.Range("A3:O3").Font.Size = 10
        oXL.Cells.Range("A3:O3").Font.Bold = True

        ' Resetting the condition stops filters from a previous export from piling up in the
        ' shared field.
        strCond = ""
        If rdbDate.Checked Then
            ' Both date bounds are inclusive and are inlined as literals. The extra AllotedToReg >
            ' 0 limits a date-filtered export to allotted beds only.
            strCond = strCond & " And AllotedDate >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And AllotedDate <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " And AllotedToReg > 0 "
        End If

        If Trim(cmbHostelName.Text) <> "All" Then
            ' OleDb binds ? placeholders by position, so the parameter is added under the same
            ' test as the placeholder to keep the two matched.
            strCond = strCond & " And HostelName=?"
        End If
        ' The base clause AllotedToReg >= 0 keeps both free beds (0) and allotted beds (>0). The
        ' ordering groups rows by hostel, then room, then bed.
        CmdHostel = New OleDbCommand("Select HostelName,RoomNo,BedNo,Status,AllotedToReg,AllotedDate From P_HostelMaster Where AllotedToReg >=0 " & strCond & " Order By HostelName,RoomNo,BedNo", ConnectionObj)

        If Trim(cmbHostelName.Text) <> "All" Then
            CmdHostel.Parameters.Add(New OleDbParameter("@HostelName", Trim(cmbHostelName.Text)))
        End If

        ' i counts every bed listed, j counts beds marked Damaged, and k counts allotted beds.
        i = 0
        j = 0
        k = 0

        rsHostel = CmdHostel.ExecuteReader()
        ' Data starts at row 4, directly below the header row.
        RowCnt = 4
        Do While rsHostel.Read()
            i = i + 1
            oXL.Cells.Range("A" & Trim(RowCnt)).Value = Trim(rsHostel.GetString(0))
            oXL.Cells.Range("B" & Trim(RowCnt)).Value = Trim(rsHostel.GetString(1))
            oXL.Cells.Range("C" & Trim(RowCnt)).Value = Trim(rsHostel.GetString(2))
            oXL.Cells.Range("D" & Trim(RowCnt)).Value = Trim(rsHostel.GetString(3))
            ' Damaged beds are counted whether or not they are allotted, which is why the summary
            ' label says "Inc. Alloted".
            If Trim(rsHostel.GetString(3)) = "Damaged" Then
                j = j + 1
            End If
            ' A positive registration number means the bed is allotted, while zero gives
            ' "Available" with the remaining columns left blank.
            If rsHostel.GetInt64(4) > 0 Then
                k = k + 1
                oXL.Cells.Range("E" & Trim(RowCnt)).Value = "Alloted"
                oXL.Cells.Range("F" & Trim(RowCnt)).Value = Format(rsHostel.GetDateTime(5), "dd-MMM-yyyy")
                ' Looks up the student for this bed by the integer registration number read from
                ' the hostel row.
                CmdStudent = New OleDbCommand("Select StudentName,CourseCode,Address,Location,City,State,Contact_No1,Contact_No2 From P_Student Where Registration_No=" & rsHostel.GetInt64(4) & "", ConnectionObj)
                rsStudent = CmdStudent.ExecuteReader()
                ' If no student matches, columns G to O stay empty, but E and F still show the bed
                ' as allotted.
                If rsStudent.Read Then
                    oXL.Cells.Range("G" & Trim(RowCnt)).Value = rsHostel.GetInt64(4)
                    oXL.Cells.Range("H" & Trim(RowCnt)).Value = Trim(rsStudent.GetString(0))
                    oXL.Cells.Range("I" & Trim(RowCnt)).Value = Trim(rsStudent.GetString(1))
                    oXL.Cells.Range("J" & Trim(RowCnt)).Value = Trim(rsStudent.GetString(2))
                    oXL.Cells.Range("K" & Trim(RowCnt)).Value = Trim(rsStudent.GetString(3))
                    oXL.Cells.Range("L" & Trim(RowCnt)).Value = Trim(rsStudent.GetString(4))
                    oXL.Cells.Range("M" & Trim(RowCnt)).Value = Trim(rsStudent.GetString(5))
                    oXL.Cells.Range("N" & Trim(RowCnt)).Value = Trim(rsStudent.GetString(6))
                    oXL.Cells.Range("O" & Trim(RowCnt)).Value = Trim(rsStudent.GetString(7))
                End If
                rsStudent.Close()
                CmdStudent = Nothing
                rsStudent = Nothing
            Else
                oXL.Cells.Range("E" & Trim(RowCnt)).Value = "Available"
            End If
            RowCnt = RowCnt + 1
        Loop
        ' RowCnt - 1 is the last data row written, so the borders cover the header row plus every
        ' data row.
        oXL.Cells.Range("A3:O" & Trim(RowCnt - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        oXL.Cells.Range("A4:O" & Trim(RowCnt - 1)).Font.Size = 10

        ' The summary is written only without the date filter, because that filter drops free beds
        ' and would skew the counts. Example: 10 beds, 4 allotted and 1 damaged give Total 10,
        ' Alloted 4, Available 6 and Damaged 1, placed in rows RowCnt+1 to RowCnt+5 with row
        ' RowCnt left blank.
        If rdbDate.Checked = False Then
            oXL.Cells.Range("A" & Trim(RowCnt + 1)).Value = "Status Summary"
            oXL.Cells.Range("A" & Trim(RowCnt + 2)).Value = "Total Beds"
            oXL.Cells.Range("B" & Trim(RowCnt + 2)).Value = i
            oXL.Cells.Range("A" & Trim(RowCnt + 3)).Value = "Total Alloted Beds"
            oXL.Cells.Range("B" & Trim(RowCnt + 3)).Value = k
            oXL.Cells.Range("A" & Trim(RowCnt + 4)).Value = "Total Available Beds (Inc. Damaged)"
            ' The available count is every bed minus the allotted beds, so damaged free beds are
            ' included in it.
            oXL.Cells.Range("B" & Trim(RowCnt + 4)).Value = i - k
            oXL.Cells.Range("A" & Trim(RowCnt + 5)).Value = "Total Damaged Beds (Inc. Alloted)"
            oXL.Cells.Range("B" & Trim(RowCnt + 5)).Value = j
            oXL.Cells.Range("A" & Trim(RowCnt + 1) & ":" & "B" & Trim(RowCnt + 1)).Merge()
            oXL.Cells.Range("A" & Trim(RowCnt + 1) & ":" & "B" & Trim(RowCnt + 1)).HorizontalAlignment = 3
            oXL.Cells.Range("A" & Trim(RowCnt + 1) & ":" & "B" & Trim(RowCnt + 1)).Font.Bold = True
            oXL.Cells.Range("A" & Trim(RowCnt + 1) & ":" & "B" & Trim(RowCnt + 5)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            oXL.Cells.Range("A" & Trim(RowCnt + 1) & ":" & "B" & Trim(RowCnt + 5)).Font.Size = 10
        End If

        CmdHostel = Nothing
        rsHostel = Nothing

        ' Makes the finished workbook visible to the user. The Excel instance is left open for
        ' them.
        oXL.Visible = True
        Finally
            ConnectionObj.Close()
        End Try
    End Sub

    Private Sub rdbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDate.CheckedChanged
        ' The date pickers can be used only when the date filter is selected.
        If rdbDate.Checked Then
            dtFrom.Enabled = True
            dtTo.Enabled = True
        Else
            dtFrom.Enabled = False
            dtTo.Enabled = False
        End If
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ' The Exit button shares ExitPoint with the Escape key.
        ExitPoint()
    End Sub


End Class
