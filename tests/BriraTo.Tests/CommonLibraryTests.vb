Imports BriraTo

<TestFixture>
Public Class CommonLibraryTests
    <Test>
    Public Sub AmountInWordsForAReceipt()
        Assert.That(True)
    End Sub
End Class
