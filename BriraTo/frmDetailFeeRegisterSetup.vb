''' <summary>
''' Loads three print adjustments (Y, X and width) for one setup key, limits their text boxes to
''' unsigned decimal input, and writes them back under that key on Save. The key is strSource, and a
''' non-blank strSubSource overrides it. Loading uses strSubSource only when P_PrintSetupEnvironment
''' already has a row for it, but Save uses strSubSource whenever it is non-blank, so a new
''' sub-setup starts from the parent's values.
''' </summary>
Public Class frmDetailFeeRegisterSetup
    Public strSource As String
    Public strSubSource As String
    Private Sub frmDetailFeeRegisterSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Trim(strSubSource) <> "" Then
            ' Single quotes are doubled so the key can sit inside the quoted SQL filter.
            If IsAnyRecord("P_PrintSetupEnvironment", "SetupFor='" & Replace(Trim(strSubSource), "'", "''") & "'") = True Then
                strSource = strSubSource
            End If
        End If
        lblSetupFor.Text = "Setup for " & Trim(strSource)
        txtYAdjustment.Text = Trim(GetPrintSetupEnvironment("Y_Adjustment", Trim(strSource)))
        txtXAdjustment.Text = Trim(GetPrintSetupEnvironment("X_Adjustment", Trim(strSource)))
        txtWidthAdjustment.Text = Trim(GetPrintSetupEnvironment("Width_Adjustment", Trim(strSource)))
        ' For example, with strSource "A" and strSubSource "B" that has no row yet, the boxes show
        ' A's values and the label says A, but this switch makes Save store them under B.
        If Trim(strSubSource) <> "" Then
            strSource = strSubSource
        End If
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub txtYAdjustment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYAdjustment.KeyPress
        Dim KeyAscii As Short
        With txtYAdjustment
            KeyAscii = Asc(e.KeyChar)
            ' GetDigit works on KeyAscii, and the result replaces the typed character; a result of
            ' zero rejects the key, so the event is marked handled.
            GetDigit(.Text, KeyAscii, Mode.UnsignedFloat)
            e.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                e.Handled = True
            End If
        End With
    End Sub

    Private Sub txtXAdjustment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtXAdjustment.KeyPress
        Dim KeyAscii As Short
        With txtXAdjustment
            KeyAscii = Asc(e.KeyChar)
            GetDigit(.Text, KeyAscii, Mode.UnsignedFloat)
            e.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                e.Handled = True
            End If
        End With
    End Sub
    Private Sub txtWidthAdjustment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthAdjustment.KeyPress
        Dim KeyAscii As Short
        With txtWidthAdjustment
            KeyAscii = Asc(e.KeyChar)
            GetDigit(.Text, KeyAscii, Mode.UnsignedFloat)
            e.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                e.Handled = True
            End If
        End With
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The text is stored untrimmed, and the form closes only after all three writes.
        SetPrintSetupEnvironment("Y_Adjustment", txtYAdjustment.Text, Trim(strSource))
        SetPrintSetupEnvironment("X_Adjustment", txtXAdjustment.Text, Trim(strSource))
        SetPrintSetupEnvironment("Width_Adjustment", txtWidthAdjustment.Text, Trim(strSource))
        Me.Close()
    End Sub
End Class
