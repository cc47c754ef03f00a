' Prints fee vouchers and bank challans, switches the cheque and draft fields by pay mode, loads
' saved cheque details, and creates new challans. Both print routines follow the same pattern.
' They show frmPrintDialog, read which button was pressed, set margins and paper on the shared PD
' document, and then either preview it through PP or print it. GenerateChallan runs its steps in a
' fixed order: duplicate check, user confirmation, number allocation under a table lock, insert,
' commit, print. It then closes this form and opens a blank entry form. Form fields such as
' byteV_TYPE, byteSessionCode and the installment range carry the voucher context into the
' queries.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class frmFeeReceipt_Gen
    Inherits System.Windows.Forms.Form

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        PrintVoucher()
    End Sub

    ''' <summary>
    ''' Which permission is checked depends on whether cmdPrint is visible. When it is hidden,
    ''' Perm.Print must be "Y". When it is visible, Perm.PrintDuplicate must be "Y".
    ''' </summary>
    Private Sub PrintVoucher()
        Dim frmPrintDialog As Object
        Dim sngButtonCode As Short
        Dim NewPage As Drawing.Printing.PaperSize
        frmPrintDialog = New BriraTo.frmPrintDialog

        If Perm.Print <> "Y" And cmdPrint.Visible = False Then
            MsgBox("You are not authorised to print voucher.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.PrintDuplicate <> "Y" And cmdPrint.Visible = True Then
            MsgBox("You are not authorised to print duplicate voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' prnMod 1 selects the "TutionVoucher" layout. Any other value selects "TutionVoucher2".
        If prnMod = 1 Then
            frmPrintDialog.strSource = "TutionVoucher"
        Else
            frmPrintDialog.strSource = "TutionVoucher2"
        End If
        Section = 1

        frmPrintDialog.ShowDialog()
        sngButtonCode = frmPrintDialog.strButtonPressed

        ' Only direct print or preview goes on to print. Any other button skips printing, but the
        ' dialog reference is still released below.
        If sngButtonCode = GC__DIRECTONPRINTER Or sngButtonCode = GC__PREVIEW Then
            ' Report and page headers are switched on and both footers off before printing starts.
            IsReportHeader = True
            IsPageHeader = True
            IsReportFooter = False
            IsPageFooter = False
            RightAline.Alignment = StringAlignment.Far
            If prnMod = 1 Then
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_TV_PG_LM", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_TV_PG_TM", "**")
                ' PaperSize takes hundredths of an inch, so the width is fixed at 8.5 inches. The
                ' page length comes from the PR_TV_PG_PL setting.
                PD.DefaultPageSettings.PaperSize = New PaperSize("HalfPage", 850, CInt(GetEnvironment("PR_TV_PG_PL", "**")))
            ElseIf prnMod = 2 Then
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_TV_PG_LM2", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_TV_PG_TM2", "**")
                ' Searches the installed printer's paper list for a size named "FeeReceipt". If
                ' none matches, the paper size stays as it was. If several match, the last one
                ' wins. A prnMod outside 1 and 2 leaves both margins and paper untouched.
                For Each NewPage In PD.PrinterSettings.PaperSizes
                    If NewPage.PaperName = "FeeReceipt" Then
                        PD.PrinterSettings.DefaultPageSettings.PaperSize = NewPage
                        PD.DefaultPageSettings.PaperSize = NewPage
                    End If
                Next NewPage
            End If
            PP.Document = PD
            If sngButtonCode = GC__PREVIEW Then
                PP.ShowDialog()
            Else
                PP.Document.Print()
            End If
        End If
        frmPrintDialog = Nothing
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
    ''' Cash disables every cheque/draft control. Cheque and DD enable all of them. Online keeps
    ''' only the number and date fields enabled, and disables bank and in-favour-of.
    ''' </summary>
    Private Sub PayModeEnableDisable()
        If rdbCash.Checked = True Then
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
            If rdbOnline.Checked = True Then
                lblInFavor.Enabled = False
                lblBank.Enabled = False
                cmbBankName.Enabled = False
                cmbFavorof.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the P_ChequeDDInfo row for this voucher type and receipt number. Setting a radio
    ''' button fires its CheckedChanged handler, so PayModeEnableDisable updates the controls to
    ''' match the loaded mode.
    ''' </summary>
    Private Sub SetCheqDdDetails()
        Dim oOleDbConnection = New OleDbConnection
        oOleDbConnection.ConnectionString() = DatabaseLibrary.ConString
        oOleDbConnection.Open()
        Dim oOleDbCommand As OleDbCommand
        oOleDbCommand = New OleDbCommand("Select PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VType=" & Me.byteV_TYPE & " And VNo=? ", oOleDbConnection)
        oOleDbCommand.Parameters.Add(New OleDbParameter("@VNo", Me.txtReceiptNumber.Text))
        Dim oOleDbDataReader As OleDbDataReader = oOleDbCommand.ExecuteReader()
        If oOleDbDataReader.Read() Then
            ' PayType "C" means cheque and "D" means draft. Any other stored value is shown as
            ' online.
            If Trim(oOleDbDataReader.GetString(0)) = "C" Then
                rdbCheque.Checked = True
            ElseIf Trim(oOleDbDataReader.GetString(0)) = "D" Then
                rdbDD.Checked = True
            Else
                rdbOnline.Checked = True
            End If
            txtCheqNo.Text = oOleDbDataReader.GetString(1)
            dtDated.Value = oOleDbDataReader.GetDateTime(2)
            cmbBankName.Text = oOleDbDataReader.GetString(3)
            cmbFavorof.Text = oOleDbDataReader.GetString(4)
        Else
            ' With no row the voucher is treated as cash. The text fields are cleared, but the
            ' date keeps its current value.
            rdbCash.Checked = True
            txtCheqNo.Text = ""
            cmbBankName.Text = ""
            cmbFavorof.Text = ""
        End If
        oOleDbCommand = Nothing
        oOleDbDataReader = Nothing
        oOleDbConnection.Close()
    End Sub

    ''' <summary>
    ''' Creates a bank challan only for a voucher in add-new mode. It refuses when a challan already
    ''' exists for the same voucher type, registration, session and installment range.
    ''' </summary>
    Private Sub GenerateChallan()
        If byteOperation <> GC__ADDNEW Then
            MsgBox("Chalan can only be generated for new fee vouchers", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim oOleDbConnection = New OleDbConnection
        oOleDbConnection.ConnectionString() = DatabaseLibrary.ConString
        oOleDbConnection.Open()
        Dim oOleDbCommand As OleDbCommand
        oOleDbCommand = New OleDbCommand("Select ChalanNo From P_BankChalan Where V_Type=" & byteV_TYPE & " And Registration_No=? And SessionCode=" & byteSessionCode & " And Installment_no=" & byteInstallmentNoFrom & " And Installment_noTo=" & byteInstallmentNoTo & " ", oOleDbConnection)
        oOleDbCommand.Parameters.Add(New OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
        Dim dr As OleDbDataReader = oOleDbCommand.ExecuteReader()
        If dr.Read() Then
            ' ChalanNo is read as a 64-bit integer for the message.
            MsgBox("Chalan Already Generated For This Fee Voucher With Chalan No " & dr.GetInt64(0) & ".", MsgBoxStyle.Critical)
            oOleDbCommand = Nothing
            dr.Close()
            dr = Nothing
            oOleDbConnection.Close()
            Exit Sub
        End If
        oOleDbCommand = Nothing
        dr.Close()
        dr = Nothing

        CommonLibrary.ShowQuit(byteOperation)
        ' Only a MYQUIT of YES from ShowQuit continues. Any other answer leaves the form open with
        ' nothing saved.
        If CommonLibrary.MYQUIT = YES Then
            Dim i As Integer
            Dim sngChalanAmount As Double
            Dim strSessionDesc As String
            strSessionDesc = DatabaseLibrary.GetSessionDesciption(byteSessionCode)
            If byteOperation = GC__ADDNEW Then
                ' Row 0 is the grid header. For each remaining row where column 3 evaluates to
                ' zero, column 11 is non-blank and column 2 is not "C", the column 11 amount is
                ' added into column 4. For example, 100 in column 4 plus 50 in column 11 gives
                ' 150.
                For i = 1 To Grid.Rows - 1
                    sngChalanAmount = CommonLibrary.DeformatNum(Trim(Grid.TextMatrix(i, 11)))
                    If Val(Grid.TextMatrix(i, 3)) = 0 And Trim(Grid.TextMatrix(i, 11)) <> "" And Trim(Grid.TextMatrix(i, 2)) <> "C" Then
                        Grid.TextMatrix(i, 4) = Val(Grid.TextMatrix(i, 4)) + sngChalanAmount
                    End If
                Next i
            End If

            Dim oOleDbTransaction As OleDbTransaction
            oOleDbTransaction = oOleDbConnection.BeginTransaction
            Dim blnCommitted As Boolean = False
            Try
                ' TABLOCKX with HOLDLOCK takes an exclusive lock on the whole table and holds it
                ' until commit or rollback. Two users therefore cannot read the same maximum and
                ' insert the same challan number.
                oOleDbCommand = New OleDbCommand("Select Max(ChalanNo) From P_BankChalan WITH(TABLOCKX,HOLDLOCK) ", oOleDbConnection)
                oOleDbCommand.Transaction = oOleDbTransaction
                ' On an empty table Max returns NULL, whose string form is "", so numbering starts
                ' at 0 and the first challan is 1. With an existing maximum of 41, the new number
                ' is 42.
                If oOleDbCommand.ExecuteScalar().ToString = "" Then
                    lngNewVNo = 0
                Else
                    lngNewVNo = oOleDbCommand.ExecuteScalar
                End If
                lngNewVNo = lngNewVNo + 1
                oOleDbCommand = Nothing
                txtChallanNo.Text = lngNewVNo
                strUserCode = G__CURRENT_UID
                ' OleDb binds "?" markers by position, not by name. The twelve Parameters.Add
                ' calls below must stay in the same order as the markers: VoucherName,
                ' SessionName, Registration_No, CourseCode, CourseName, PartName, StudentName,
                ' FatherName, AmountInWord, PayStatus, Remark, UserCode.
                oOleDbCommand = New OleDbCommand("Insert Into P_BankChalan (ChalanNo,Chalan_Date,V_Type,VoucherName,FinYearCode,SessionCode,SessionName,Registration_No,CourseCode,CourseName,Part_Seq_No,PartName,StudentName,FatherName,DOB,Installment_no,Installment_noTo,ChalanAmount,AmountInWord,PayStatus,Remark,UserCode) " & _
                                                 "Values(" & lngNewVNo & "," & CommonLibrary.MakeDateConstForUpdt(dtVoucherDate.Value, G__DATABASE_ENV) & "," & byteV_TYPE & ",?," & G__CUR_FINYEARCODE & "," & byteSessionCode & ",?,?,?,?," & bytePartSeqNo & ",?,?,?," & CommonLibrary.MakeDateConstForUpdt(dtDOB, G__DATABASE_ENV) & "," & byteInstallmentNoFrom & "," & byteInstallmentNoTo & "," & ChalanAmt & ",?,?,?,?)", oOleDbConnection)
                oOleDbCommand.Parameters.Add(New OleDbParameter("@VoucherName", "FEE RECEIPT(General)"))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@SessionName", Trim(strSessionDesc)))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@CourseName", Trim(txtCourse.Text)))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@PartName", Trim(txtPart.Text)))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@StudentName", Trim(txtStudentName.Text)))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@AmtInWords", Trim(txtInWord.Text)))
                ' Every new challan is stored as UNPAID.
                oOleDbCommand.Parameters.Add(New OleDbParameter("@PayStatus", Trim("UNPAID")))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@Remark", Trim(txtNarration.Text)))
                oOleDbCommand.Parameters.Add(New OleDbParameter("@UserCode", Trim(strUserCode)))
                oOleDbCommand.Transaction = oOleDbTransaction
                oOleDbCommand.ExecuteNonQuery()
                oOleDbCommand = Nothing
                ' The commit happens before printing. blnCommitted then stops the catch block from
                ' rolling back a saved challan if PrintChallan throws.
                oOleDbTransaction.Commit()
                blnCommitted = True
                oOleDbConnection.Close()
                PrintChallan()

            Catch ex As Exception
                MsgBox(ex.Message)
                If Not blnCommitted Then
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    oOleDbTransaction.Rollback()
                End If
                oOleDbConnection.Close()
            End Try
            ' Whether the save succeeds or fails, this form closes and a fresh add-new form opens.
            ' That is the admission form when G_LINK_FEEVOUCHER is set, otherwise a new general
            ' fee receipt.
            Me.Close()
            If G_LINK_FEEVOUCHER = True Then
                ShowAdmissionForm(GC__ADDNEW, 0)
            Else
                ShowFeeReceipt_Gen(GC__ADDNEW, 0, 0)
            End If
        Else
            ' Any confirmation answer other than YES releases the connection and saves nothing.
            oOleDbConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Used both right after a challan is generated and by the reprint button. Margins come from
    ''' PR_CHALN_LM and PR_CHALN_TM, and the page length from PR_PR_CHALN_PL on an 8.5-inch wide
    ''' "ChlnPage" paper.
    ''' </summary>
    Private Sub PrintChallan()
        Dim frmPrintDialog As Object
        Dim sngButtonCode As Short
        frmPrintDialog = New BriraTo.frmPrintDialog

        frmPrintDialog.strSource = "Challan"

        frmPrintDialog.ShowDialog()
        sngButtonCode = frmPrintDialog.strButtonPressed
        ' Any button other than direct print or preview ends without printing.
        If sngButtonCode = GC__DIRECTONPRINTER Or sngButtonCode = GC__PREVIEW Then
            PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_CHALN_LM", "**")
            PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_CHALN_TM", "**")
            PD.DefaultPageSettings.PaperSize = New PaperSize("ChlnPage", 850, CInt(GetEnvironment("PR_PR_CHALN_PL", "**")))
            PP.Document = PD
            If sngButtonCode = GC__PREVIEW Then
                PP.ShowDialog()
            Else
                PP.Document.Print()
            End If
        End If

        frmPrintDialog = Nothing
    End Sub

    ''' <summary>
    ''' Reprints an existing challan after confirming its number is in P_BankChalan. The blank check
    ''' runs before any connection is opened.
    ''' </summary>
    Private Sub cmdPrintChallan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChallan.Click
        Dim oOleDbConnection As OleDbConnection
        Dim oOleDbCommand As OleDbCommand
        Dim oOleDbDataReader As OleDbDataReader
        oOleDbConnection = New OleDbConnection
        If Trim(txtChallanNo.Text) = "" Then
            MsgBox("Enter challan number to be printed.", MsgBoxStyle.Information)
            Exit Sub
        End If
        oOleDbConnection.ConnectionString() = DatabaseLibrary.ConString
        oOleDbConnection.Open()
        oOleDbCommand = New OleDbCommand("Select ChalanNo From P_BankChalan Where ChalanNo=? ", oOleDbConnection)
        oOleDbCommand.Parameters.Add(New OleDbParameter("@ChalanNo", txtChallanNo.Text))
        oOleDbDataReader = oOleDbCommand.ExecuteReader()
        If oOleDbDataReader.Read() Then
            ' IsPrintChallan is true only while PrintChallan runs and is cleared as soon as it
            ' returns.
            IsPrintChallan = True
            PrintChallan()
            IsPrintChallan = False
        Else
            MsgBox("Challan number does not found.", MsgBoxStyle.Information)
        End If
        oOleDbCommand = Nothing
        oOleDbDataReader = Nothing
        oOleDbConnection.Close()
    End Sub

    ''' <summary>
    ''' The key code goes to GetDigit together with the current text in unsigned-integer mode.
    ''' Whatever code comes back replaces the typed character, and a returned 0 discards the
    ''' keystroke.
    ''' </summary>
    Private Sub txtChallanNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChallanNo.KeyPress
        Dim intKB As Short
        intKB = Asc(e.KeyChar)
        CommonLibrary.GetDigit(txtChallanNo.Text, intKB, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(intKB)
        If intKB = 0 Then
            e.Handled = True
        End If
    End Sub

End Class
