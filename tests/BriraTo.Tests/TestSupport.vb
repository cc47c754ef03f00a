' Shared test support. How to use it:
' - Every test runs on one STA thread (the Apartment attribute below), so WinForms and the
'   program's default form instances (frmMenu, MDIParent1, ...) are the same in every test.
' - Before any test, DatabaseSetUp opens the program's database connection as the start does behind
'   the licence check (DatabaseLibrary.OpenConnection reads ConnectionString.Txt beside the
'   program); ConString is then set for every module of the program.
' - A modal MsgBox / MessageBox / ShowDialog form that the code under test opens is answered by a
'   ModalAnswerer made before the call:
'       Using m As New ModalAnswerer(MsgBoxResult.Yes)          ' or DialogResult.Yes
'           CommonLibrary.ShowQuit(1)
'           Assert.That(m.Seen(0), Does.Contain("..."))          ' caption | message of each one
'       End Using
'   Each answer is used for one modal window, in the order they open: a DialogResult or
'   MsgBoxResult (clicks the button giving that result, or sets the form's DialogResult), or an
'   Action(Of Form) that works the form itself (fill its boxes, click its button). When the answers
'   run out, further modal windows are closed with Cancel.
Imports System.Reflection
Imports System.Threading

<Assembly: Apartment(ApartmentState.STA)>

<SetUpFixture>
Public Class DatabaseSetUp
    <OneTimeSetUp>
    Public Sub OpenTheProgramsConnection()
        Assert.That(BriraTo.DatabaseLibrary.OpenConnection(), [Is].True, "OpenConnection failed: is db/setup.sh run and ConnectionString.Txt beside the program?")
    End Sub
End Class

Public NotInheritable Class ModalAnswerer
    Implements IDisposable

    ''' <summary>"caption | message" of each modal window answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly answers As New Queue(Of Object)
    Private ReadOnly timer As New System.Windows.Forms.Timer With {.Interval = 100}
    Private lastActed As Form

    Public Sub New(ParamArray answers() As Object)
        For Each a In answers
            Me.answers.Enqueue(a)
        Next
        AddHandler timer.Tick, AddressOf OnTick
        timer.Start()
    End Sub

    Private Sub OnTick(sender As Object, e As EventArgs)
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then top = f
        Next
        If top Is Nothing OrElse top Is lastActed Then Return
        lastActed = top
        AddHandler top.VisibleChanged, AddressOf OnActedFormHidden
        Dim field = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Seen.Add(top.Text & " | " & If(field IsNot Nothing, CStr(field.GetValue(top)), ""))
        Dim answer As Object = If(answers.Count > 0, answers.Dequeue(), DialogResult.Cancel)
        ' Answered after this tick returns, so that a modal window the answer opens is answered too.
        If TypeOf answer Is Action(Of Form) Then
            top.BeginInvoke(answer, top)
        Else
            top.BeginInvoke(New Action(Of Form, DialogResult)(AddressOf Reply), top, CType(CInt(answer), DialogResult))
        End If
    End Sub

    Private Sub OnActedFormHidden(sender As Object, e As EventArgs)
        Dim f = DirectCast(sender, Form)
        If Not f.Visible Then
            RemoveHandler f.VisibleChanged, AddressOf OnActedFormHidden
            If f Is lastActed Then lastActed = Nothing
        End If
    End Sub

    Private Shared Sub Reply(f As Form, result As DialogResult)
        For Each b In AllButtons(f)
            If b.DialogResult = result OrElse b.Text.Replace("&", "") = result.ToString() Then
                b.PerformClick()
                Return
            End If
        Next
        f.DialogResult = result
    End Sub

    Private Shared Iterator Function AllButtons(c As Control) As IEnumerable(Of Button)
        For Each child As Control In c.Controls
            If TypeOf child Is Button Then Yield DirectCast(child, Button)
            For Each b In AllButtons(child)
                Yield b
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
