Imports System.Data.OleDb

''' <summary>
''' Query screen on receipt vouchers: the voucher lines of a period (or all), of one receipt head
''' and one user or all, sent to Excel like the other frmQueriesOn... screens.
''' </summary>
Public Class frmQueriesOnReceiptVoucher
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(800)
    Dim strCond As String

    Private Sub frmQueriesOnReceiptVoucher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ConnectionObj As Object = New OleDbConnection
        Dim CommandDetail As OleDbCommand
        Dim rsDetail As OleDbDataReader

        ConnectionObj.ConnectionString = ConString
        ConnectionObj.Open()
        MdiParent = MDIParent1

        ' "All" is the first item of both lists and means no filter on that field.
        CommandDetail = New OleDbCommand("Select RC_Desc From P_ReceiptHead Order By RC_Desc", ConnectionObj)
        rsDetail = CommandDetail.ExecuteReader()
        cmbReceiptHead.Items.Add("All")
        Do While rsDetail.Read()
            cmbReceiptHead.Items.Add(Trim(rsDetail.GetString(0)))
        Loop
        cmbReceiptHead.Text = "All"

        CommandDetail = New OleDbCommand("Select U_ID From P_User", ConnectionObj)
        rsDetail = CommandDetail.ExecuteReader()
        cmbUser.Items.Add("All")
        Do While rsDetail.Read()
            cmbUser.Items.Add(Trim(rsDetail.GetString(0)))
        Loop
        cmbUser.Text = "All"
        CommandDetail = Nothing
        rsDetail = Nothing

        dtFrom.Value = G__CUR_DATE
        dtTo.Value = G__CUR_DATE
        rdbDate.Checked = True

        ConnectionObj.Close()
    End Sub

    Private Sub frmQueriesOnReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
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
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to show query on receipt voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If
        QueryOnReceiptVoucher()
    End Sub

    Private Sub QueryOnReceiptVoucher()
        Dim Cmd As OleDbCommand
        Dim Rs As OleDbDataReader
        Dim Row As Long
        Dim dblTotal As Double
        Dim S As String
        Dim MyExcel As New Excel.Application
        Dim Conf As Object = New OleDbConnection
        Conf.ConnectionString = ConString
        Conf.Open()

        MyExcel.Caption = "Receipt Vouchers"
        MyExcel.Workbooks.Add()
        MyExcel.Cells.Range("A1:J1").Merge()
        MyExcel.Cells.Range("A1").Value = G__COMPANYNAME
        MyExcel.Cells.Range("A1:J1").Font.Size = 18
        MyExcel.Cells.Range("A1:J1").Font.Bold = True
        MyExcel.Cells.Range("A1:J1").HorizontalAlignment = 3
        MyExcel.Cells.Range("A2:J2").Merge()
        MyExcel.Cells.Range("A2").Value = "List Of Receipt Vouchers"
        MyExcel.Cells.Range("A2:J2").Font.Size = 16
        MyExcel.Cells.Range("A2:J2").Font.Bold = True
        MyExcel.Cells.Range("A2:J2").HorizontalAlignment = 3
        MyExcel.Cells.Range("A3:J3").Merge()
        MyExcel.Cells.Range("A3:J3").HorizontalAlignment = 3
        MyExcel.Cells.Range("A4").Value = "V. Number"
        MyExcel.Cells.Range("A4").ColumnWidth = 10
        MyExcel.Cells.Range("B4").Value = "V. Date"
        MyExcel.Cells.Range("B4").ColumnWidth = 12
        MyExcel.Cells.Range("C4").Value = "Reg. Number"
        MyExcel.Cells.Range("C4").ColumnWidth = 12
        MyExcel.Cells.Range("D4").Value = "Student's Name"
        MyExcel.Cells.Range("D4").ColumnWidth = 30
        MyExcel.Cells.Range("E4").Value = "Father's Name"
        MyExcel.Cells.Range("E4").ColumnWidth = 30
        MyExcel.Cells.Range("F4").Value = "Course"
        MyExcel.Cells.Range("F4").ColumnWidth = 10
        MyExcel.Cells.Range("G4").Value = "Receipt Head"
        MyExcel.Cells.Range("G4").ColumnWidth = 25
        MyExcel.Cells.Range("H4").Value = "Amount"
        MyExcel.Cells.Range("H4").ColumnWidth = 12
        MyExcel.Cells.Range("I4").Value = "User"
        MyExcel.Cells.Range("I4").ColumnWidth = 10
        MyExcel.Cells.Range("J4").Value = "Status"
        MyExcel.Cells.Range("J4").ColumnWidth = 10
        MyExcel.Cells.Range("A4:J4").Font.Size = 12
        MyExcel.Cells.Range("A4:J4").Font.Bold = True

        ' Each condition starts with " And" and its "?" values are added below in the same order.
        strCond = ""
        S = ""
        If rdbDate.Checked = True Then
            strCond = strCond & " And V_Date >=? And V_Date <=?"
            S = S & " Voucher date from " & dtFrom.Text & " to " & dtTo.Text
        End If
        If Trim(cmbReceiptHead.Text) <> "All" Then
            strCond = strCond & " And RC_Code=?"
            S = S & " Receipt head " & Trim(cmbReceiptHead.Text)
        End If
        If Trim(cmbUser.Text) <> "All" Then
            strCond = strCond & " And UserCode=?"
            S = S & " By user " & Trim(cmbUser.Text)
        End If
        MyExcel.Cells.Range("A3").Value = S

        Cmd = New OleDbCommand("Select P_ReceiptVoucher.V_No,V_Date,Reg_No,StudentName,FatherName,CourseCode,RC_Code,Amount,UserCode,Flag From P_ReceiptVoucher,P_ReceiptVoucherDetails Where P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type" & strCond & " Order By V_Date,P_ReceiptVoucher.V_No,SrNo", Conf)
        If rdbDate.Checked = True Then
            Cmd.Parameters.Add(New OleDbParameter("@DateFrom", Format(dtFrom.Value, "dd-MMM-yyyy")))
            Cmd.Parameters.Add(New OleDbParameter("@DateTo", Format(dtTo.Value, "dd-MMM-yyyy")))
        End If
        If Trim(cmbReceiptHead.Text) <> "All" Then
            Cmd.Parameters.Add(New OleDbParameter("@RC_Code", Trim(GetRC_CodeToRC_Desc(cmbReceiptHead.Text))))
        End If
        If Trim(cmbUser.Text) <> "All" Then
            Cmd.Parameters.Add(New OleDbParameter("@UserCode", Trim(cmbUser.Text)))
        End If
        Rs = Cmd.ExecuteReader()
        Row = 5
        dblTotal = 0
        While Rs.Read()
            MyExcel.Cells.Range("A" & Trim(Row)).Value = Rs.GetInt64(0)
            MyExcel.Cells.Range("B" & Trim(Row)).Value = Format(Rs.GetDateTime(1), "dd-MMM-yyyy")
            MyExcel.Cells.Range("C" & Trim(Row)).Value = Rs.GetInt64(2)
            MyExcel.Cells.Range("D" & Trim(Row)).Value = Trim(Rs.GetString(3))
            MyExcel.Cells.Range("E" & Trim(Row)).Value = Trim(Rs.GetString(4))
            MyExcel.Cells.Range("F" & Trim(Row)).Value = Trim(Rs.GetString(5))
            MyExcel.Cells.Range("G" & Trim(Row)).Value = Trim(GetRC_DescToRC_Code(Rs.GetString(6)))
            MyExcel.Cells.Range("H" & Trim(Row)).Value = Rs.GetDouble(7)
            MyExcel.Cells.Range("I" & Trim(Row)).Value = Trim(Rs.GetString(8))
            ' A cancelled voucher ('C') is listed, but its amount is left out of the total.
            If Trim(Rs.GetString(9)) = "C" Then
                MyExcel.Cells.Range("J" & Trim(Row)).Value = "Cancelled"
            Else
                dblTotal = dblTotal + Rs.GetDouble(7)
            End If
            Row += 1
        End While
        MyExcel.Cells.Range("G" & Trim(Row)).Value = "Total"
        MyExcel.Cells.Range("H" & Trim(Row)).Value = dblTotal
        MyExcel.Cells.Range("A" & Trim(Row) & ":J" & Trim(Row)).Font.Bold = True
        MyExcel.Cells.Range("A3:J" & Trim(Row)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        MyExcel.Cells.Range("A5:J" & Trim(Row)).Font.Size = 10
        Cmd = Nothing
        Rs = Nothing
        MyExcel.Visible = True
        Conf.Close()
    End Sub

    ''' <summary>
    ''' The date pickers are usable only while the date-range option is selected.
    ''' </summary>
    Private Sub rdbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDate.CheckedChanged
        dtFrom.Enabled = rdbDate.Checked
        dtTo.Enabled = rdbDate.Checked
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
End Class
