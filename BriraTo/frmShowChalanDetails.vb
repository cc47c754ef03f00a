' Lists or exports bank chalan records from P_BankChalan for an optional range of chalan numbers.
' cmdShow fills the DGV1 grid, and cmdSend writes the same rows to a new Excel workbook. Both
' build the same range filter: when both boxes are empty, every row is read; when only one is
' filled, its value is copied into the other, so the range covers a single number. The two SELECT
' lists put the columns in different orders, so each handler's reader ordinals match only its own
' query. The key-press handlers pass each typed character through GetDigit and drop it when that
' call zeroes the code.
Imports System.Data.OleDb
Public Class frmShowChalanDetails

    Private Sub frmShowChalanDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes the form a child window of MDIParent1 as soon as it loads.
        Me.MdiParent = MDIParent1
    End Sub

    ''' <summary>
    ''' Fills DGV1 with one row per chalan, highest chalan number first, copying 14 of the 25
    ''' selected columns into the grid cells.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Dim sqlCommand As OleDbCommand
        Dim sqlDataReader As OleDbDataReader
        Dim sqlCriteria As String = ""
        ' For example, an empty From box and a To box of 120 set both boxes to 120, so only chalan
        ' 120 matches.
        If Trim(txtChalanNoF.Text) = "" And Trim(txtChalanNoT.Text) = "" Then
            sqlCriteria = ""
        Else
            If Trim(txtChalanNoF.Text) = "" Then txtChalanNoF.Text = txtChalanNoT.Text
            If Trim(txtChalanNoT.Text) = "" Then txtChalanNoT.Text = txtChalanNoF.Text
            ' OleDb binds ? placeholders by position, not by name, so the From value must be added
            ' before the To value below.
            sqlCriteria = " Where ChalanNo>=? and ChalanNo<=? "
        End If
        ' sqlCon is declared as Object, so its members are resolved late-bound at run time.
        Dim sqlCon As Object = New OleDbConnection
        sqlCon.ConnectionString = ConString
        ' The connection opens before Try, so a failed Open skips the Finally block and there is
        ' nothing to close.
        sqlCon.Open()
        Try
        sqlCommand = New OleDbCommand("Select ChalanNo,Chalan_Date,V_Type,FinYearCode,SessionCode,Registration_No,CourseCode,CourseName,Part_Seq_No,PartName,StudentName,FatherName,DOB,Installment_no,Installment_noTo,ChalanAmount,AmountInWord,VoucherName,SessionName,PayStatus,PayDate,PayRefId,Remark,UserCode,PaidAmount From P_BankChalan " & " " & sqlCriteria & " " & "Order by ChalanNo desc", sqlCon)
        If sqlCriteria <> "" Then
            ' CLng throws if the box text cannot convert to a Long; the exception leaves the
            ' handler after Finally closes the connection.
            sqlCommand.Parameters.AddWithValue("ChalanNoF", CLng(txtChalanNoF.Text))
            sqlCommand.Parameters.AddWithValue("ChalanNoT", CLng(txtChalanNoT.Text))
        End If
        sqlDataReader = sqlCommand.ExecuteReader()
        ' The grid is cleared first, then RowCount grows by one per record, so row j-1 always
        ' exists before its cells are set.
        DGV1.RowCount = 0
        Dim j As Integer = 1
        While sqlDataReader.Read
            DGV1.RowCount = j
            ' Ordinals follow this SELECT: 19 PayStatus, 15 ChalanAmount, 1 Chalan_Date, 20
            ' PayDate, 24 PaidAmount, 5 Registration_No, 7 CourseName, 9 PartName, 10 StudentName,
            ' 11 FatherName, 17 VoucherName, 21 PayRefId, 22 Remark. Each typed getter throws on a
            ' NULL or on a column of another type.
            DGV1.Rows(j - 1).Cells(0).Value = sqlDataReader.GetInt64(0)
            DGV1.Rows(j - 1).Cells(1).Value = sqlDataReader.GetString(19)
            DGV1.Rows(j - 1).Cells(2).Value = sqlDataReader.GetDouble(15)
            ' Builds the date text as day/month/year without zero padding, so day 5 of month 3
            ' starts with 5/3/.
            DGV1.Rows(j - 1).Cells(3).Value = sqlDataReader.GetDateTime(1).Day & "/" & sqlDataReader.GetDateTime(1).Month & "/" & sqlDataReader.GetDateTime(1).Year

            ' The comparison trims and upper-cases the status, so a stored value such as " paid "
            ' also counts. Any other status leaves the pay-date cell blank, and PayDate is not
            ' read.
            If UCase(Trim(sqlDataReader.GetString(19))) = "PAID" Then
                DGV1.Rows(j - 1).Cells(4).Value = sqlDataReader.GetDateTime(20).Day & "/" & sqlDataReader.GetDateTime(20).Month & "/" & sqlDataReader.GetDateTime(20).Year
            Else
                DGV1.Rows(j - 1).Cells(4).Value = ""
            End If
            DGV1.Rows(j - 1).Cells(5).Value = sqlDataReader.GetDouble(24)
            DGV1.Rows(j - 1).Cells(6).Value = sqlDataReader.GetInt64(5)
            DGV1.Rows(j - 1).Cells(7).Value = sqlDataReader.GetString(7)
            DGV1.Rows(j - 1).Cells(8).Value = sqlDataReader.GetString(9)
            DGV1.Rows(j - 1).Cells(9).Value = sqlDataReader.GetString(10)
            DGV1.Rows(j - 1).Cells(10).Value = sqlDataReader.GetString(11)
            DGV1.Rows(j - 1).Cells(11).Value = sqlDataReader.GetString(17)
            DGV1.Rows(j - 1).Cells(12).Value = sqlDataReader.GetString(21)
            DGV1.Rows(j - 1).Cells(13).Value = sqlDataReader.GetString(22)
            j = j + 1
        End While
        sqlCommand = Nothing
        sqlDataReader = Nothing
        Finally
        sqlCon.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes every selected column for the range to a new Excel workbook through COM automation: a
    ''' title on row 1, a note on row 2, headers on row 3 and data from row 4. There is no ORDER BY,
    ''' so row order is whatever the provider returns.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        ' Excel starts hidden and is shown only after all rows are written, and the Finally block
        ' uses that visibility to tell success from failure.
        Dim GetExcel As Excel.Application = New Excel.Application
        Dim sqlCommand As OleDbCommand
        Dim sqlDataReader As OleDbDataReader
        Dim sqlCriteria As String = ""
        If Trim(txtChalanNoF.Text) = "" And Trim(txtChalanNoT.Text) = "" Then
            sqlCriteria = ""
        Else
            If Trim(txtChalanNoF.Text) = "" Then txtChalanNoF.Text = txtChalanNoT.Text
            If Trim(txtChalanNoT.Text) = "" Then txtChalanNoT.Text = txtChalanNoF.Text
            sqlCriteria = " Where ChalanNo>=? and ChalanNo<=? "
        End If
        Dim sqlCon As Object = New OleDbConnection
        sqlCon.ConnectionString = ConString
        Try
        ' Unlike cmdShow, Open sits inside Try, so a failed open still runs the cleanup in
        ' Finally.
        sqlCon.Open()
        ' Column order here matches spreadsheet columns A to Y, so ordinal n goes to the (n+1)th
        ' column letter.
        sqlCommand = New OleDbCommand("Select ChalanNo,Chalan_Date,V_Type,VoucherName,FinYearCode,SessionCode,SessionName,Registration_No,CourseCode,CourseName,Part_Seq_No,PartName,StudentName,FatherName,DOB,Installment_no,Installment_noTo,ChalanAmount,AmountInWord,PayDate,PayRefId,PayStatus,PaidAmount,Remark,UserCode From P_BankChalan " & " " & sqlCriteria & " ", sqlCon)
        If sqlCriteria <> "" Then
            sqlCommand.Parameters.AddWithValue("ChalanNoF", CLng(txtChalanNoF.Text))
            sqlCommand.Parameters.AddWithValue("ChalanNoT", CLng(txtChalanNoT.Text))
        End If
        sqlDataReader = sqlCommand.ExecuteReader()
        ' The wait window appears only after the query has executed and is hidden in Finally on
        ' both success and failure.
        ShowWaitWindow()
        With GetExcel
            .Caption = "Chalan Details"
            .Workbooks.Add()
            ' A1:Y1 spans all 25 data columns, so the merged title sits above the whole table.
            .Cells().Range("A1:Y1").Merge()
            .Cells().Range("A1").Value = "Chalan Details"
            .Cells().Range("A1:Y1").Font.Size = 16
            .Cells().Range("A1:Y1").Font.Bold = True
            .Cells().Range("A1:Y1").HorizontalAlignment = 1
            .Cells().Range("A2:Y2").Merge()
            .Cells().Range("A2").Value = "Note=> The field PayStatus must contaion the value PAID or UNPAID and the value  01-Jan 2000 of field PayDate represent NULL"
            .Cells().Range("A2:Y2").Font.Size = 10
            .Cells().Range("A2:Y2").Font.Bold = True
            .Cells().Range("A2:Y2").HorizontalAlignment = 1
            .Cells().Range("A3").Value = "ChalanNo"
            .Cells().Range("A3").ColumnWidth = 8
            .Cells().Range("B3").Value = "Chalan_Date"
            .Cells().Range("B3").ColumnWidth = 10
            .Cells().Range("C3").Value = "V_Type"
            .Cells().Range("C3").ColumnWidth = 7
            .Cells().Range("D3").Value = "VoucherName"
            .Cells().Range("D3").ColumnWidth = 14
            .Cells().Range("E3").Value = "FinYearCode"
            .Cells().Range("E3").ColumnWidth = 8
            .Cells().Range("F3").Value = "SessionCode"
            .Cells().Range("F3").ColumnWidth = 8
            .Cells().Range("G3").Value = "SessionName"
            .Cells().Range("G3").ColumnWidth = 10
            .Cells().Range("H3").Value = "Registration_No"
            .Cells().Range("H3").ColumnWidth = 8
            .Cells().Range("I3").Value = "CourseCode"
            .Cells().Range("I3").ColumnWidth = 8
            .Cells().Range("J3").Value = "CourseName"
            .Cells().Range("J3").ColumnWidth = 10
            .Cells().Range("K3").Value = "Part_Seq_No"
            .Cells().Range("K3").ColumnWidth = 8
            .Cells().Range("L3").Value = "PartName"
            .Cells().Range("L3").ColumnWidth = 8
            .Cells().Range("M3").Value = "StudentName"
            .Cells().Range("M3").ColumnWidth = 15
            .Cells().Range("N3").Value = "FatherName"
            .Cells().Range("N3").ColumnWidth = 15
            .Cells().Range("O3").Value = "DOB"
            .Cells().Range("O3").ColumnWidth = 10
            .Cells().Range("P3").Value = "Installment_no"
            .Cells().Range("P3").ColumnWidth = 8
            .Cells().Range("Q3").Value = "Installment_noTo"
            .Cells().Range("Q3").ColumnWidth = 8
            .Cells().Range("R3").Value = "ChalanAmount"
            .Cells().Range("R3").ColumnWidth = 10
            .Cells().Range("S3").Value = "AmountInWord"
            .Cells().Range("S3").ColumnWidth = 10
            .Cells().Range("T3").Value = "PayDate"
            .Cells().Range("T3").ColumnWidth = 10
            .Cells().Range("U3").Value = "PayRefId"
            .Cells().Range("U3").ColumnWidth = 10
            .Cells().Range("V3").Value = "PayStatus"
            .Cells().Range("V3").ColumnWidth = 8
            .Cells().Range("W3").Value = "PaidAmount"
            .Cells().Range("W3").ColumnWidth = 8
            .Cells().Range("X3").Value = "Remark"
            .Cells().Range("X3").ColumnWidth = 10
            .Cells().Range("Y3").Value = "UserCode"
            .Cells().Range("Y3").ColumnWidth = 8

            ' Trim(I) turns the Long row number into text, so row 4 addresses cells such as A4 and
            ' Y4.
            Dim I As Long = 4
            While sqlDataReader.Read
                .Cells().Range("A" & Trim(I)).Value = sqlDataReader.GetInt64(0)
                ' Dates are written as formatted text rather than Excel date values.
                .Cells().Range("B" & Trim(I)).Value = Format(sqlDataReader.GetDateTime(1), "dd-MMM yy")
                ' GetByte and GetInt16 require the stored column to have exactly that type, or the
                ' read throws and the export stops.
                .Cells().Range("C" & Trim(I)).Value = sqlDataReader.GetByte(2)
                .Cells().Range("D" & Trim(I)).Value = Trim(sqlDataReader.GetString(3))
                .Cells().Range("E" & Trim(I)).Value = sqlDataReader.GetInt16(4)
                .Cells().Range("F" & Trim(I)).Value = sqlDataReader.GetByte(5)
                .Cells().Range("G" & Trim(I)).Value = Trim(sqlDataReader.GetString(6))
                .Cells().Range("H" & Trim(I)).Value = sqlDataReader.GetInt64(7)
                .Cells().Range("I" & Trim(I)).Value = Trim(sqlDataReader.GetString(8))
                .Cells().Range("J" & Trim(I)).Value = Trim(sqlDataReader.GetString(9))
                .Cells().Range("K" & Trim(I)).Value = sqlDataReader.GetByte(10)
                .Cells().Range("L" & Trim(I)).Value = Trim(sqlDataReader.GetString(11))
                .Cells().Range("M" & Trim(I)).Value = Trim(sqlDataReader.GetString(12))
                .Cells().Range("N" & Trim(I)).Value = Trim(sqlDataReader.GetString(13))
                .Cells().Range("O" & Trim(I)).Value = Format(sqlDataReader.GetDateTime(14), "dd-MMM yy")
                .Cells().Range("P" & Trim(I)).Value = sqlDataReader.GetByte(15)
                .Cells().Range("Q" & Trim(I)).Value = sqlDataReader.GetByte(16)
                .Cells().Range("R" & Trim(I)).Value = sqlDataReader.GetDouble(17)
                .Cells().Range("S" & Trim(I)).Value = Trim(sqlDataReader.GetString(18))
                .Cells().Range("T" & Trim(I)).Value = Format(sqlDataReader.GetDateTime(19), "dd-MMM yyy")
                .Cells().Range("U" & Trim(I)).Value = Trim(sqlDataReader.GetString(20))
                .Cells().Range("V" & Trim(I)).Value = Trim(sqlDataReader.GetString(21))
                .Cells().Range("W" & Trim(I)).Value = sqlDataReader.GetDouble(22)
                .Cells().Range("X" & Trim(I)).Value = Trim(sqlDataReader.GetString(23))
                .Cells().Range("Y" & Trim(I)).Value = Trim(sqlDataReader.GetString(24))
                I = I + 1
            End While

            sqlCommand = Nothing
            sqlDataReader = Nothing
            ' This line is reached only after every row has been written; making Excel visible
            ' hands the workbook over to the user.
            .Visible = True
        End With
        Finally
            sqlCon.Close()
            HideWaitWindow()
            ' If an exception occurred before Excel was made visible, Excel is still hidden, so it
            ' is quit with alerts off, discarding the unsaved workbook without a prompt. The
            ' exception still propagates afterwards.
            If Not GetExcel.Visible Then
                GetExcel.DisplayAlerts = False
                GetExcel.Quit()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Passes the typed key code to GetDigit in Unsignedint mode and reads KeyAscii back
    ''' afterwards. A zero cancels the keystroke; any other value replaces the typed character.
    ''' </summary>
    Private Sub txtChalanNoF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChalanNoF.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Call GetDigit(txtChalanNoF.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True 'discard input
        End If
    End Sub

    ''' <summary>
    ''' Applies the same key filter to the To box, checking it against that box's own current text.
    ''' </summary>
    Private Sub txtChalanNoT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChalanNoT.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Call GetDigit(txtChalanNoT.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True 'discard input
        End If
    End Sub

End Class
