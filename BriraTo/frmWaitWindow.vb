' Clips the form to an elliptical region spanning (4,5) to (130,80) when it loads, giving an oval
' window.
Imports Intact.IntactTools

Public Class frmWaitWindow

    Private Sub frmWaitWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rgn As Integer
        rgn = APILibrary.CreateEllipticRgn(4, 5, 130, 80)
        rgn = APILibrary.SetWindowRgn(Me.Handle.ToInt32, rgn, True)
    End Sub
End Class
