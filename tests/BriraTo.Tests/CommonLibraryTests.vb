Imports BriraTo

<TestFixture>
Public Class CommonLibraryTests
    ' The amount in words that the receipts print (frmFormSale, frmFeeReceipt_Gen, frmReceiptVoucher).
    <Test>
    Public Sub AmountInWordsForAReceipt()
        Assert.That(CommonLibrary.NumWord(1234567.25), [Is].EqualTo("Twelve Lakh Thirty Four Thousand Five Hundred Sixty Seven Rupees. And Twenty Five Paisa."))
        Assert.That(CommonLibrary.NumWord(1500), [Is].EqualTo("One Thousand Five Hundred Rupees."))
    End Sub
End Class
