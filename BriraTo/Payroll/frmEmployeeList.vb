''' <summary>
''' Employees that SqlStatement returns with the values given for its ? markers (its first column
''' is the employee ID), each ticked in column 4 until the user clears it. Shown with ShowDialog
''' and kept by its caller, so the ticks last between openings.
''' </summary>
Public Class frmEmployeeList
    Public SqlStatement As String

    Public Sub RefreshData(ByVal ParamArray Values() As Object)
        Dim Con As New OleDb.OleDbConnection(ConString)
        Con.Open()
        Dim Cmd As New OleDb.OleDbCommand(SqlStatement, Con)
        For Each V As Object In Values
            Cmd.Parameters.Add(New OleDb.OleDbParameter("?", V))
        Next
        Dim Dr As OleDb.OleDbDataReader = Cmd.ExecuteReader
        Grid.Rows.Clear()
        Do While Dr.Read
            Dim EmpID As Long = CLng(Dr.GetValue(0))
            Grid.Rows.Add(Grid.Rows.Count + 1, EmpID, GetEmpNameToEmpID(EmpID), GetEmpDesignationToEmpID(EmpID), True)
        Loop
        Con.Close()
    End Sub

    Private Sub frmEmployeeList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
