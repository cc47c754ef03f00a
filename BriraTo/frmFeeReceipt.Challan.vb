' Handles printing, payment-mode controls and bank challan generation for the fee receipt form.
' Both print paths open a print dialog form whose returned button code picks preview or direct
' printing of the shared PD document through PP, with margins and paper size read from environment
' settings. GenerateChallan rejects a repeat challan for the same registration, session and
' installment range. It then takes the next challan number under a table lock, inserts the row and
' commits before PrintChallan runs. The payment-mode radio buttons all route to
' PayModeEnableDisable, and SetCheqDdDetails drives those buttons from the stored cheque or DD
' record.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Drawing.Printing

Partial Public Class frmFeeReceipt
    Inherits System.Windows.Forms.Form


    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        PrintVoucher()
    End Sub

    ''' <summary>
    ''' Shows the print dialog and then configures page settings for the voucher layout chosen by
    ''' prnMod, before previewing or printing PD.
    ''' </summary>
    Private Sub PrintVoucher()

        Dim frm As Object = New frmPrintDialog
        Dim intSource As Short
        Dim Paper As PaperSize
        ' The visibility of cmdPrint decides which right is checked. When the button is hidden,
        ' the ordinary Print right is required; when it is visible, the print counts as a
        ' duplicate and needs PrintDuplicate.
        If Perm.Print <> "Y" And cmdPrint.Visible = False Then
            MsgBox("You are not authorised to print voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.PrintDuplicate <> "Y" And cmdPrint.Visible = True Then
            MsgBox("You are not authorised to print duplicate voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If prnMod = 1 Then
            frm.strSource = "TutionVoucher"
        Else
            frm.strSource = "TutionVoucher2"
        End If
        Section = 1
        frm.ShowDialog()
        ' The dialog's button code is stored in a Short through late binding. Any code other than
        ' direct print or preview ends the method without printing.
        intSource = frm.strButtonPressed

        If intSource = GC__DIRECTONPRINTER Or intSource = GC__PREVIEW Then
            IsReportHeader = True
            IsPageHeader = True
            IsReportFooter = False
            IsPageFooter = False
            RightAline.Alignment = StringAlignment.Far

            If prnMod = 1 Then
                ' PaperSize is measured in hundredths of an inch, so 850 gives an 8.5 inch width,
                ' while the length comes from the environment. CInt throws if a stored setting is
                ' not numeric.
                PD.DefaultPageSettings.Margins.Left = CInt(DatabaseLibrary.GetEnvironment("PR_TV_PG_LM", "**"))
                PD.DefaultPageSettings.Margins.Top = CInt(DatabaseLibrary.GetEnvironment("PR_TV_PG_TM", "**"))
                PD.DefaultPageSettings.PaperSize = New PaperSize("HalfPage", 850, CInt(DatabaseLibrary.GetEnvironment("PR_TV_PG_PL", "**")))
            ElseIf prnMod = 2 Then
                PD.DefaultPageSettings.Margins.Left = CInt(DatabaseLibrary.GetEnvironment("PR_TV_PG_LM2", "**"))
                PD.DefaultPageSettings.Margins.Top = CInt(DatabaseLibrary.GetEnvironment("PR_TV_PG_TM2", "**"))

                ' Looks for a paper size named "FeeReceipt" among the printer's installed sizes.
                ' If none matches, the paper size stays as it was. Any prnMod other than 1 or 2
                ' keeps the earlier margins and paper as well.
                For Each Paper In PD.PrinterSettings.PaperSizes
                    If Paper.PaperName = "FeeReceipt" Then
                        PD.PrinterSettings.DefaultPageSettings.PaperSize = Paper
                        PD.DefaultPageSettings.PaperSize = Paper
                    End If
                Next
            End If

            PP.Document = PD
            If intSource = GC__PREVIEW Then
                PP.ShowDialog()
            Else
                PP.Document.Print()
            End If
        End If
        frm = Nothing
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub rdbCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbCash.CheckedChanged
        PayModeEnableDisable()
    End Sub

    Private Sub rdbCheque_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbCheque.CheckedChanged
        PayModeEnableDisable()
    End Sub

    Private Sub rdbDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDD.CheckedChanged
        PayModeEnableDisable()
    End Sub

    Private Sub rdbOnline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbOnline.CheckedChanged
        PayModeEnableDisable()
    End Sub

    ''' <summary>
    ''' Cash disables every cheque field. Cheque and DD enable them all, and online then disables
    ''' bank and in-favour-of again, leaving only the number and date active. Text in disabled
    ''' controls is kept, not cleared.
    ''' </summary>
    Private Sub PayModeEnableDisable()
        If rdbCash.Checked Then
            lblCheqNo.Enabled = False
            lblDated.Enabled = False
            lblBank.Enabled = False
            lblInFavor.Enabled = False
            dtDated.Enabled = False
            txtCheqNo.Enabled = False
            cmbBankName.Enabled = False
            cmbFavorof.Enabled = False
        Else
            lblCheqNo.Enabled = True
            lblDated.Enabled = True
            lblInFavor.Enabled = True
            lblBank.Enabled = True
            dtDated.Enabled = True
            txtCheqNo.Enabled = True
            cmbBankName.Enabled = True
            cmbFavorof.Enabled = True
            'To accommodate online option
            If rdbOnline.Checked Then
                lblInFavor.Enabled = False
                lblBank.Enabled = False
                cmbBankName.Enabled = False
                cmbFavorof.Enabled = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the cheque or DD row for this voucher type and receipt number. Checking a radio button
    ''' raises its CheckedChanged handler when the state changes, so the enabled fields follow
    ''' automatically.
    ''' </summary>
    Private Sub SetCheqDdDetails()


        Dim cmd As OleDb.OleDbCommand
        Dim rs As OleDb.OleDbDataReader
        Dim cn As Object = New OleDb.OleDbConnection

        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()
        cmd = New OleDb.OleDbCommand("Select PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VType=" & byteV_TYPE & " And VNo=? ", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@VNo", txtReceiptNumber.Text))
        rs = cmd.ExecuteReader

        If rs.Read = True Then
            ' PayType "C" means cheque and "D" means DD; any other value is shown as online.
            ' GetString and GetDateTime throw if a column holds DBNull.
            If Trim(rs.GetString(0)) = "C" Then
                rdbCheque.Checked = True
            ElseIf Trim(rs.GetString(0)) = "D" Then
                rdbDD.Checked = True
            Else
                rdbOnline.Checked = True
            End If
            txtCheqNo.Text = rs.GetString(1)
            dtDated.Value = rs.GetDateTime(2)
            cmbBankName.Text = rs.GetString(3)
            cmbFavorof.Text = rs.GetString(4)
        Else
            ' With no stored row the receipt is treated as cash and the text fields are blanked,
            ' but dtDated keeps its current value.
            rdbCash.Checked = True
            txtCheqNo.Text = ""
            cmbBankName.Text = ""
            cmbFavorof.Text = ""
        End If
        cmd = Nothing
        rs = Nothing
        cn.Close()
    End Sub

    Private Sub GenerateChallan()
        Dim cmd As OleDb.OleDbCommand
        Dim rs As OleDb.OleDbDataReader

        Dim cn As New OleDb.OleDbConnection
        Dim i As Integer
        Dim dblChlnAmt As Double
        Dim strSessionDesc As String

        Dim trnScope As OleDb.OleDbTransaction

        ' Challans are created only while the form is adding a new voucher.
        If byteOperation <> GC__ADDNEW Then
            MsgBox("Chalan can only be generated for new fee vouchers", MsgBoxStyle.Critical)
            Exit Sub
        End If

        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()

        'Raise Error If Challan Already Exist
        cmd = New OleDb.OleDbCommand("Select ChalanNo From P_BankChalan Where V_Type=" & byteV_TYPE & " And Registration_No=? And SessionCode=" & byteSessionCode & " And Installment_no=" & byteInstallmentNoFrom & " And Installment_noTo=" & byteInstallmentNoTo & " ", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
        rs = cmd.ExecuteReader
        If rs.Read = True Then
            MsgBox("Chalan Already Generated For This Fee Voucher With Chalan No " & rs.GetInt64(0) & ".", MsgBoxStyle.Critical)
            rs.Close()
            cmd = Nothing
            rs = Nothing
            cn.Close()
            Exit Sub
        End If
        If Not rs Is Nothing Then rs.Close()
        cmd = Nothing
        rs = Nothing


        'Show Option To Quite The Form Filing Data
        CommonLibrary.ShowQuit(byteOperation)
        ' Only a YES answer from the quit prompt saves. Any other answer just closes the
        ' connection.
        If CommonLibrary.MYQUIT = YES Then
            strSessionDesc = DatabaseLibrary.GetSessionDesciption(byteSessionCode)
            If byteOperation = GC__ADDNEW Then
                ' Row 0 of the grid is skipped. A row qualifies when column 3 is numerically zero,
                ' column 11 is non-blank and column 2 is not "C"; its column 11 amount is then
                ' added into column 4. For example, 100 in column 4 and 50 in column 11 give 150.
                For i = 1 To Grid.Rows - 1
                    dblChlnAmt = CommonLibrary.DeformatNum(Trim(Grid.get_TextMatrix(i, 11)))
                    If Val(Grid.get_TextMatrix(i, 3)) = 0 And Trim(Grid.get_TextMatrix(i, 11)) <> "" And Trim(Grid.get_TextMatrix(i, 2)) <> "C" Then
                        Grid.set_TextMatrix(i, 4, Val(Grid.get_TextMatrix(i, 4)) + dblChlnAmt)
                    End If
                Next
            End If

            trnScope = cn.BeginTransaction
            Try
                ' The TABLOCKX and HOLDLOCK hints keep P_BankChalan exclusively locked until the
                ' transaction ends, so two users cannot read the same maximum. On an empty table
                ' Max returns NULL, which converts to "", so the first challan number is 1.
                cmd = New OleDb.OleDbCommand("Select Max(ChalanNo) From P_BankChalan WITH(TABLOCKX,HOLDLOCK) ", cn)
                cmd.Transaction = trnScope
                If cmd.ExecuteScalar.ToString = "" Then
                    lngNewVNo = 0
                Else
                    lngNewVNo = cmd.ExecuteScalar
                End If
                lngNewVNo = lngNewVNo + 1
                cmd = Nothing
                txtChallanNo.Text = lngNewVNo

                strUserCode = CommonLibrary.G__CURRENT_UID


                ' OleDb matches "?" placeholders by position, not by name. The twelve parameters
                ' below must stay in the same order as the twelve placeholders: VoucherName
                ' through UserCode. Every new challan starts with the status UNPAID.
                cmd = New OleDb.OleDbCommand("Insert Into P_BankChalan (ChalanNo,Chalan_Date,V_Type,VoucherName,FinYearCode,SessionCode,SessionName,Registration_No,CourseCode,CourseName,Part_Seq_No,PartName,StudentName,FatherName,DOB,Installment_no,Installment_noTo,ChalanAmount,AmountInWord,PayStatus,Remark,UserCode) Values(" & lngNewVNo & "," & CommonLibrary.MakeDateConstForUpdt(dtVoucherDate.Value, CommonLibrary.G__DATABASE_ENV) & "," & byteV_TYPE & ",?," & CommonLibrary.G__CUR_FINYEARCODE & "," & byteSessionCode & ",?,?,?,?," & bytePartSeqNo & ",?,?,?," & CommonLibrary.MakeDateConstForUpdt(dtDOB, CommonLibrary.G__DATABASE_ENV) & "," & byteInstallmentNoFrom & "," & byteInstallmentNoTo & "," & ChalanAmt & ",?,?,?,?)", cn)
                With cmd.Parameters
                    .Add(New OleDb.OleDbParameter("@VoucherName", "FEE RECEIPT"))
                    .Add(New OleDb.OleDbParameter("@SessionName", Trim(strSessionDesc)))
                    .Add(New OleDb.OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
                    .Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
                    .Add(New OleDb.OleDbParameter("@CourseName", Trim(txtCourse.Text)))
                    .Add(New OleDb.OleDbParameter("@PartName", Trim(txtPart.Text)))
                    .Add(New OleDb.OleDbParameter("@StudentName", Trim(txtStudentName.Text)))
                    .Add(New OleDb.OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                    .Add(New OleDb.OleDbParameter("@AmtInWords", Trim(txtInWord.Text)))
                    .Add(New OleDb.OleDbParameter("@PayStatus", Trim("UNPAID")))
                    .Add(New OleDb.OleDbParameter("@Remark", Trim(txtNarration.Text)))
                    .Add(New OleDb.OleDbParameter("@UserCode", Trim(strUserCode)))
                End With
                cmd.Transaction = trnScope
                cmd.ExecuteNonQuery()


                cmd = Nothing

                ' The insert is committed and the connection closed before printing, so a printing
                ' failure cannot undo the saved challan.
                trnScope.Commit()
                cn.Close()

                PrintChallan()

            Catch ex As Exception
                MsgBox(ex.Message)
                ' A committed challan (printing failed) has no connection left to roll back.
                If Not trnScope.Connection Is Nothing Then
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    ' Rollback runs only while the transaction is still attached to a connection,
                    ' which is the case when the failure happened before Commit.
                    trnScope.Rollback()
                End If
                cn.Close()
            End Try

            ' The form closes whether saving succeeded or failed. G_LINK_FEEVOUCHER then decides
            ' whether the admission form or a fresh fee receipt opens next.
            Close()
            If ModuleLinkLibrary.G_LINK_FEEVOUCHER = True Then
                ModuleLinkLibrary.ShowAdmissionForm(GC__ADDNEW, 0)
            Else
                ModuleLinkLibrary.ShowFeeReceipt(GC__ADDNEW, 0, 0)
            End If
        Else
            cn.Close()
        End If

    End Sub

    ''' <summary>
    ''' Page margins and the 850-wide challan paper size are applied only for the preview or
    ''' direct-print codes. PP.Document is assigned in every case, but nothing prints for any other
    ''' code.
    ''' </summary>
    Private Sub PrintChallan()
        Dim frm As Object = New frmPrintDialog
        Dim intSource As Short

        frm.strSource = "Challan"
        frm.ShowDialog()
        intSource = frm.strButtonPressed

        If intSource = GC__DIRECTONPRINTER Or intSource = GC__PREVIEW Then
            PD.DefaultPageSettings.Margins.Left = CInt(DatabaseLibrary.GetEnvironment("PR_CHALN_LM", "**"))
            PD.DefaultPageSettings.Margins.Top = CInt(DatabaseLibrary.GetEnvironment("PR_CHALN_TM", "**"))
            PD.DefaultPageSettings.PaperSize = New PaperSize("ChlnPage", 850, CInt(DatabaseLibrary.GetEnvironment("PR_PR_CHALN_PL", "**")))
        End If

        PP.Document = PD
        If intSource = GC__PREVIEW Then
            PP.ShowDialog()
        ElseIf intSource = GC__DIRECTONPRINTER Then
            PP.Document.Print()
        End If
        frm = Nothing
    End Sub

    ''' <summary>
    ''' Confirms that the typed challan number exists before printing it. IsPrintChallan is set only
    ''' for the duration of the PrintChallan call and is reset afterwards.
    ''' </summary>
    Private Sub cmdPrintChallan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChallan.Click
        Dim cmd As OleDb.OleDbCommand
        Dim rs As OleDb.OleDbDataReader
        Dim cn As Object = New OleDb.OleDbConnection

        If Trim(txtChallanNo.Text) = "" Then
            MsgBox("Enter challan number to be printed.", MsgBoxStyle.Information)
            Exit Sub
        End If

        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()
        cmd = New OleDb.OleDbCommand("Select ChalanNo From P_BankChalan Where ChalanNo=? ", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@ChalanNo", txtChallanNo.Text))
        rs = cmd.ExecuteReader
        If rs.Read = True Then
            IsPrintChallan = True
            PrintChallan()
            IsPrintChallan = False
        Else
            MsgBox("Challan number does not found.", MsgBoxStyle.Information)
        End If
        cmd = Nothing
        rs = Nothing
        cn.Close()
    End Sub

    Private Sub txtChallanNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChallanNo.KeyPress
        ' Passes the key code to GetDigit together with the current text. If GetDigit sets the
        ' code to 0, the keystroke is marked handled and never reaches the box.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        CommonLibrary.GetDigit(txtChallanNo.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


End Class
