' Loads a saved improvement nominal roll back into the form when the bill button is clicked. It
' reads the header row for the reference in cmbReferenceID and fills the course, part, semester
' and paper-count fields. It also sets the form-level SessionCode, PartCSeqNo and TotNoOfPapers
' fields. It then appends one grid row per student detail record, ticking the paper columns
' recorded for that student. One connection serves every query and the Finally block closes it.
Imports BriraTo.DatabaseLibrary
Partial Public Class frmNominalRollEmprove
    Inherits System.Windows.Forms.Form

    Private Sub cmdShowBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowBill.Click

        Dim Con As Object = New OleDb.OleDbConnection
        Con.ConnectionString = BriraTo.DatabaseLibrary.ConString
        Con.Open()
        Try
        Dim cmd As OleDb.OleDbCommand
        cmd = New OleDb.OleDbCommand("Select SessionCode,CourseCode,Part_Seq_No,NoOfPapers,SemesterNo From P_NominalRollEmprovTitle Where RefNo=?", Con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        Dim rs As OleDb.OleDbDataReader
        rs = cmd.ExecuteReader()
        ' If no header matches the reference, the form is left unchanged and the method returns
        ' early; Finally still runs.
        If rs.Read() Then
            cmbCourseCode.Text = Trim(rs.GetString(1))
            CmbCPart.Text = Trim(GetPart(rs.GetString(1), rs.GetByte(2)))
            cmbSemester.Text = rs.GetByte(4)
            txtNoCP.Text = rs.GetByte(3)
            SessionCode = rs.GetByte(0)
            ' PartCSeqNo must be set before the detail loop, because roll numbers and subject
            ' descriptions below depend on it.
            PartCSeqNo = rs.GetByte(2)
            TotNoOfPapers = rs.GetByte(3)
        Else
            cmd = Nothing
            rs = Nothing
            Con.Close()
            Exit Sub
        End If
        rs.Close()
        ' Rows are only appended after this call, so the column count it leaves decides how many
        ' paper columns the inner loop checks.
        SetDGreed()
        ' Students are joined to detail rows on registration number and ordered by SrNo, so grid
        ' rows follow serial order.
        cmd = New OleDb.OleDbCommand("Select StudentName,FatherName,MotherName,Enrollment_No,Gender,Category,SubjectCode,RegNo,SrNo From P_Student,P_NominalRollEmprovDetails Where Registration_No=RegNo And RefNo=? Order By SrNo", Con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        rs = cmd.ExecuteReader
        Dim Row As Integer = 0
        Dim temp As Integer
        Dim rs1 As OleDb.OleDbDataReader
        Dim cmd1 As OleDb.OleDbCommand
        While rs.Read
            DGrid.RowCount = DGrid.RowCount + 1
            Row = DGrid.RowCount - 1
            DGrid.Item(0, Row).Value = rs.GetString(4)
            DGrid.Item(1, Row).Value = rs.GetString(5)
            DGrid.Item(2, Row).Value = rs.GetString(2)
            DGrid.Item(3, Row).Value = rs.GetInt16(8)
            DGrid.Item(4, Row).Value = rs.GetInt64(7)
            DGrid.Item(5, Row).Value = rs.GetString(0)
            DGrid.Item(6, Row).Value = rs.GetString(1)
            DGrid.Item(7, Row).Value = rs.GetString(3)
            DGrid.Item(8, Row).Value = getRollNoOfStudent(rs.GetInt64(7), PartCSeqNo, 0)
            DGrid.Item(9, Row).Value = GetSubjectDescToCode(cmbCourseCode.Text, PartCSeqNo, rs.GetString(6))
            ' Column 10 maps to paper 1; for example, column 12 queries PaperNo 3 (12 - 9). A cell
            ' becomes True only when a paper row exists and is otherwise left untouched.
            For temp = 10 To DGrid.ColumnCount - 1
                cmd1 = New OleDb.OleDbCommand("Select PaperNo From P_NominalRollEmprovPapers Where RefNo=? And RegNo=? And PaperNo=?", Con)
                cmd1.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
                cmd1.Parameters.Add(New OleDb.OleDbParameter("@RegNo", rs.GetInt64(7)))
                cmd1.Parameters.Add(New OleDb.OleDbParameter("@PaperNo", temp - 9))
                rs1 = cmd1.ExecuteReader
                If rs1.Read Then
                    DGrid.Item(temp, Row).Value = True
                End If
                rs1.Close()
                cmd1 = Nothing
                rs1 = Nothing
            Next
        End While
        cmd = Nothing
        rs = Nothing
        Finally
            Con.Close()
        End Try
    End Sub

End Class
