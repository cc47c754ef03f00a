Imports BriraTo

<TestFixture>
Public Class CommonLibraryTests
    ' The amount in words that the receipts print (frmFormSale, frmFeeReceipt_Gen, frmReceiptVoucher).
    <Test>
    Public Sub AmountInWordsForAReceipt()
        Assert.That(CommonLibrary.NumWord(1234567.25), [Is].EqualTo("Twelve Lakh Thirty Four Thousand Five Hundred Sixty Seven Rupees. And Twenty Five Paisa."))
        Assert.That(CommonLibrary.NumWord(1500), [Is].EqualTo("One Thousand Five Hundred Rupees."))
    End Sub

    ' A computed amount with more than two decimals, such as a third of 1000.
    <Test>
    Public Sub ComputedAmountIsRoundedToPaisa()
        Assert.That(CommonLibrary.FormatNum(2 / 3, 2), [Is].EqualTo("0.67"))
        Assert.That(CommonLibrary.NumWord(1000 / 3), Does.StartWith("Three Hundred Thirty Three").And.EndWith(" Rupees. And Thirty Three Paisa."))
    End Sub
End Class
