' Loads the active subjects for the chosen course and part into the checked list box, then turns
' the checked entries back into a quoted list of subject codes. Both steps rely on the list box
' being enabled: cmbPart disables it for a blank or "All" part, and MakeSubjectList then returns
' an empty string.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmStudentList
	Inherits System.Windows.Forms.Form

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        ' A blank course, a blank part or "All" disables the list, so no subject filter is
        ' applied.
        If Trim(cmbCourseCode.Text) <> "" And Trim(cmbPart.Text) <> "" And Trim(cmbPart.Text) <> "All" Then
            lstSubjects.Enabled = True
            FillSujectList(cmbCourseCode.Text, cmbPart.Text)
        Else
            lstSubjects.Enabled = False
        End If
    End Sub
    Private Sub FillSujectList(ByVal CourseCode As String, ByVal Part As String)

        Dim Part_Seq_No As Byte = DatabaseLibrary.GetPartSeqNo(CourseCode, Part)

        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()
        Try

        ' OleDb binds "?" placeholders by position, so the parameters must be added in this order.
        Dim cmd As New OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=?", cn)

        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", Part_Seq_No))

        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        lstSubjects.Items.Clear()

        While dr.Read()
            ' The code (column 1) goes before "~" so that MakeSubjectList can cut it back out,
            ' e.g. "MA101~Maths".
            lstSubjects.Items.Add(Trim(dr.GetString(1)) & "~" & Trim(dr.GetString(0)))
        End While
        dr.Close()
        cmd = Nothing
        dr = Nothing
        Finally
            cn.Close()
        End Try
    End Sub
	Private Function MakeSubjectList() As String
		Dim I As Integer
		Dim SQL As String = ""
		If lstSubjects.Enabled = False Then
            MakeSubjectList = (SQL)
            Exit Function
		End If
		Dim Part_Seq_No As Byte
		Part_Seq_No = DatabaseLibrary.GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
        Dim ClmVal As String

        With lstSubjects
            For I = 0 To .Items.Count - 1
                If .GetItemChecked(I) Then
                    ' For "MA101~Maths", InStr returns 6, so Mid takes the first 5 characters,
                    ' giving "MA101".
                    ClmVal = Mid(lstSubjects.Items(I), 1, InStr(1, lstSubjects.Items(I), "~") - 1)
                    SQL = Trim(SQL) & "'" & ClmVal & "',"
                End If
            Next
        End With
        If Trim(SQL) <> "" Then
            ' The 'end' literal closes the trailing comma, so two checked codes give
            ' 'A','B','end'. If nothing is checked, the result stays empty.
            SQL = Trim(SQL) & "'end'"
        End If
        MakeSubjectList = (SQL)


    End Function

End Class
