Imports BriraTo

' Every job of the main window: each leaf menu item and toolbar button of MDIParent1, clicked as a
' person would, opens its screen (an MDI child, a window of its own or a modal form; a message box
' is no screen) without an exception. Exit ends the process (frmMenu.ExitPointFromSoftware calls End) and Help File only
' sends F1, so neither is clicked; the terminal lock is answered with ADMIN's password.
<TestFixture>
Public Class MenuTests
    Private Shared ReadOnly NotClicked As String() = {"ToolStripExit", "HelpFileToolStripMenuItem"}

    Public Shared Iterator Function Jobs() As IEnumerable(Of String)
        Using main As New MDIParent1()
            For Each item In Leaves(main.MainMenu.Items).Concat(Leaves(main.TopStrip.Items))
                If Not NotClicked.Contains(item.Name) Then Yield item.Name
            Next
        End Using
    End Function

    Private Shared Iterator Function Leaves(items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        For Each item As ToolStripItem In items
            Dim sub_ = TryCast(item, ToolStripDropDownItem)
            If sub_ IsNot Nothing AndAlso sub_.DropDownItems.Count > 0 Then
                For Each leaf In Leaves(sub_.DropDownItems)
                    Yield leaf
                Next
            ElseIf Not TypeOf item Is ToolStripSeparator Then
                Yield item
            End If
        Next
    End Function

    <TestCaseSource(NameOf(Jobs))>
    Public Sub ItemOpensItsScreen(ByVal name As String)
        Dim main = Global.BriraTo.My.MyProject.Forms.MDIParent1
        If Not main.Visible Then DatabaseSetUp.ShowMainWindow()
        Dim item = Leaves(main.MainMenu.Items).Concat(Leaves(main.TopStrip.Items)).First(Function(i) i.Name = name)
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim opened As New List(Of Form)
        ' A screen that gives a message in its Load and closes itself counts: it is open while the
        ' message is answered.
        Dim answer As Action(Of Form) = Sub(f)
                                            opened.Add(f)
                                            opened.AddRange(Application.OpenForms.Cast(Of Form)().Where(Function(o) Not before.Contains(o)))
                                            If TypeOf f Is frmTerminalLock Then
                                                DirectCast(f, frmTerminalLock).txtPassword.Text = "admin"
                                                DirectCast(f, frmTerminalLock).cmdUnlock.PerformClick()
                                            Else
                                                f.DialogResult = DialogResult.Cancel
                                            End If
                                        End Sub
        ' An exception in a screen's Load or event handlers reaches the message loop, not the click.
        Dim thrown As New List(Of Exception)
        Dim onThrown As Threading.ThreadExceptionEventHandler = Sub(s, e) thrown.Add(e.Exception)
        AddHandler Application.ThreadException, onThrown
        Try
            Using m As New ModalAnswerer(answer, answer, answer)
                item.PerformClick()
                Application.DoEvents()
                opened.AddRange(Application.OpenForms.Cast(Of Form)().Where(Function(f) Not before.Contains(f)))
                Dim screens = opened.Where(Function(f) f.GetType().DeclaringType IsNot GetType(MessageBox) AndAlso Not TypeOf f Is frmWaitWindow).ToList()
                Assert.That(screens, [Is].Not.Empty, item.Text & ": no screen opened; modal windows seen: " & String.Join(" / ", m.Seen))
                Assert.That(thrown, [Is].Empty, item.Text & ": " & String.Join(vbLf, thrown))
            End Using
        Finally
            RemoveHandler Application.ThreadException, onThrown
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) Not before.Contains(o)).ToList()
                f.Close()
            Next
            Application.DoEvents()
        End Try
    End Sub
End Class
