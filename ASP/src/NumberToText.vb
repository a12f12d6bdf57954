''' <summary>
''' Writes an amount of money in words, as the receipts print it, e.g. 1250.5 in "GHS" gives
''' "One Thousand Two Hundred and Fifty Ghana Cedis and Fifty Pesewas".
''' </summary>
Public NotInheritable Class NumberToText

    Private Shared ReadOnly Ones() As String = {"Zero", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten", _
        "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private Shared ReadOnly Tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
    Private Shared ReadOnly Scales() As Long = {1000000000000L, 1000000000L, 1000000L, 1000L}
    Private Shared ReadOnly ScaleNames() As String = {"Trillion", "Billion", "Million", "Thousand"}

    ''' <summary>
    ''' The amount, rounded to two places, in words: the whole units, then the hundredths when
    ''' there are any. The currency code "GHS" names cedis and pesewas; any other code is named
    ''' as it is, with cents.
    ''' </summary>
    Public Shared Function Convert(ByVal amount As Decimal, ByVal currency As String) As String
        Dim major As String = currency
        Dim minor As String = "Cents"
        If currency = "GHS" Then
            major = "Ghana Cedis"
            minor = "Pesewas"
        End If
        Dim hundredths As Long = CLng(Math.Round(Math.Abs(amount) * 100D, MidpointRounding.AwayFromZero))
        Dim text As String = Words(hundredths \ 100) & " " & major
        If hundredths Mod 100 > 0 Then text &= " and " & Words(hundredths Mod 100) & " " & minor
        If amount < 0 Then text = "Minus " & text
        Return text
    End Function

    Private Shared Function Words(ByVal n As Long) As String
        If n < 20 Then Return Ones(CInt(n))
        If n < 100 Then Return Tens(CInt(n \ 10)) & If(n Mod 10 > 0, "-" & Ones(CInt(n Mod 10)), "")
        If n < 1000 Then Return Ones(CInt(n \ 100)) & " Hundred" & Rest(n Mod 100)
        For i As Integer = 0 To Scales.Length - 1
            If n >= Scales(i) Then Return Words(n \ Scales(i)) & " " & ScaleNames(i) & Rest(n Mod Scales(i))
        Next
        Return ""
    End Function

    ' What follows a hundred or a scale word: "and" before a last part under a hundred.
    Private Shared Function Rest(ByVal n As Long) As String
        If n = 0 Then Return ""
        Return If(n < 100, " and ", " ") & Words(n)
    End Function
End Class
