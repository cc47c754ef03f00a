''' <summary>
''' Dialog for editing three print-table settings (normal font size, column width ratio and font
''' face) under the report key in strSource, with an optional sub-key in strSubSource. The caller
''' sets these public fields before showing the form. Load reads the stored values through
''' GetPrintSetupEnvironment. Both numeric boxes filter keystrokes, and Save writes the fields back
''' through SetPrintSetupEnvironment before closing.
''' </summary>
Public Class frmReportSetupDialog
    Public strSource As String
    Public strSubSource As String
    Private Sub frmReportSetupDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Trim(strSubSource) <> "" Then
            ' Single quotes are doubled so the sub-source fits inside the quoted filter. The
            ' sub-source's own values are read only if a matching SetupFor row exists; otherwise
            ' the strSource values are shown.
            If IsAnyRecord("P_PrintSetupEnvironment", "SetupFor='" & Replace(Trim(strSubSource), "'", "''") & "'") Then
                strSource = strSubSource
            End If
        End If

        lblSetupFor.Text = "Setup for " & Trim(strSource)
        '- Print Table Config
        txtNFontSize.Text = Trim(GetPrintSetupEnvironment("Normal_Font_Size", Trim(strSource)))
        txtColWidthRatio.Text = Trim(GetPrintSetupEnvironment("Width_Ratio_Col", Trim(strSource)))
        cmbFontFace.Text = Trim(GetPrintSetupEnvironment("Normal_Font_Face", Trim(strSource)))
        ' Saves go under the sub-source whenever one is given, so values read from strSource act
        ' as its starting values.
        If Trim(strSubSource) <> "" Then
            strSource = strSubSource
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub txtNFontSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNFontSize.KeyPress
        With txtNFontSize
            Dim keyascii As Short = CShort(Asc(e.KeyChar))
            Call GetDigit(.Text, keyascii, Mode.UnsignedFloat)
            e.KeyChar = Chr(keyascii)
            ' GetDigit can set the key code to 0, and marking the key handled keeps it out of the
            ' box.
            If keyascii = 0 Then
                e.Handled = True
            End If
        End With

    End Sub

    Private Sub txtColWidthRatio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtColWidthRatio.KeyPress
        With txtColWidthRatio
            Dim keyascii As Short = CShort(Asc(e.KeyChar))
            Call GetDigit(.Text, keyascii, Mode.UnsignedFloat)
            e.KeyChar = Chr(keyascii)
            If keyascii = 0 Then
                e.Handled = True
            End If
        End With
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The values are stored as typed, while the key is trimmed as in Load.
        Call SetPrintSetupEnvironment("Normal_Font_Size", txtNFontSize.Text, Trim(strSource))
        Call SetPrintSetupEnvironment("Width_Ratio_Col", txtColWidthRatio.Text, Trim(strSource))
        Call SetPrintSetupEnvironment("Normal_Font_Face", cmbFontFace.Text, Trim(strSource))
        Me.Close()
    End Sub
End Class
