' Shared test support. How to use it:
' - Every test runs on one STA thread (the Apartment attribute below), so WinForms and the
'   program's default form instances (frmMenu, MDIParent1, ...) are the same in every test.
' - Before any test, DatabaseSetUp does what the start does behind the licence check: opens the
'   program's database connection (DatabaseLibrary.OpenConnection reads ConnectionString.Txt beside
'   the program; ConString is then set), and AsAdmin sets the user ADMIN as the log-on does and
'   reads the environment (current date, session, financial year, policies; frmMenu's labels).
' - TestDb.Exec(sql, values...) runs SQL of a test's own rows on the program's database
'   (parameters @p0, @p1, ...).
' - A modal MsgBox / MessageBox / ShowDialog form that the code under test opens is answered by a
'   ModalAnswerer made before the call:
'       Using m As New ModalAnswerer(MsgBoxResult.Yes)          ' or DialogResult.Yes
'           CommonLibrary.ShowQuit(1)
'           Assert.That(m.Seen(0), Does.Contain("..."))          ' caption | message of each one
'       End Using
'   Each answer is used for one modal window, in the order they open: a DialogResult or
'   MsgBoxResult (clicks the button giving that result, or sets the form's DialogResult), or an
'   Action(Of Form) that works the form itself (fill its boxes, click its button). When the answers
'   run out, further modal windows are closed with Cancel. Seen holds a form's label texts in
'   place of a message.
Imports System.Reflection
Imports System.Linq
Imports System.Threading

<Assembly: Apartment(ApartmentState.STA)>
<Assembly: BetweenTests>

''' <summary>
''' After each test its window messages are handled before the next test begins. On Mono a form
''' closed by a test may still have a paint pending, which fails (ObjectDisposedException); Mono
''' then closes every window and posts a quit (Application.Exit). Left to the next test, that quit
''' ends its modal window at once or its windows close under it. Handled here, the quit is used up
''' and the main window shown again.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public NotInheritable Class BetweenTestsAttribute
    Inherits Attribute
    Implements NUnit.Framework.ITestAction

    Public ReadOnly Property Targets As ActionTargets Implements NUnit.Framework.ITestAction.Targets
        Get
            Return ActionTargets.Test
        End Get
    End Property

    Public Sub BeforeTest(test As NUnit.Framework.Interfaces.ITest) Implements NUnit.Framework.ITestAction.BeforeTest
    End Sub

    Public Sub AfterTest(test As NUnit.Framework.Interfaces.ITest) Implements NUnit.Framework.ITestAction.AfterTest
        For i As Integer = 1 To 3
            Application.DoEvents()
            Thread.Sleep(20)
        Next
        Dim main As Form = Global.BriraTo.My.MyProject.Forms.MDIParent1
        If Not main.Visible Then DatabaseSetUp.ShowMainWindow()
    End Sub
End Class

<SetUpFixture>
Public Class DatabaseSetUp
    <OneTimeSetUp>
    Public Sub OpenTheProgramsConnection()
        Assert.That(BriraTo.DatabaseLibrary.OpenConnection(), [Is].True, "OpenConnection failed: is db/setup.sh run and ConnectionString.Txt beside the program?")
        AsAdmin()
    End Sub

    Public Shared Sub AsAdmin()
        BriraTo.CommonLibrary.G__CURRENT_UID = "ADMIN"
        BriraTo.CommonLibrary.G__CURRENT_UNAME = "Administrator"
        BriraTo.CommonLibrary.G__CURRENT_UTYPE = "A"
        BriraTo.DatabaseLibrary.IntactTool.AddCoockieEncripted("G__CURRENT_UID", "ADMIN")
        Global.BriraTo.My.MyProject.Forms.frmMenu.ReadEnvironment()
        ShowMainWindow()
    End Sub

    ''' <summary>
    ''' The main window shown as the start leaves it, so that the forms that make themselves its MDI
    ''' children are visible. frmMenu's Load handler (the licence check that tests begin behind) is
    ''' taken off the test's frmMenu first.
    ''' </summary>
    Public Shared Sub ShowMainWindow()
        Dim menu As Form = Global.BriraTo.My.MyProject.Forms.frmMenu
        GetType(Form).GetEvent("Load").RemoveEventHandler(menu, [Delegate].CreateDelegate(GetType(EventHandler), menu, "frmMenu_Load"))
        Global.BriraTo.My.MyProject.Forms.MDIParent1.Show()
        Application.DoEvents()
    End Sub
End Class

Public Module TestDb
    ''' <summary>An opened connection to the program's database (its Data Source may be "host,port").</summary>
    Public Function Connection() As Npgsql.NpgsqlConnection
        Dim b As New System.Data.Common.DbConnectionStringBuilder With {.ConnectionString = BriraTo.DatabaseLibrary.ConString}
        Dim host() As String = CStr(b("Data Source")).Split(","c)
        Dim cn As New Npgsql.NpgsqlConnection("Host=" & host(0) & If(host.Length > 1, ";Port=" & host(1), "") & ";Database=" & CStr(b("Initial Catalog")) &
                                              ";Username=" & CStr(b("User ID")) & ";Password=" & CStr(b("Password")))
        cn.Open()
        Return cn
    End Function

    Public Sub Exec(ByVal sql As String, ParamArray values() As Object)
        Value(sql, values)
    End Sub

    ''' <summary>Runs the SQL and gives the first column of its first row (Nothing when none).</summary>
    Public Function Value(ByVal sql As String, ParamArray values() As Object) As Object
        Using cn = Connection()
            Using cmd As New Npgsql.NpgsqlCommand(sql, cn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module

''' <summary>The screens as a test works them: a button's click and a control's event raised as the
''' user's action raises them (the screens are children of a main window that may not be shown),
''' and the open screen of a type.</summary>
Public Module Screens
    Public Sub Click(ByVal b As Button)
        Raise(b, "Click")
    End Sub

    ''' <summary>Raises the control's event of that name (Click, LostFocus, TextChanged ...).</summary>
    Public Sub Raise(ByVal c As Control, ByVal what As String)
        GetType(Control).GetMethod("On" & what, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The last opened screen of type T that is not disposed.</summary>
    Public Function Opened(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) Not f.IsDisposed)
    End Function

    ''' <summary>The last opened screen of type T that is visible.</summary>
    Public Function Shown(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) f.Visible)
    End Function
End Module

''' <summary>The payroll screens' grids (an employee's ID in column 4) and the sheets that the Excel
''' stand-in writes.</summary>
Public Module PayrollSheets
    ''' <summary>The column whose heading in row holds text (and in row2 text2, when row2 is given).</summary>
    Public Function Col(ByVal g As AxMSFlexGridLib.AxMSFlexGrid, ByVal row As Integer, ByVal text As String, Optional ByVal row2 As Integer = -1, Optional ByVal text2 As String = "") As Integer
        For c As Integer = 0 To g.Cols - 1
            If g.TextMatrix(row, c) = text And (row2 < 0 OrElse g.TextMatrix(row2, c) = text2) Then Return c
        Next
        Return -1
    End Function

    Public Function RowOf(ByVal g As AxMSFlexGridLib.AxMSFlexGrid, ByVal emp As Long) As Integer
        For r As Integer = g.FixedRows To g.Rows - 1
            If g.TextMatrix(r, 4) = CStr(emp) Then Return r
        Next
        Return -1
    End Function

    ''' <summary>Removes the bills of an arrear format and of a bonus format, their old settings and the formats.</summary>
    Public Sub DeleteBillFormats(ByVal arrearFormat As String, ByVal bonusFormat As String)
        For Each t In {"PS_ArrearBillOldSetting", "PS_ArrearSettingOldHeads", "PS_ArearRestDistField"}
            TestDb.Exec("Delete From " & t & " Where ArrearBillID In (Select ArrearBillID From PS_ArrearBillHead Where ArrearFormatID=@p0)", arrearFormat)
        Next
        For Each t In {"PS_BonusBillOldSetting", "PS_BonusSettingOldHeads"}
            TestDb.Exec("Delete From " & t & " Where BonusBillID In (Select BonusBillID From PS_BonusBillHead Where BonusFormatID=@p0)", bonusFormat)
        Next
        For Each t In {"PS_ArrearBillHead", "PS_ArrearSettingHead", "PS_ArrearBillSetting"}
            TestDb.Exec("Delete From " & t & " Where ArrearFormatID=@p0", arrearFormat)
        Next
        For Each t In {"PS_BonusBillHead", "PS_BonusSettingHead", "PS_BonusBillSetting"}
            TestDb.Exec("Delete From " & t & " Where BonusFormatID=@p0", bonusFormat)
        Next
    End Sub

    ''' <summary>The folder that the Excel stand-in writes its workbooks to.</summary>
    Public Function ExcelFolder() As String
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "BriraTo Excel")
    End Function

    ''' <summary>The sheet that the Excel stand-in wrote last for this caption.</summary>
    Public Function LastSheet(ByVal caption As String) As Microsoft.Office.Interop.Excel.Range
        Dim last = New IO.DirectoryInfo(ExcelFolder()).GetFiles("*.xml").Where(Function(x) x.Name.Contains(" " & caption & " ")).OrderBy(Function(x) x.LastWriteTimeUtc).Last()
        Return New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(last.FullName).Worksheets(1).Cells
    End Function
End Module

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
        Seen.Add(top.Text & " | " & If(field IsNot Nothing, CStr(field.GetValue(top)), String.Join(" ", LabelTexts(top))))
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
        If TypeOf f Is PrintPreviewDialog Then
            ' A preview is looked at before it is answered: Mono draws its pages in its first paint.
            Dim c As PrintPreviewControl = DirectCast(f, PrintPreviewDialog).PrintPreviewControl
            Dim pages = GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim until As Date = Now.AddSeconds(10)
            Do While pages.GetValue(c) Is Nothing AndAlso Now < until AndAlso f.Visible
                Application.DoEvents()
                Thread.Sleep(20)
            Loop
            ' Answered as its Close button does: Mono drops a preview's pages only in OnClosing.
            f.Close()
            Return
        End If
        For Each b In AllButtons(f)
            If b.DialogResult = result OrElse b.Text.Replace("&", "") = result.ToString() Then
                b.PerformClick()
                Return
            End If
        Next
        f.DialogResult = result
    End Sub

    Private Shared Iterator Function LabelTexts(c As Control) As IEnumerable(Of String)
        For Each child As Control In c.Controls
            If TypeOf child Is Label Then Yield child.Text
            For Each t In LabelTexts(child)
                Yield t
            Next
        Next
    End Function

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
