Imports BriraTo

''' <summary>
''' Screens opened from the main window's menu and closed as a user closes them, under Mono: the
''' main window must go on running. A screen shown before it became a child left a window behind
''' whose messages, once the screen was closed with the mouse pointer over it, ended the program;
''' a screen that closed itself in its Load ended it in Mono's MDI code. No exception handler of
''' the test's own, so such an exception ends the program here too and the main window is gone.
''' </summary>
<TestFixture>
Public Class MonoCloseTests

    Private Shared Sub HandleMessages()
        For i As Integer = 1 To 25
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    Private Shared Function Opened(Of T As Form)() As T
        Application.DoEvents()
        For Each f As Form In Application.OpenForms
            If TypeOf f Is T Then Opened = DirectCast(f, T)
        Next
    End Function

    Private Shared Function MainWindow() As MDIParent1
        Dim main = Global.BriraTo.My.MyProject.Forms.MDIParent1
        If Not main.Visible Then DatabaseSetUp.ShowMainWindow()
        Return main
    End Function

    ''' <summary>Its Exit button clicked with the mouse pointer over it, and the messages that follow handled.</summary>
    Private Shared Sub ExitWithThePointerOver(ByVal exitButton As Button)
        Cursor.Position = exitButton.PointToScreen(New Drawing.Point(exitButton.Width \ 2, exitButton.Height \ 2))
        HandleMessages()
        exitButton.PerformClick()
        HandleMessages()
    End Sub

    <Test>
    Public Sub LedgerCreationClosedUnderThePointerLeavesTheMainWindowRunning()
        Dim main = MainWindow()
        main.LedgerCreationToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmLedgers)()
        Assert.That(f.MdiParent, [Is].SameAs(main))
        ExitWithThePointerOver(f.cmbExit)
        Assert.That(f.IsDisposed, [Is].True, "the screen is closed")
        Assert.That(main.Visible AndAlso Not main.IsDisposed, [Is].True, "the main window is gone")
        Assert.That(f.cmbVoucherType.Items, [Is].Unique, "the voucher types are listed once (its Load ran once)")
    End Sub

    <Test>
    Public Sub NPSPreDetailsClosedUnderThePointerLeavesTheMainWindowRunning()
        Dim main = MainWindow()
        main.mnNPSPreDetailsSetting.PerformClick()
        Dim f = Opened(Of frmNPSPreDetails)()
        Assert.That(f.MdiParent, [Is].SameAs(main))
        ExitWithThePointerOver(f.cmbExit)
        Assert.That(f.IsDisposed, [Is].True, "the screen is closed")
        Assert.That(main.Visible AndAlso Not main.IsDisposed, [Is].True, "the main window is gone")
    End Sub

    ''' <summary>On the schema's rows no fee heads are set in the receipts: the screen says so and closes itself in its Load.</summary>
    <Test>
    Public Sub InstallmentSettingWithoutFeeHeadsGivesItsMessageAndTheProgramGoesOn()
        Dim main = MainWindow()
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            main.InstallmentSettingToolStripMenuItem.PerformClick()
            HandleMessages()
            Assert.That(m.Seen, Has.Count.EqualTo(1))
            Assert.That(m.Seen(0), Does.Contain("Fee Heads On Fee Receipt Have Been Not Set For The Session"))
        End Using
        Assert.That(Opened(Of frmInstallmentSetting)(), [Is].Null, "the screen is closed")
        Assert.That(main.Visible AndAlso Not main.IsDisposed, [Is].True, "the main window is gone")
    End Sub
End Class
