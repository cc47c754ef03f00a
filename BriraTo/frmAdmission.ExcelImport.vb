' Fills the admission form from one student row in a fixed Excel workbook, shows a photo from a
' file path, and stores that photo in the image database. RetriveFromExcel opens the workbook
' through Excel automation, finds the row whose column A holds the key, and copies columns B to AS
' into form controls and form-level qualification variables. It then closes and releases Excel.
' SavePhoto reads the photo box's ImageLocation, so a path set through SetPic is the image that
' gets stored, replacing any earlier photo for the registration number in one transaction.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Data.OleDb
Partial Public Class frmAdmission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Data rows start at row 4 of the first sheet, and each column from B onward maps to one form
    ''' field. If the key is not found, no field is touched, but Excel is still closed and released
    ''' at the end.
    ''' </summary>
    Private Sub RetriveFromExcel(ByVal KValue As String)

        Dim vDOB As Date
        Dim XLApp As Excel.Application
        XLApp = New Excel.ApplicationClass
        XLApp.Workbooks.Open("C:\\NewStudentsData.xls")
        Dim vLastRow, vRow As Integer
        Dim Rg As Excel.Range
        Dim vAddrs As String
        vRow = 4
        ' An empty A4 means the sheet holds no data rows, so the workbook is closed and the method
        ' stops before any search.
        If Trim(XLApp.Cells.Range("A" & Trim(Str(vRow))).Value) = "" Then
            MsgBox("No Any Key Value Found At A4 cell.", MsgBoxStyle.Critical)
            XLApp.Workbooks.Close()
            XLApp = Nothing
            Exit Sub
        End If
        ' Jumps up from the sheet's last row to the last non-empty cell in column A, which bounds
        ' the search range below.
        vLastRow = XLApp.Sheets(1).Range("A" & XLApp.Sheets(1).Rows.Count).End(Excel.XlDirection.xlUp).Row
        ' Only the key column A4:A(last) is searched, so matches in other columns are ignored.
        ' Find returns Nothing when no cell matches.
        Rg = XLApp.Cells.Range("A4:A" & Trim(Str(vLastRow))).Find(KValue, , , , , Excel.XlSearchDirection.xlNext)
        If Not Rg Is Nothing Then
            ' The absolute address of a cell in column A has the form "$A$n". For example, "$A$12"
            ' gives Substring(3) = "12", so vRow = 12.
            vRow = CInt(Rg.Address(, , Excel.XlReferenceStyle.xlA1).Substring(3))
        Else
            vRow = 0
        End If
        If vRow > 0 Then
            txtStudentName.Text = Trim(ProperText(Trim(XLApp.Cells.Range("B" & Trim(Str(vRow))).Value)))
            txtFatherName.Text = Trim(ProperText(Trim(XLApp.Cells.Range("C" & Trim(Str(vRow))).Value)))
            txtMotherName.Text = Trim(ProperText(Trim(XLApp.Cells.Range("D" & Trim(Str(vRow))).Value)))
            vAddrs = Trim(ProperText(Trim(XLApp.Cells.Range("E" & Trim(Str(vRow))).Value)))
            ' The address is cut to its first 50 characters. A 70-character address keeps
            ' characters 0 to 49.
            If vAddrs.Length > 50 Then
                txtAddress.Text = vAddrs.Substring(0, 50)
            Else
                txtAddress.Text = vAddrs
            End If
            cmbLocation.Text = Trim(ProperText(Trim(XLApp.Cells.Range("F" & Trim(Str(vRow))).Value)))
            cmbCity.Text = Trim(ProperText(Trim(XLApp.Cells.Range("G" & Trim(Str(vRow))).Value)))
            cmbState.Text = Trim(ProperText(Trim(XLApp.Cells.Range("H" & Trim(Str(vRow))).Value)))
            txtPIN.Text = Trim(ProperText(Trim(XLApp.Cells.Range("I" & Trim(Str(vRow))).Value)))
            txtContact1.Text = Trim(ProperText(Trim(XLApp.Cells.Range("J" & Trim(Str(vRow))).Value)))
            txtContact2.Text = Trim(ProperText(Trim(XLApp.Cells.Range("K" & Trim(Str(vRow))).Value)))
            txtEmail.Text = Trim(ProperText(Trim(XLApp.Cells.Range("L" & Trim(Str(vRow))).Value)))
            cmbGender.Text = Trim(ProperText(Trim(XLApp.Cells.Range("M" & Trim(Str(vRow))).Value)))
            cmbCitizenship.Text = Trim(ProperText(Trim(XLApp.Cells.Range("N" & Trim(Str(vRow))).Value)))
            cmbReligion.Text = Trim(ProperText(Trim(XLApp.Cells.Range("O" & Trim(Str(vRow))).Value)))
            cmbCategory.Text = Trim(ProperText(Trim(XLApp.Cells.Range("P" & Trim(Str(vRow))).Value)))
            ' A blank or unparseable date cell falls back to today's date, so dtDOB always
            ' receives a valid value.
            Try
                vDOB = Convert.ToDateTime(Trim(XLApp.Cells.Range("Q" & Trim(Str(vRow))).Value))
            Catch ex As Exception
                vDOB = Today
            End Try
            dtDOB.Value = vDOB
            cmbFormType.Text = Trim(ProperText(Trim(XLApp.Cells.Range("R" & Trim(Str(vRow))).Value)))
            txtFormNo.Text = Trim(ProperText(Trim(XLApp.Cells.Range("S" & Trim(Str(vRow))).Value)))

            'Code for Student Caste
            txtStudCast.Text = Trim(XLApp.Cells.Range("AP" & Trim(Str(vRow))).Value)

            ' Runs before the qualification variables below are assigned, so any values it resets
            ' are overwritten from this row.
            setDDVarBlank()
            vPreviousSchool = Trim(XLApp.Cells.Range("T" & Trim(Str(vRow))).Value)
            cmbPreSchool.Text = vPreviousSchool
            ' Examination and board names are capped at 20 characters and subjects at 60, for each
            ' of the 10th, 12th and UG blocks.
            vExamination10 = Trim(CStr(XLApp.Cells.Range("U" & Trim(Str(vRow))).Value))
            If vExamination10.Length > 20 Then
                vExamination10 = vExamination10.Substring(0, 20)
            End If
            ' Val yields 0 for a blank or non-numeric cell, so years and marks never throw here.
            vInYear10 = Val(XLApp.Cells.Range("V" & Trim(Str(vRow))).Value)
            vBoard10 = Trim(CStr(XLApp.Cells.Range("W" & Trim(Str(vRow))).Value))
            If vBoard10.Length > 20 Then
                vBoard10 = vBoard10.Substring(0, 20)
            End If
            vSubject10 = Trim(CStr(XLApp.Cells.Range("X" & Trim(Str(vRow))).Value))
            If vSubject10.Length > 60 Then
                vSubject10 = vSubject10.Substring(0, 60)
            End If
            vRollNumber10 = Trim(CStr(XLApp.Cells.Range("Y" & Trim(Str(vRow))).Value))
            vTotMarks10 = Val(XLApp.Cells.Range("Z" & Trim(Str(vRow))).Value)
            vObtMarks10 = Val(XLApp.Cells.Range("AA" & Trim(Str(vRow))).Value)
            vExamination12 = Trim(CStr(XLApp.Cells.Range("AB" & Trim(Str(vRow))).Value))
            If vExamination12.Length > 20 Then
                vExamination12 = vExamination12.Substring(0, 20)
            End If
            vInYear12 = Val(XLApp.Cells.Range("AC" & Trim(Str(vRow))).Value)
            vBoard12 = Trim(CStr(XLApp.Cells.Range("AD" & Trim(Str(vRow))).Value))
            If vBoard12.Length > 20 Then
                vBoard12 = vBoard12.Substring(0, 20)
            End If
            vSubject12 = Trim(CStr(XLApp.Cells.Range("AE" & Trim(Str(vRow))).Value))
            If vSubject12.Length > 60 Then
                vSubject12 = vSubject12.Substring(0, 60)
            End If
            vRollNumber12 = Trim(CStr(XLApp.Cells.Range("AF" & Trim(Str(vRow))).Value))
            vTotMarks12 = Val(XLApp.Cells.Range("AG" & Trim(Str(vRow))).Value)
            vObtMarks12 = Val(XLApp.Cells.Range("AH" & Trim(Str(vRow))).Value)
            vExaminationUG = Trim(CStr(XLApp.Cells.Range("AI" & Trim(Str(vRow))).Value))
            If vExaminationUG.Length > 20 Then
                vExaminationUG = vExaminationUG.Substring(0, 20)
            End If
            vInYearUG = Val(XLApp.Cells.Range("AJ" & Trim(Str(vRow))).Value)
            vBoardUG = Trim(CStr(XLApp.Cells.Range("AK" & Trim(Str(vRow))).Value))
            If vBoardUG.Length > 20 Then
                vBoardUG = vBoardUG.Substring(0, 20)
            End If
            vSubjectUG = Trim(CStr(XLApp.Cells.Range("AL" & Trim(Str(vRow))).Value))
            If vSubjectUG.Length > 60 Then
                vSubjectUG = vSubjectUG.Substring(0, 60)
            End If
            vRollNumberUG = Trim(CStr(XLApp.Cells.Range("AM" & Trim(Str(vRow))).Value))
            vTotMarksUG = Val(XLApp.Cells.Range("AN" & Trim(Str(vRow))).Value)
            vObtMarksUG = Val(XLApp.Cells.Range("AO" & Trim(Str(vRow))).Value)

            ' This is the last write to the caste box, so the ProperText-formatted value from AP
            ' is what the form shows.
            txtStudCast.Text = Trim(ProperText(Trim(XLApp.Cells.Range("AP" & Trim(Str(vRow))).Value)))
            txtAadhaarNo.Text = Trim(ProperText(Trim(XLApp.Cells.Range("AR" & Trim(Str(vRow))).Value)))
            txtNAD.Text = Trim(ProperText(Trim(XLApp.Cells.Range("AS" & Trim(Str(vRow))).Value)))

        End If
        ' Closing, quitting and releasing the COM object all run on both the found and not-found
        ' paths.
        XLApp.Workbooks.Close()
        XLApp.Quit()
        releaseObject(XLApp)
        XLApp = Nothing

    End Sub
    Private Sub SetPic(ByVal path As String)

        Try
            ' Any exception raised while assigning the path is reported with a message box instead
            ' of being propagated.
            picStudentPhoto.ImageLocation = path
        Catch ex As Exception
            MsgBox("Wrong Image File...", MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes and reinserts the P_Photograph row for the registration number inside one
    ''' transaction. The old photo is therefore removed only if the new one is inserted.
    ''' </summary>
    Private Sub SavePhoto()

        ' Declared as Object, so calls on cn are late-bound under Option Strict Off.
        Dim cn As Object = New OleDbConnection
        Dim Trn As OleDb.OleDbTransaction
        Dim cmd As OleDb.OleDbCommand
        Dim mybuffer As Byte()
        cn.ConnectionString = OfficeSysImageConString
        cn.Open()
        ' VB string comparison treats Nothing and "" as equal, so an empty path also exits without
        ' touching the table.
        If picStudentPhoto.ImageLocation = Nothing Then
            cn.Close()
            Exit Sub
        End If

        Trn = cn.BeginTransaction
        Try
            ' OleDb binds "?" placeholders by the order in which parameters are added, not by
            ' their names.
            cmd = New OleDbCommand("Delete From P_Photograph Where Registration_No=?", cn)
            ' A non-numeric registration number makes Int64.Parse throw inside the Try, which
            ' rolls back the transaction.
            cmd.Parameters.Add(New OleDbParameter("@Registration_No", Int64.Parse(txtRegNumber.Text)))
            cmd.Transaction = Trn
            cmd.ExecuteNonQuery()
            mybuffer = Nothing
            mybuffer = GetRawdataOfImage(picStudentPhoto.ImageLocation)
            cmd = New OleDbCommand("Insert Into P_Photograph (Registration_No,PassportPhoto) Values(?,?)", cn)
            cmd.Parameters.Add(New OleDbParameter("@Registration_No", Int64.Parse(txtRegNumber.Text)))
            cmd.Parameters.Add(New OleDbParameter("@PassportPhoto", mybuffer))
            cmd.Transaction = Trn
            cmd.ExecuteNonQuery()
            Trn.Commit()
            cn.Close()
        Catch ex As Exception
            ' After the rollback, the connection is closed and the original exception is rethrown
            ' to the caller.
            Trn.Rollback()
            cn.Close()
            Throw
        End Try
    End Sub
End Class
