''' <summary>
''' Collects an employee's name, National Insurance number, weekly hours and hourly rate from the
''' console, then works out and prints their pay, all inside the single Shared Main. Input is read
''' in a fixed order: name, NI number, hours, rate menu choice and, for choice 4, a custom rate.
''' Gross pay is built from up to three hourly bands, then National Insurance and income tax are
''' taken off in turn. Every figure lives in local variables, so nothing is kept between runs.
''' </summary>
Public Class WageCalculator


    Public Shared Sub Main()
        Dim EmployeeName As String
        Dim NINumber As String
        ' Starts at 0, but the three branches below cover every possible hour count, so one of
        ' them always sets it.
        Dim GrossWage = 0D
        Dim TotalNumberOfHours As Decimal
        Dim AdjustedHourlyRate = 0D
        Dim NationalInsurance As Decimal
        Dim TaxablePay As Decimal
        Dim NetTotal As Decimal
        Dim RateChoice As Integer
        Dim IncomeTax As Decimal

        Console.WriteLine("")
        Console.WriteLine("****************************************************")
        Console.WriteLine("Please enter the employee name;")
        Console.WriteLine("****************************************************")

        EmployeeName = Console.ReadLine()
        Console.WriteLine("")
        Console.WriteLine("****************************************************")
        Console.WriteLine("Please enter the employee National Insurance Number;")
        Console.WriteLine("****************************************************")

        NINumber = Console.ReadLine()
        Console.WriteLine("")
        Console.WriteLine("*********************************************************************")
        Console.WriteLine("Please enter the total number of weekly hours worked by the employee;")
        Console.WriteLine("*********************************************************************")


        ' The typed text is converted implicitly to Decimal here, so input that can't be read as a
        ' number raises an exception before any pay is worked out.
        TotalNumberOfHours = Console.ReadLine()
        Console.WriteLine("")
        Console.WriteLine("*********************************************************************")
        Console.WriteLine("Please choose an hourly rate from the list below (use the numeric ID);")
        Console.WriteLine("(1) - Administrator (£8.07/ph)")
        Console.WriteLine("(2) - Programmer (£12.03/ph)")
        Console.WriteLine("(3) - Project Manager (£22.54/ph)")
        Console.WriteLine("(4) - Enter a custom hourly rate")
        Console.WriteLine("*********************************************************************")
        Console.WriteLine("")


        ' The menu choice is read into RateChoice. A choice outside 1 to 4 leaves the rate at 0, so
        ' gross pay and all deductions come out as 0.
        RateChoice = Console.ReadLine()
        ' The preset rates below are fixed in code to match the menu text printed above, and
        ' choice 4 uses whatever rate is typed.
        If RateChoice = 1 Then
            AdjustedHourlyRate = 8.07
        ElseIf RateChoice = 2 Then
            AdjustedHourlyRate = 12.03
        ElseIf RateChoice = 3 Then
            AdjustedHourlyRate = 22.54
        ElseIf RateChoice = 4 Then
            Console.WriteLine("****************************************************")
            Console.WriteLine("Please enter a custom value;")
            Console.WriteLine("****************************************************")
            Console.WriteLine("")

            ' The custom rate text is converted to Decimal in the same way as the hours.
            AdjustedHourlyRate = Console.ReadLine()
        Else
            Console.WriteLine("Invalid Option")
        End If

        ' Hours up to 40 are paid at the base rate, hours 40 to 50 at 1.5 times, and hours beyond
        ' 50 at double. For example, 55 hours at 8.07 gives 322.80 + 10 × 12.105 + 5 × 16.14 =
        ' 524.55.
        If TotalNumberOfHours <= 40 Then
            GrossWage = TotalNumberOfHours * AdjustedHourlyRate
        ElseIf TotalNumberOfHours > 40 And TotalNumberOfHours <= 50 Then
            Dim Base As Decimal = (40 * AdjustedHourlyRate)
            Dim TimeAndHalfTotal As Decimal = ((TotalNumberOfHours - 40) * (1.5 * AdjustedHourlyRate))
            GrossWage = Base + TimeAndHalfTotal
        ElseIf TotalNumberOfHours > 50 Then
            Dim Base As Decimal = (40 * AdjustedHourlyRate)
            Dim TimeAndHalf As Decimal = (10 * (AdjustedHourlyRate * 1.5))
            Dim DoubleTime As Decimal = ((TotalNumberOfHours - 50) * (2 * AdjustedHourlyRate))
            GrossWage = Base + TimeAndHalf + DoubleTime
        End If

        ' National Insurance is 11% of gross, and income tax is 25% of what remains, so net is
        ' 0.89 × 0.75 = 66.75% of gross. A gross of 524.55 gives NI 57.7005, tax 116.712375 and
        ' net 350.137125.
        NationalInsurance = (0.11 * GrossWage)
        TaxablePay = GrossWage - NationalInsurance
        IncomeTax = (0.25 * TaxablePay)
        NetTotal = GrossWage - IncomeTax - NationalInsurance


        Console.WriteLine("")
        Console.WriteLine("****************Employee Details********************")
        Console.WriteLine("Employee Name; " + EmployeeName)
        Console.WriteLine("Employee NI Number; " + NINumber)
        Console.WriteLine("****************************************************")
        Console.WriteLine("")
        Console.WriteLine("******************Wage Details**********************")
        Console.WriteLine("Total Number of Hours worked; " & TotalNumberOfHours)
        Console.WriteLine("Hourly Rate; £" & AdjustedHourlyRate)
        ' These band rates are shown whatever the hours, even when no overtime was worked.
        Console.WriteLine("---Time & Half Rate; £" & AdjustedHourlyRate * 1.5)
        Console.WriteLine("---Double Time Rate; £" & AdjustedHourlyRate * 2)
        Console.WriteLine("")
        ' Values are rounded to two places only for display, so the stored figures and the
        ' deductions worked out from them keep full precision.
        Console.WriteLine("Gross Total; £" & Math.Round(GrossWage, 2))
        Console.WriteLine("National Insurance Tax; £" & Math.Round(NationalInsurance, 2))
        Console.WriteLine("Income Tax; £" & Math.Round(IncomeTax, 2))
        Console.WriteLine("Net Total; £" & Math.Round(NetTotal, 2))
        Console.WriteLine("****************************************************")


        ' Waits for Enter so the output stays on screen before Main returns.
        Console.ReadLine()
    End Sub

End Class
