''' <summary>
''' Lets the user pick a student and leaves that student's registration number in the public field
''' lngRegNo. On load, every P_Student row is read in name order into GridFind. Typing in txtName
''' searches the name column, and Up or Down in the box moves the grid selection. Enter copies the
''' selected row's number into lngRegNo and closes the form, while Escape closes it without setting
''' the field.
''' </summary>
Public Class frmGetRegistrationNumberList
    Public lngRegNo As Long

    Private Sub frmGetRegistrationNumberList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objCommand As OleDb.OleDbCommand
        Dim objReader As OleDb.OleDbDataReader
        Dim con As New OleDb.OleDbConnection
        With con
            .ConnectionString = DatabaseLibrary.ConString
            .Open()
        End With
        Try
        GridFind.Clear()
        GridFind.FormatString = "|<Student Name|<Registration No.|<Course Code|<Father's Name|"
        ' Row 0 is the header and row 1 is blank to receive the first record. Each loop pass fills
        ' the last row and then adds another, so one empty row is left and dropped afterwards. For
        ' example, three students take Rows from 2 to 5, and the trim leaves 4. With no students
        ' the grid ends with the header alone.
        GridFind.Rows = 2
        ' Columns 0 and 5 come from the outer bars of FormatString and get zero width, so only the
        ' four data columns show.
        GridFind.ColWidth(0) = 0
        GridFind.ColWidth(1) = 2500
        GridFind.ColWidth(2) = 1300
        GridFind.ColWidth(3) = 1000
        GridFind.ColWidth(4) = 2500
        GridFind.ColWidth(5) = 0
        objCommand = New OleDb.OleDbCommand("Select StudentName,Registration_No,CourseCode,FatherName From P_Student  Order By StudentName", con)
        objReader = objCommand.ExecuteReader
        While objReader.Read
            GridFind.TextMatrix(GridFind.Rows - 1, 1) = Trim(objReader.GetString(0))
            GridFind.TextMatrix(GridFind.Rows - 1, 2) = objReader.GetInt64(1)
            GridFind.TextMatrix(GridFind.Rows - 1, 3) = Trim(objReader.GetString(2))
            GridFind.TextMatrix(GridFind.Rows - 1, 4) = Trim(objReader.GetString(3))
            GridFind.Rows = GridFind.Rows + 1
        End While
        GridFind.Rows = GridFind.Rows - 1
        objCommand = Nothing
        objReader = Nothing
        txtName.Focus()
        Finally
            ' Closes the connection whether the read succeeds or throws.
            con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' KeyPreview is on, so this also sees keys typed into txtName.
    ''' </summary>
    Private Sub frmGetRegistrationNumberList_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case Asc(e.KeyChar)
            Case Keys.Escape
                ExitPoint()
            Case Keys.Enter
                ' Column 2 holds the registration number. Escape leaves lngRegNo unchanged, which
                ' is 0 on a new form.
                If GridFind.Row > 0 Then
                    ' Row 0 is the header, so the check above ensures a data row is read. The grid
                    ' text converts implicitly to Long.
                    lngRegNo = GridFind.TextMatrix(GridFind.Row, 2)
                End If
                ExitPoint()
        End Select
        e.KeyChar = Chr(Asc(e.KeyChar))
        ' A key whose code is 0 is marked handled, so it is not passed on.
        If Asc(e.KeyChar) = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If GridFind.Visible = False Then
            GridFind.Visible = True
        End If
        ' Searches column 1, the student name.
        CommonLibrary.MSHGridFind(GridFind, txtName.Text, 1)
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Arrow keys are forwarded only while the grid is shown, so the text box keeps them
        ' otherwise.
        If (KeyCode = Keys.Up Or KeyCode = Keys.Down) And GridFind.Visible = True Then
            CommonLibrary.MoveUpDown(GridFind, e.KeyCode)
        End If
    End Sub
End Class
