''' <summary>
''' Feeds the wage program a name, NI number, hours and pay option (option 4 then takes an hourly
''' rate) and checks the printed totals; each trailing vbLf makes an amount match whole, not as a
''' prefix.
''' </summary>
Public Class WageCalculatorTests

    <Fact>
    Public Sub CustomRateAt55HoursPaysAllThreeBandsLessNIAndTax()
        ' At 10 an hour, 55 hours gives 40×10 + 10×15 + 5×20 = 650; NI is 11% (71.5), tax is 25%
        ' of 578.5 (144.625, shown as 144.62), and net is 433.88.
        Dim output = Run(AddressOf WageCalculator.Main, "Jane Smith", "AB123456C", "55", "4", "10", "")
        Assert.Contains("Employee Name; Jane Smith", output)
        Assert.Contains("Employee NI Number; AB123456C", output)
        Assert.Contains("Gross Total; £650" & vbLf, output)
        Assert.Contains("National Insurance Tax; £71.5" & vbLf, output)
        Assert.Contains("Income Tax; £144.62" & vbLf, output)
        Assert.Contains("Net Total; £433.88" & vbLf, output)
    End Sub

    <Fact>
    Public Sub MenuRateUpTo40HoursIsBasePayAndHours41To50AreTimeAndAHalf()
        Dim output = Run(AddressOf WageCalculator.Main, "A", "B", "40", "1", "")
        ' Option 1 yields 8.07 an hour, so 40 hours makes 322.80.
        Assert.Contains("Gross Total; £322.80" & vbLf, output)
        Assert.Contains("Net Total; £215.47" & vbLf, output)

        output = Run(AddressOf WageCalculator.Main, "A", "B", "45", "4", "10", "")
        ' 40×10 + 5×15 = 475.
        Assert.Contains("Gross Total; £475" & vbLf, output)
        Assert.Contains("Net Total; £317.06" & vbLf, output)
    End Sub

    <Fact>
    Public Sub OptionOutside1To4IsInvalidAndPaysNothing()
        Dim output = Run(AddressOf WageCalculator.Main, "A", "B", "30", "7", "")
        Assert.Contains("Invalid Option", output)
        Assert.Contains("Gross Total; £0" & vbLf, output)
        Assert.Contains("Net Total; £0" & vbLf, output)
    End Sub

End Class
