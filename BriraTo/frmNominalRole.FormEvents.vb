' Handles the nominal roll form's startup, its keyboard shortcuts and the switch between new and
' existing entries. Loading fills the course and reference combos from the database, then checks
' the new-entry radio button, which leads into the same mode setup the user can choose later. Each
' radio handler sets ByteOperation before calling SetDGreed, and the Ctrl shortcuts pass that
' shared ByteOperation on to SaveData.
Imports System.Drawing.Printing

Partial Public Class frmNominalRole
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
#Region " Declaration "

    Private Sub frmNominalRole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim rd As System.Data.OleDb.OleDbDataReader
        Dim cnn As Object = New System.Data.OleDb.OleDbConnection
        cnn.ConnectionString = ConString
        cnn.Open()


        MdiParent = MDIParent1
        PartSeqNo = 0
        ExamSeqId = 0
        strPrintSetupSource = "Nominal Roll"


        'Adding Items to the combo
        cmd = New System.Data.OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", cnn)
        rd = cmd.ExecuteReader
        While rd.Read = True
            ' Each course code is trimmed before it is added, so padded database values appear
            ' without trailing spaces.
            cmbCourseCode.Items.Add(Trim(rd.GetString(0)))
        End While
        cmd = Nothing
        rd = Nothing

        'Adding Items to the combo (Reference No)
        cmd = New System.Data.OleDb.OleDbCommand("Select RefNo From P_NominalRollTitle Order By RefNo Desc", cnn)
        rd = cmd.ExecuteReader
        While rd.Read = True
            cmbReferenceID.Items.Add(Trim(rd.GetString(0)))
        End While
        cmd = Nothing
        rd = Nothing


        Grid.Visible = False
        GridCat.Visible = False
        GridSubject.Visible = False
        cnn.Close()
        ' Checking this button raises rbNewBill_CheckedChanged when its state changes, so the form
        ' starts in add mode after the combos are filled.
        rbNewBill.Checked = True
    End Sub
#End Region
#Region " Key Handling "

    Private Sub frmNominalRole_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KA As Short = Asc(e.KeyChar)
        Select Case KA
            Case Keys.Escape
                Call ExitPoint()
            Case Keys.Enter
                System.Windows.Forms.SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(KA)
        If (KA = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmNominalRole_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KA As Short = e.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits. Ctrl+S gives &H20053 \ &H10000
        ' = 2, so kb = 2 means Ctrl alone, with no Shift or Alt.
        Dim kb As Short = e.KeyData \ &H10000
        If (KA = Asc("S") And kb = 2) Then
            Call SaveData()
        ElseIf (KA = Asc("D") And kb = 2 And ByteOperation <> GC__ADDNEW) Then
            ByteOperation = GC__DELETE
            Call SaveData()
        ElseIf (KA = Asc("F") And kb = 2 And Me.ActiveControl.Name = txtRegNumber.Name) Then
            Call ShowFindAndSetRegistrationNo(txtRegNumber)
        End If
    End Sub
#End Region

    Private Sub rbOldBill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOldBill.CheckedChanged
        ' CheckedChanged also fires when a button is cleared, so only the newly checked button
        ' sets up its mode.
        If rbOldBill.Checked = True Then
            grpStudInfo.Enabled = False
            cmdAddAllStudents.Enabled = False

            OldUnsavedEnv()
            ByteOperation = GC__MODIFY
            Call SetDGreed()
        End If
    End Sub


    Private Sub rbNewBill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNewBill.CheckedChanged
        If rbNewBill.Checked = True Then
            grpStudInfo.Enabled = True
            cmdAddAllStudents.Enabled = True

            Call NewEnv()
            ByteOperation = GC__ADDNEW
            SessionCode = G__CUR_SESSIONCODE
            Call SetDGreed()
        End If
    End Sub
End Class
