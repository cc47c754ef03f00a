<TestFixture>
Public Class MdiTests

    ''' <summary>
    ''' A screen makes itself a child of the main window in its Load handler. Closing it must leave
    ''' the main window shown and able to open the next screen (under Mono a paint of the closed
    ''' screen's left-over window ended the whole program).
    ''' </summary>
    <Test>
    Public Sub ClosingAScreenLeavesTheMainWindowRunning()
        Dim main = Global.BriraTo.My.MyProject.Forms.MDIParent1
        If Not main.Visible Then DatabaseSetUp.ShowMainWindow()
        main.AboutProductToolStripMenuItem.PerformClick()
        Dim about As Form = Global.BriraTo.My.MyProject.Forms.frmAboutProduct
        Application.DoEvents()
        Assert.That(about.MdiParent, [Is].SameAs(main))
        about.Close()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        Assert.That(main.Visible AndAlso Not main.IsDisposed, [Is].True, "the main window is gone")

        main.StudentListToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim list As Form = Global.BriraTo.My.MyProject.Forms.frmStudentList
        Assert.That(list.Visible AndAlso list.MdiParent Is main, [Is].True, "the next screen did not open in the main window")
        list.Close()
        Application.DoEvents()
    End Sub
End Class
