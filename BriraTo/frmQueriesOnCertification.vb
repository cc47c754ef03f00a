''' <summary>
''' Exports certificate query results from the database into a new, visible Excel workbook. The send
''' button looks at the selected tab, checks the print permission, and then runs either the
''' character-certificate export or the transfer-certificate export. Each export writes title and
''' header rows 1 to 4, builds an optional issue-date filter in the shared strCond field, runs a
''' join of P_Student with the matching certificate table ordered by IssueDate, and writes one sheet
''' row per record starting at row 5. Escape closes the form and Enter moves focus like Tab.
''' </summary>
Public Class frmQueriesOnCertification
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Permission object read for its Print flag, which gates both exports in cmdSend_Click.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(960)


    ''' <summary>
    ''' Extra WHERE text shared by both exports. Each query resets it to empty, so no filter carries
    ''' over between runs.
    ''' </summary>
    Dim strCond As String

    Private Sub frmQueriesOnCertification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The connection is opened and closed around the MDI parent assignment but nothing is read
        ' from it. If Open throws, the form is never attached to MDIParent1.
        Dim ConF As Object = New OleDb.OleDbConnection
        ConF.ConnectionString = DatabaseLibrary.ConString
        ConF.Open()
        Me.MdiParent = MDIParent1
        ConF.Close()
    End Sub

    Private Sub frmQueriesOnCertification_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is remapped to a Tab keystroke, so pressing Enter walks the form's controls in tab
        ' order. Escape closes the form through ExitPoint.
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        ' The choice depends on the tab page's Name, not its caption. If the selected tab is
        ' neither name, the click does nothing.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            ' Only the exact value "Y" allows the export. Any other value, including lowercase,
            ' shows the refusal message.
            If Perm.Print = "Y" Then
                QueryOnCharacterCertificate()
            Else
                MsgBox("You are not authorised to print the result of query on Character Certificate.", MsgBoxStyle.Information)
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
            If Perm.Print = "Y" Then
                QueryOnTransferCertificate()
            Else
                MsgBox("You are not authorised to print the result of query on Transfer Certificate.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub QueryOnTransferCertificate()
        Dim Rs As OleDb.OleDbDataReader
        Dim S As String
        Dim Row As Int64
        ' A new Excel instance is started on each call. It stays hidden until all rows are
        ' written, so the user sees only the finished sheet.
        Dim MyExcel As New Excel.Application
        Dim Conf As Object = New OleDb.OleDbConnection
        Conf.ConnectionString = DatabaseLibrary.ConString
        Conf.Open()
        MyExcel.Caption = "List Of Student"
        MyExcel.Workbooks.Add()
        MyExcel.Cells.Range("A1:I1").Merge()
        MyExcel.Cells.Range("A1").Value = G__COMPANYNAME
        MyExcel.Cells.Range("A1:I1").Font.Size = 18
        MyExcel.Cells.Range("A1:I1").Font.Bold = True
        MyExcel.Cells.Range("A1:I1").HorizontalAlignment = 3
        MyExcel.Cells.Range("A2:I2").Merge()
        MyExcel.Cells.Range("A2").Value = "List Of Students Who Have Got Transfer Certificate"
        MyExcel.Cells.Range("A2:I2").Font.Size = 16
        MyExcel.Cells.Range("A2:I2").Font.Bold = True
        MyExcel.Cells.Range("A2:I2").HorizontalAlignment = 3
        MyExcel.Cells.Range("A3:I3").Merge()
        MyExcel.Cells.Range("A3").Value = ""
        MyExcel.Cells.Range("A3:F3").Font.Size = 16
        MyExcel.Cells.Range("A3:F3").Font.Bold = True
        MyExcel.Cells.Range("A3:F3").HorizontalAlignment = 3
        MyExcel.Cells.Range("A4").Value = "Reg. Number"
        MyExcel.Cells.Range("A4").ColumnWidth = 12
        MyExcel.Cells.Range("B4").Value = "Student's Name"
        ' ColumnWidth applies to the whole column, so setting it through B3 still widens column B
        ' for the header and data rows.
        MyExcel.Cells.Range("B3").ColumnWidth = 30
        MyExcel.Cells.Range("C4").Value = "Father's Name"
        MyExcel.Cells.Range("C4").ColumnWidth = 30
        MyExcel.Cells.Range("D4").Value = "Course"
        MyExcel.Cells.Range("D4").ColumnWidth = 12
        MyExcel.Cells.Range("E4").Value = "Issue Date"
        MyExcel.Cells.Range("E4").ColumnWidth = 12
        MyExcel.Cells.Range("F4").Value = "Issued By"
        MyExcel.Cells.Range("F4").ColumnWidth = 12
        MyExcel.Cells.Range("G4").Value = "Certificate Number"
        MyExcel.Cells.Range("G4").ColumnWidth = 20
        MyExcel.Cells.Range("H4").Value = "Cause of Leaving"
        MyExcel.Cells.Range("H4").ColumnWidth = 20
        MyExcel.Cells.Range("I4").Value = "Remark"
        MyExcel.Cells.Range("I4").ColumnWidth = 30
        MyExcel.Cells.Range("A4:I4").Font.Size = 12
        MyExcel.Cells.Range("A4:I4").Font.Bold = True

        ' The condition starts with " And" because it is appended after the join condition in the
        ' WHERE clause. Both date bounds are inclusive, and they are formatted by
        ' MakeDateConstForDisp for the database type in G__DATABASE_ENV.
        strCond = ""
        S = ""
        If rdbDate.Checked = True Then

            ' This report reads dtFrom2 and dtTo2, while the character report reads dtFrom and
            ' dtTo. Both are switched on by the same rdbDate option.
            strCond = strCond & " And IssueDate >=" & MakeDateConstForDisp(dtFrom2.Value, G__DATABASE_ENV) & " And IssueDate <=" & MakeDateConstForDisp(dtTo2.Value, G__DATABASE_ENV) & " "
            S = S & " Issue date from " & dtFrom2.Text & " to " & dtTo2.Text
        End If
        ' Row 3 holds the filter description, or stays blank when no date range is chosen.
        MyExcel.Cells.Range("A3").Value = S
        ' Column positions in this SELECT must match the Get calls in the loop below. Index 0 is
        ' read as Int64, index 4 as DateTime, and the rest as strings, except index 7, which is
        ' also read as Int64.
        Dim Cmd As New OleDb.OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName,CourseCode,IssueDate,UserCode,CertificateNoPrefix,CertificateNo,CouseofLeaving,P_TransferCertificate.Remark From P_Student,P_TransferCertificate Where P_Student.Registration_No=P_TransferCertificate.Registration_No " & strCond & " Order By IssueDate", Conf)
        Rs = Cmd.ExecuteReader()
        Try
        ' Data starts at row 5, just below the header row 4. Row always ends one past the last
        ' written line.
        Row = 5
        While (Rs.Read())
            MyExcel.Cells.Range("A" & Trim(Row)).Value = Rs.GetInt64(0)
            MyExcel.Cells.Range("B" & Trim(Row)).Value = Trim(Rs.GetString(1))
            MyExcel.Cells.Range("C" & Trim(Row)).Value = Trim(Rs.GetString(2))
            MyExcel.Cells.Range("D" & Trim(Row)).Value = Trim(Rs.GetString(3))
            MyExcel.Cells.Range("E" & Trim(Row)).Value = Format(Rs.GetDateTime(4), "dd-MMM-yyyy")
            MyExcel.Cells.Range("F" & Trim(Row)).Value = Trim(Rs.GetString(5))
            ' Str puts a leading space before a non-negative number. For example, prefix "TC" and
            ' number 42 give "TC 42".
            MyExcel.Cells.Range("G" & Trim(Row)).Value = Trim(Rs.GetString(6)) & Str(Rs.GetInt64(7))
            MyExcel.Cells.Range("H" & Trim(Row)).Value = Trim(Rs.GetString(8))
            MyExcel.Cells.Range("I" & Trim(Row)).Value = Trim(Rs.GetString(9))
            Row += 1
        End While
        Catch
            Rs.Close()
            Conf.Close()
            MyExcel.DisplayAlerts = False
            MyExcel.Quit()
            Throw
        End Try
        ' The border range runs from row 3 to the last data row. With three records, Row ends at
        ' 8, so A3:I7 is bordered. With no records, Row - 1 is 4, so only the subtitle and header
        ' rows get borders.
        MyExcel.Cells.Range("A3:I" & Trim(Row - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        MyExcel.Cells.Range("A3:I" & Trim(Row - 1)).Font.Size = 10
        Cmd = Nothing
        Rs = Nothing
        ' Excel is shown only after all rows are written and formatted.
        MyExcel.Visible = True
        Conf.Close()
    End Sub

    Private Sub QueryOnCharacterCertificate()
        Dim Rs As OleDb.OleDbDataReader
        Dim S As String
        Dim Row As Int64
        Dim MyExcel As New Excel.Application
        Dim Conf As Object = New OleDb.OleDbConnection
        Conf.ConnectionString = DatabaseLibrary.ConString
        Conf.Open()
        MyExcel.Caption = "List Of Student"
        MyExcel.Workbooks.Add()
        MyExcel.Cells.Range("A1:F1").Merge()
        MyExcel.Cells.Range("A1").Value = G__COMPANYNAME
        MyExcel.Cells.Range("A1:F1").Font.Size = 18
        MyExcel.Cells.Range("A1:F1").Font.Bold = True
        MyExcel.Cells.Range("A1:F1").HorizontalAlignment = 3
        MyExcel.Cells.Range("A2:F2").Merge()
        MyExcel.Cells.Range("A2").Value = "List Of Students Who Have Got Character Certificate"
        MyExcel.Cells.Range("A2:F2").Font.Size = 16
        MyExcel.Cells.Range("A2:F2").Font.Bold = True
        MyExcel.Cells.Range("A2:F2").HorizontalAlignment = 3
        MyExcel.Cells.Range("A3:F3").Merge()
        MyExcel.Cells.Range("A3").Value = ""
        MyExcel.Cells.Range("A3:F3").Font.Size = 16
        MyExcel.Cells.Range("A3:F3").Font.Bold = True
        MyExcel.Cells.Range("A3:F3").HorizontalAlignment = 3
        MyExcel.Cells.Range("A4").Value = "Reg. Number"
        MyExcel.Cells.Range("A4").ColumnWidth = 12
        MyExcel.Cells.Range("B4").Value = "Student's Name"
        MyExcel.Cells.Range("B3").ColumnWidth = 30
        MyExcel.Cells.Range("C4").Value = "Father's Name"
        MyExcel.Cells.Range("C4").ColumnWidth = 30
        MyExcel.Cells.Range("D4").Value = "Course"
        MyExcel.Cells.Range("D4").ColumnWidth = 12
        MyExcel.Cells.Range("E4").Value = "Issue Date"
        MyExcel.Cells.Range("E4").ColumnWidth = 12
        MyExcel.Cells.Range("F4").Value = "Issued By"
        MyExcel.Cells.Range("F4").ColumnWidth = 12
        MyExcel.Cells.Range("A4:F4").Font.Size = 12
        MyExcel.Cells.Range("A4:F4").Font.Bold = True

        ' Same filter construction as the transfer report, using the dtFrom and dtTo pickers.
        strCond = ""
        S = ""
        If rdbDate.Checked = True Then

            strCond = strCond & " And IssueDate >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And IssueDate <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " "
            S = S & " Issue date from " & dtFrom.Text & " to " & dtTo.Text
        End If
        MyExcel.Cells.Range("A3").Value = S
        ' Six selected columns map one-to-one onto sheet columns A to F.
        Dim Cmd As New OleDb.OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName,CourseCode,IssueDate,UserCode From P_Student,P_CharacterCertificate Where P_Student.Registration_No=P_CharacterCertificate.Registration_No " & strCond & " Order By IssueDate", Conf)
        Rs = Cmd.ExecuteReader()
        Try
        Row = 5
        While (Rs.Read())
            MyExcel.Cells.Range("A" & Trim(Row)).Value = Rs.GetInt64(0)
            MyExcel.Cells.Range("B" & Trim(Row)).Value = Trim(Rs.GetString(1))
            MyExcel.Cells.Range("C" & Trim(Row)).Value = Trim(Rs.GetString(2))
            MyExcel.Cells.Range("D" & Trim(Row)).Value = Trim(Rs.GetString(3))
            MyExcel.Cells.Range("E" & Trim(Row)).Value = Format(Rs.GetDateTime(4), "dd-MMM-yyyy")
            MyExcel.Cells.Range("F" & Trim(Row)).Value = Trim(Rs.GetString(5))
            Row += 1
        End While
        Catch
            Rs.Close()
            Conf.Close()
            MyExcel.DisplayAlerts = False
            MyExcel.Quit()
            Throw
        End Try
        ' Same border rule as the transfer report, limited to columns A to F.
        MyExcel.Cells.Range("A3:F" & Trim(Row - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        MyExcel.Cells.Range("A3:F" & Trim(Row - 1)).Font.Size = 10
        Cmd = Nothing
        Rs = Nothing
        MyExcel.Visible = True
        Conf.Close()
    End Sub

End Class
