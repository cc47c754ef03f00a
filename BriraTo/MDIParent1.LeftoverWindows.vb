Partial Public Class MDIParent1

    ''' <summary>
    ''' The screens make themselves children of this window in their own Load handler, when their
    ''' window already exists. Mono's Windows Forms then makes the screen's window again in the
    ''' middle of making it and leaves one copy behind, still tied to the screen and hidden behind
    ''' it. When the screen is closed that copy is uncovered, and its paint reaches the disposed
    ''' screen, which throws and ends the program. This filter destroys such a left-over window at
    ''' its first paint, of its client area or of its frame, and drops the paint. On .NET a closed
    ''' screen has no window left, so the filter never acts.
    ''' </summary>
    Private NotInheritable Class LeftOverWindowFilter
        Implements IMessageFilter

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Const WM_PAINT As Integer = &HF, WM_NCPAINT As Integer = &H85
            If m.Msg <> WM_PAINT AndAlso m.Msg <> WM_NCPAINT Then Return False
            Dim owner As Control = Control.FromHandle(m.HWnd)
            If owner Is Nothing OrElse Not owner.IsDisposed Then Return False
            Dim leftOver As New NativeWindow
            leftOver.AssignHandle(m.HWnd)
            leftOver.DestroyHandle()
            Return True
        End Function
    End Class

    Private Shared ReadOnly leftOverWindows As New LeftOverWindowFilter

    Private Sub MDIParent1_FilterLeftOverWindows(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Application.RemoveMessageFilter(leftOverWindows)
        Application.AddMessageFilter(leftOverWindows)
    End Sub
End Class
