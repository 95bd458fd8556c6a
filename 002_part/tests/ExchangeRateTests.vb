''' <summary>
''' Scripts rounds of direction (1 from pounds, 2 back to pounds), amount and currency code, each
''' answered Y to go again or N to stop, and checks the converted sums, charges and errors in the
''' printed text.
''' </summary>
Public Class ExchangeRateTests

    <Fact>
    Public Sub ExchangesBothWaysWithTheirChargesUntilN()
        ' 100 pounds at 1.6117 gives 161.17 with a 5% charge of 8.0585, shown as 8.06; 1000 gives
        ' 1611.7 with 3% (48.35); the lower-case code is also accepted.
        Dim output = Run(AddressOf ExchangeRate.Main,
                         "1", "100", "USD", "Y",
                         "1", "1000", "usd", "Y",
                         "2", "161.17", "USD", "N")
        Assert.Contains("For £100 (GBP) you get $161.17 (USD)", output)
        Assert.Contains("There is a 5% service charge for this exchange; $8.06", output)
        Assert.Contains("The Net Total (minus 5% service charge) is; $153.11", output)
        Assert.Contains("For £1000 (GBP) you get $1611.7 (USD)", output)
        Assert.Contains("There is a 3% service charge for this exchange; $48.35", output)
        Assert.Contains("The Net Total (minus 3% service charge) is; $1563.35", output)
        Assert.Contains("For $161.17 (USD) you get £100 (GBP)", output)
        Assert.Contains("There is a 2% service charge for this exchange; £2" & vbLf, output)
        Assert.Contains("The Net Total (minus 2% service charge) is; £98" & vbLf, output)
    End Sub

    <Fact>
    Public Sub YenHongKongPesoAndRupeeRatesHaveTheirSize()
        ' The expected results fix the rate per pound for each code at 131.73, 12.507, 21.207 and
        ' 83.961.
        Dim output = Run(AddressOf ExchangeRate.Main,
                         "1", "100", "JAY", "Y", "2", "13173", "JAY", "Y",
                         "1", "100", "HKD", "Y", "1", "100", "MEP", "Y", "1", "100", "INR", "N")
        Assert.Contains("For £100 (GBP) you get $13173 (JAY)", output)
        Assert.Contains("For $13173 (JAY) you get £100 (GBP)", output)
        Assert.Contains("For £100 (GBP) you get $1250.7 (HKD)", output)
        Assert.Contains("For £100 (GBP) you get $2120.7 (MEP)", output)
        Assert.Contains("For £100 (GBP) you get $8396.1 (INR)", output)
    End Sub

    <Fact>
    Public Sub InvalidChoiceAndUnknownCurrencyAreReported()
        ' Choice 3 is rejected, then each unknown code is reported, giving two reports.
        Dim output = Run(AddressOf ExchangeRate.Main, "3", "Y", "2", "5", "XXX", "Y", "1", "5", "ABC", "N")
        Assert.Contains("Your choice is invalid!", output)
        ' Splitting on the phrase leaves one more piece than it has occurrences.
        Assert.Equal(2, output.Split({"Invalid Selection"}, StringSplitOptions.None).Length - 1)

        ' After an amount that is text or empty, the next reply goes straight to the Y/N question,
        ' and no conversion happens.
        output = Run(AddressOf ExchangeRate.Main, "x", "Y", "1", "ten", "Y", "2", "", "N")
        Assert.Contains("Your choice is invalid!", output)
        Assert.Equal(2, output.Split({"Invalid Value"}, StringSplitOptions.None).Length - 1)
        Assert.DoesNotContain("service charge", output)
    End Sub

End Class
