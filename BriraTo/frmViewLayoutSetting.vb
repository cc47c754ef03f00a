''' <summary>
''' Lets the user set, for each printable view and each of its fields, the position, size,
''' alignment, font and colour stored in the P_VeiwLayoutSetting table. Choosing a view refills the
''' field list, and choosing a field calls PrintData, which loads the saved layout through
''' ViewLayoutSetting.ViewLayout into the text boxes, the alignment box and the sample label.
''' lblSample carries the font and colour that PrintData loads, that the font and colour dialogs
''' change, and that SaveData writes back. Save and Delete first set byteOperation and then call
''' SaveData, which deletes the row for the current view and field and, unless deleting, inserts a
''' new one in the same transaction. The numeric boxes filter keystrokes through GetDigit, and the
''' form-level key handler turns Escape into closing and Enter into a Tab.
''' </summary>
Public Class frmViewLayoutSetting
    '------------------------------------------------------------------------------
    '   Form      : frmViewLayoutSetting
    '   Purpose   : Define Layout Of Fields In Different Views (ID,LC,BC etc.)
    '   Created on: 21st December, 2005
    '   Module    : Setting
    '-----------------------------------------------------------------------------
    Public byteOperation As Byte
    ''' <summary>
    ''' The view names added here must match, letter for letter, the strings tested in
    ''' cmbViewName_SelectedValueChanged, or that view gets an empty field list.
    ''' </summary>
    Private Sub frmViewLayoutSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1

        cmbViewName.Items.Add("Identity Card")
        cmbViewName.Items.Add("Bus Card")
        cmbViewName.Items.Add("Library Card")
        cmbViewName.Items.Add("Character Crtificate")
        cmbViewName.Items.Add("Transfer Certificate")
        cmbViewName.Items.Add("Admit Card")
        cmbViewName.Items.Add("Verification Sheet")
        cmbViewName.Text = "Identity Card"
        cmbAlignment.Text = "Left"
    End Sub
    ''' <summary>
    ''' Rebuilds the field list for the chosen view. Each item text is what SaveData stores in the
    ''' FieldName column and what PrintData looks up, so renaming an entry here leaves rows saved
    ''' under the old text out of reach of this form.
    ''' </summary>
    Private Sub cmbViewName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbViewName.SelectedValueChanged
        ' The comparison uses the trimmed text, so leading or trailing spaces in the box still
        ' match a view.
        If Trim(cmbViewName.Text) = "Bus Card" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Registration No.") '0
            cmbFieldName.Items.Add("Student Name") '1
            cmbFieldName.Items.Add("Father Name") '2
            cmbFieldName.Items.Add("Course Code") '3
            cmbFieldName.Items.Add("Course Name") '4
            cmbFieldName.Items.Add("Course Part") '5
            cmbFieldName.Items.Add("Contact Numbers") '6
            cmbFieldName.Items.Add("Bus Stop") '7
            cmbFieldName.Items.Add("Student Photo")
        ElseIf Trim(cmbViewName.Text) = "Identity Card" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Registration No.") '0
            cmbFieldName.Items.Add("Student Name") '1
            cmbFieldName.Items.Add("Father Name") '2
            cmbFieldName.Items.Add("Course Code") '3
            cmbFieldName.Items.Add("Course Name") '4
            cmbFieldName.Items.Add("Course Part") '5
            cmbFieldName.Items.Add("Contact Numbers") '6
            cmbFieldName.Items.Add("Student Photo") '7
            cmbFieldName.Items.Add("Date of Birth") '8
            cmbFieldName.Items.Add("Address") '9
            cmbFieldName.Items.Add("Transport") '10
            cmbFieldName.Items.Add("Session")
        ElseIf Trim(cmbViewName.Text) = "Admit Card" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Roll Number") '0
            cmbFieldName.Items.Add("Enrollment No.") '1
            cmbFieldName.Items.Add("Student Name") '2
            cmbFieldName.Items.Add("Father Name") '3
            cmbFieldName.Items.Add("Mother Name") '4
            cmbFieldName.Items.Add("Course Code") '5
            cmbFieldName.Items.Add("Course Name") '6
            cmbFieldName.Items.Add("Course Part") '7
            cmbFieldName.Items.Add("Student Signature") '8
            cmbFieldName.Items.Add("Student Photo") '9
            cmbFieldName.Items.Add("Date of Birth") '10
            cmbFieldName.Items.Add("Private/Regular") '11
            cmbFieldName.Items.Add("Subjects Line1") '12
            cmbFieldName.Items.Add("Subjects Line2") '13
            cmbFieldName.Items.Add("Session") '14
            cmbFieldName.Items.Add("Signature1")
            cmbFieldName.Items.Add("Signature2")
            cmbFieldName.Items.Add("Signature3")
            cmbFieldName.Items.Add("Signature4")
        ElseIf Trim(cmbViewName.Text) = "Verification Sheet" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Roll Number") '0
            cmbFieldName.Items.Add("Enrollment No.") '1
            cmbFieldName.Items.Add("Student Name") '2
            cmbFieldName.Items.Add("Father Name") '3
            cmbFieldName.Items.Add("Mother Name") '4
            cmbFieldName.Items.Add("Course Code") '5
            cmbFieldName.Items.Add("Course Name") '6
            cmbFieldName.Items.Add("Course Part") '7
            cmbFieldName.Items.Add("Student Signature") '8
            cmbFieldName.Items.Add("Student Photo") '9
            cmbFieldName.Items.Add("Private/Regular") '10
            cmbFieldName.Items.Add("Subjects Line1") '11
            cmbFieldName.Items.Add("Subjects Line2") '12
            cmbFieldName.Items.Add("Session")
        ElseIf Trim(cmbViewName.Text) = "Character Crtificate" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Enrollment No.") '0
            cmbFieldName.Items.Add("Student Name") '1
            cmbFieldName.Items.Add("Father Name") '2
            cmbFieldName.Items.Add("Mother Name") '3
            cmbFieldName.Items.Add("Course Code") '4
            cmbFieldName.Items.Add("Course Name") '5
            cmbFieldName.Items.Add("Course Part") '6
            cmbFieldName.Items.Add("Signature1") '7
            cmbFieldName.Items.Add("Signature2") '8
            cmbFieldName.Items.Add("Signature3") '9
            cmbFieldName.Items.Add("Signature4") '10
            cmbFieldName.Items.Add("Session") '11
        ElseIf Trim(cmbViewName.Text) = "Transfer Certificate" Then
            cmbFieldName.Items.Clear()
            cmbFieldName.Items.Add("Enrollment No.") '0
            cmbFieldName.Items.Add("Date of Issue") '1
            cmbFieldName.Items.Add("TC No.") '2
            cmbFieldName.Items.Add("Registration No.") '3
            cmbFieldName.Items.Add("Student Name") '4
            cmbFieldName.Items.Add("Father Name") '5
            cmbFieldName.Items.Add("Permanent Addr. L1") '6
            cmbFieldName.Items.Add("Permanent Addr. L2") '7
            cmbFieldName.Items.Add("Local Addr. L1") '8
            cmbFieldName.Items.Add("Local Addr. L2") '9
            cmbFieldName.Items.Add("Contact Numbers") '10
            cmbFieldName.Items.Add("DOB In Figure") '11
            cmbFieldName.Items.Add("DOB In Words") '12
            cmbFieldName.Items.Add("Last Institution") '13
            cmbFieldName.Items.Add("Is TC Submited") '14
            cmbFieldName.Items.Add("Courses") '15
            cmbFieldName.Items.Add("Date of Admission") '16
            cmbFieldName.Items.Add("Date of Promotion") '17
            cmbFieldName.Items.Add("Date of Leaving")
            cmbFieldName.Items.Add("Couse of Leaving")
            cmbFieldName.Items.Add("Remark")
            cmbFieldName.Items.Add("Signature1")
            cmbFieldName.Items.Add("Signature2")
            cmbFieldName.Items.Add("Signature3")
            cmbFieldName.Items.Add("Signature4")
        Else
            ' Any view text not matched above, such as an empty box, leaves no field to choose.
            cmbFieldName.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form, and Enter is sent on as a Tab keystroke so focus moves to the next
    ''' control. Keys.Escape (27) and Keys.Enter (13) equal the character codes of those keys, which
    ''' is why they can be compared with the Asc value.
    ''' </summary>
    Private Sub strVeiwName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim AsciiCode As Short
        AsciiCode = Asc(e.KeyChar)
        If AsciiCode = Keys.Escape Then
            ExitPoint()
        ElseIf AsciiCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' Writing the code back and suppressing a zero code follows the same pattern as the
        ' numeric box handlers below.
        e.KeyChar = Chr(AsciiCode)
        If AsciiCode = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Passes the box's current text and the typed code to GetDigit in Mode.Unsignedint. If
    ''' AsciiCode comes back as zero, the key is marked handled and never reaches the box.
    ''' txtTopPosition, txtWidth and txtHeight repeat this exactly.
    ''' </summary>
    Private Sub txtLeftPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftPosition.KeyPress
        Dim AsciiCode As Short
        AsciiCode = Asc(e.KeyChar)
        GetDigit(txtLeftPosition.Text, AsciiCode, Mode.Unsignedint)
        e.KeyChar = Chr(AsciiCode)
        If AsciiCode = 0 Then e.Handled = True
    End Sub
    Private Sub txtTopPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopPosition.KeyPress
        Dim AsciiCode As Short
        AsciiCode = Asc(e.KeyChar)
        GetDigit(txtTopPosition.Text, AsciiCode, Mode.Unsignedint)
        e.KeyChar = Chr(AsciiCode)
        If AsciiCode = 0 Then e.Handled = True
    End Sub

    Private Sub txtWidth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidth.KeyPress
        Dim AsciiCode As Short
        AsciiCode = Asc(e.KeyChar)
        GetDigit(txtWidth.Text, AsciiCode, Mode.Unsignedint)
        e.KeyChar = Chr(AsciiCode)
        If AsciiCode = 0 Then e.Handled = True
    End Sub
    Private Sub txtHeight_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeight.KeyPress
        Dim AsciiCode As Short
        AsciiCode = Asc(e.KeyChar)
        GetDigit(txtHeight.Text, AsciiCode, Mode.Unsignedint)
        e.KeyChar = Chr(AsciiCode)
        If AsciiCode = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Shared by the Escape key and the Exit button.
    ''' </summary>
    Private Sub ExitPoint()
        Close()
    End Sub
    ''' <summary>
    ''' Writes or removes the layout row for the current view and field, depending on byteOperation,
    ''' which the Save or Delete button sets just before the call.
    ''' </summary>
    Private Sub SaveData()
        Dim objcmd As OleDb.OleDbCommand
        Dim objcon As Object = New OleDb.OleDbConnection
        Dim objTran As OleDb.OleDbTransaction
        objcon.ConnectionString = ConString
        objcon.Open()
        ShowQuit(GC__MODIFY)
        ' Nothing is written unless MYQUIT is YES after ShowQuit(GC__MODIFY).
        If MYQUIT = YES Then
            ' The delete and the insert share one transaction, so a failed insert rolls back the
            ' delete and the old row survives.
            objTran = objcon.BeginTransaction
            Try
                ' Removing any existing row for this view and field first means a save replaces
                ' the layout rather than duplicating it. With no matching row, the delete affects
                ' nothing and the insert still runs.
                objcmd = New OleDb.OleDbCommand("Delete From P_VeiwLayoutSetting Where ViewName=? And FieldName=?", objcon)
                ' OleDb binds ? placeholders by position, not by name, so parameters must be added
                ' in the order the placeholders appear; the @ names serve only as labels.
                objcmd.Parameters.Add(New OleDb.OleDbParameter("@ViewName", Trim(cmbViewName.Text)))
                objcmd.Parameters.Add(New OleDb.OleDbParameter("@FieldName", Trim(cmbFieldName.Text)))
                objcmd.Transaction = objTran
                objcmd.ExecuteNonQuery()
                ' With GC__DELETE only the delete runs; any other value, including GC__ADDNEW from
                ' Save, also inserts.
                If (byteOperation <> GC__DELETE) Then
                    ' There are fifteen placeholders, matched one for one by the fifteen
                    ' parameters added next in the same order.
                    objcmd = New OleDb.OleDbCommand("Insert Into P_VeiwLayoutSetting (ViewName,FieldName,LeftPosition,TopPositon,FontName,FontSize,IsBold,IsItalic,IsUnderline,FontColourR,FontColourG,FontColourB,Width,Height,Alignment) Values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", objcon)
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@ViewName", Trim(cmbViewName.Text)))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@FieldName", Trim(cmbFieldName.Text)))
                    ' Position and size go in as the raw box text, so they hold only what the
                    ' GetDigit filtering let through; an empty box passes an empty string.
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@LeftPosition", txtLeftPosition.Text))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@TopPositon", txtTopPosition.Text))
                    ' Font and colour are read from lblSample, not from the dialogs, so whatever
                    ' PrintData loaded or a dialog last set is what gets saved.
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@FontName", Trim(lblSample.Font.Name)))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@FontSize", lblSample.Font.Size))
                    ' Style flags are stored as Y or N. For example, a bold, non-italic,
                    ' non-underlined font saves Y, N, N.
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@IsBold", IIf(lblSample.Font.Bold = True, "Y", "N")))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@IsItalic", IIf(lblSample.Font.Italic = True, "Y", "N")))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@IsUnderline", IIf(lblSample.Font.Underline = True, "Y", "N")))
                    ' The colour is split into its red, green and blue bytes, each 0 to 255; alpha
                    ' is not stored.
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@FontColourR", lblSample.ForeColor.R))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@FontColourG", lblSample.ForeColor.G))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@FontColourB", lblSample.ForeColor.B))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@Width", txtWidth.Text))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@Height", txtHeight.Text))
                    objcmd.Parameters.Add(New OleDb.OleDbParameter("@Alignment", Trim(cmbAlignment.Text)))
                    objcmd.Transaction = objTran
                    objcmd.ExecuteNonQuery()
                End If
                objTran.Commit()
            Catch ex As Exception
                ' On any error both messages are shown and the transaction is rolled back, so
                ' neither the delete nor the insert remains.
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                objTran.Rollback()
                objcon.Close()
            End Try
        End If
        ' Reached when MYQUIT is not YES as well as after a commit or rollback.
        objcon.Close()
    End Sub
    ''' <summary>
    ''' Loads the stored layout for the current view and field and shows it in the editing controls
    ''' and on lblSample.
    ''' </summary>
    Private Sub PrintData()
        Dim viewlayout As New ViewLayoutSetting.ViewLayout(cmbViewName.Text, cmbFieldName.Text)
        ' A negative value shows as an empty box. Width alone uses > 0, so a width of 0 also shows
        ' empty, while a left, top or height of 0 shows 0.
        txtLeftPosition.Text = IIf(viewlayout.LeftPosition >= 0, viewlayout.LeftPosition, "")
        txtTopPosition.Text = IIf(viewlayout.TopPositon >= 0, viewlayout.TopPositon, "")
        txtWidth.Text = IIf(viewlayout.Width > 0, viewlayout.Width, "")
        txtHeight.Text = IIf(viewlayout.Height >= 0, viewlayout.Height, "")
        ' Maps the StringAlignment back to the texts that SaveData stores: Near gives Left, Far
        ' gives Right, and any other value gives Center.
        If viewlayout.Alignment.Alignment = StringAlignment.Near Then
            cmbAlignment.Text = "Left"
        ElseIf viewlayout.Alignment.Alignment = StringAlignment.Far Then
            cmbAlignment.Text = "Right"
        Else
            cmbAlignment.Text = "Center"
        End If
        ' Once the loaded font and colour are on lblSample, they are what the next save writes
        ' unless a dialog changes them.
        lblSample.Font = viewlayout.fntFont
        lblSample.ForeColor = viewlayout.FColor
    End Sub

    Private Sub cmdColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColour.Click
        ' Only the sample label changes; nothing is written until Save.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblSample.ForeColor = ColorDialog1.Color
        End If
    End Sub
    Private Sub cmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFont.Click
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblSample.Font = FontDialog1.Font
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' SaveData reads this value after its delete to decide whether to insert.
        byteOperation = GC__ADDNEW
        SaveData()
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Takes the same path as Save, but with GC__DELETE, so only the delete statement runs.
        byteOperation = GC__DELETE
        SaveData()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmbFieldName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFieldName.SelectedValueChanged
        ' Each change of field reloads that field's saved layout into the editing controls.
        PrintData()
    End Sub
End Class
