' Checks NumberToText.Convert with the GHS code against fixed wordings: one fact for the receipt
' example, and a theory over whole, fractional, scaled and rounded amounts.
Imports Xunit

''' <summary>
''' The receipt report (myReports/Default.aspx, RepType receipts) prints the amount paid in words
''' through NumberToText.Convert(amount, "GHS").
''' </summary>
Public Class NumberToTextTests

    <Fact>
    Public Sub ReceiptAmountIsWrittenInCedisAndPesewas()
        Assert.Equal("One Thousand Two Hundred and Fifty Ghana Cedis and Fifty Pesewas", NumberToText.Convert(1250.5D, "GHS"))
    End Sub

    <Theory>
    <InlineData("300", "Three Hundred Ghana Cedis")>
    <InlineData("99.99", "Ninety-Nine Ghana Cedis and Ninety-Nine Pesewas")>
    <InlineData("1005", "One Thousand and Five Ghana Cedis")>
    <InlineData("2000015.4", "Two Million and Fifteen Ghana Cedis and Forty Pesewas")>
    <InlineData("7.005", "Seven Ghana Cedis and One Pesewas")>
    <InlineData("0.25", "Zero Ghana Cedis and Twenty-Five Pesewas")>
    Public Sub AmountsAreWrittenInWords(ByVal amount As String, ByVal words As String)
        ' Amounts are parsed with the invariant culture so the point reads the same on any
        ' machine. For example, 7.005 times 100 is 700.5, which rounds away from zero to 701
        ' hundredths, giving Seven and One Pesewas.
        Assert.Equal(words, NumberToText.Convert(Decimal.Parse(amount, Globalization.CultureInfo.InvariantCulture), "GHS"))
    End Sub
End Class
