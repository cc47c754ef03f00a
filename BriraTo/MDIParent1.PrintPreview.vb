Partial Public Class MDIParent1

    ''' <summary>
    ''' Mono's print preview draws its pages through the document's PrintController when that is a
    ''' PrintControllerWithStatusDialog (as Mono's print dialog leaves it), and otherwise makes one
    ''' around its own controller the document's and leaves it there: a later Print of the document
    ''' sent no job, and a preview after a preview or a print showed no page. .NET's preview draws
    ''' through its own controller and gives the document back the one it had. This filter, at the
    ''' first paint of a preview (of any screen, modal or not), takes the document's controller off,
    ''' so that Mono's preview makes its own, and gives it back when the closed preview is hidden.
    ''' It is a difference of Mono alone: on .NET a document without a controller has its default
    ''' one, and what the preview shows and a later Print do are the same.
    ''' </summary>
    Private NotInheritable Class PreviewControllerFilter
        Implements IMessageFilter

        Private ReadOnly previews As New List(Of Form)

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Const WM_PAINT As Integer = &HF
            If m.Msg <> WM_PAINT Then Return False
            Dim preview As PrintPreviewControl = TryCast(Control.FromHandle(m.HWnd), PrintPreviewControl)
            If preview Is Nothing OrElse preview.Document Is Nothing Then Return False
            Dim dialog As Form = preview.FindForm
            If dialog Is Nothing OrElse previews.Contains(dialog) Then Return False
            Dim document As Printing.PrintDocument = preview.Document
            Dim before As Printing.PrintController = document.PrintController
            Dim giveBack As EventHandler = Nothing
            giveBack = Sub()
                           If Not dialog.Visible Then
                               RemoveHandler dialog.VisibleChanged, giveBack
                               previews.Remove(dialog)
                               document.PrintController = before
                           End If
                       End Sub
            AddHandler dialog.VisibleChanged, giveBack
            previews.Add(dialog)
            document.PrintController = Nothing
            Return False
        End Function
    End Class

    Private Shared ReadOnly previewControllers As New PreviewControllerFilter

    Private Sub MDIParent1_FilterPreviewControllers(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Application.RemoveMessageFilter(previewControllers)
        Application.AddMessageFilter(previewControllers)
    End Sub
End Class
