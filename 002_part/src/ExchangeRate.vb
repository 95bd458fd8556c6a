''' <summary>
''' Runs a console currency converter between British pounds and ten foreign currencies, using rates
''' fixed in the code. Main loops on a menu. It sends choice 1 to BritishToCurrency and choice 2 to
''' CurrencyToBritish, then asks whether to carry on. Each conversion method reads an amount and a
''' currency code from the console, converts the amount and rounds it to two places, then prints a
''' service charge and a net total worked out from the converted figure. The two methods share no
''' state and work only on their own locals and the console. Each code's rate is a multiplier in one
''' direction and a divisor in the other.
''' </summary>
Public Class ExchangeRate

    ''' <summary>
    ''' Sets the console colours once, then repeats the menu, one exchange and the continue prompt
    ''' until the user answers N. stat is the loop flag: 1 keeps the loop going and 2 ends it, so
    ''' Main returns and the program finishes.
    ''' </summary>
    Public Shared Sub Main()
        ' Colours set here stay in force for all later output, including everything the conversion
        ' methods print.
        Console.BackgroundColor = ConsoleColor.Black
        Console.ForegroundColor = ConsoleColor.Yellow

        Dim stat As Integer = 1

        While stat = 1

            Console.WriteLine("***************************************************")
            Console.WriteLine("Please choose one of the following options;")
            Console.WriteLine("1) British Pounds to Foreign Currency")
            Console.WriteLine("2) Foreign Currency to British Pounds")
            Console.WriteLine("***************************************************")

            ' Text that isn't a whole number leaves selection at 0, so it reaches the
            ' invalid-choice message, as a valid number other than 1 or 2 does.
            Dim selection As Integer
            Integer.TryParse(Console.ReadLine(), selection)

            ' Each branch runs one complete exchange, with its own prompts and output, before
            ' control returns here for the continue question. An invalid choice skips straight to
            ' that question.
            If selection = 1 Then

                BritishToCurrency()

            ElseIf selection = 2 Then

                CurrencyToBritish()

            Else

                Console.WriteLine("**************************")
                Console.WriteLine("Your choice is invalid!")
                Console.WriteLine("**************************")

            End If


            Console.WriteLine("")

            Console.WriteLine("***************************************************")
            Console.WriteLine("Do you want to perform another exchange operation?;")
            Console.WriteLine("Y - YES")
            Console.WriteLine("N - NO")
            Console.WriteLine("***************************************************")

            ' The answer is upper-cased, so both n and N stop the loop. Anything else, including
            ' an empty line or a word such as no, starts another round.
            Dim result As String = Console.ReadLine()
            result = result.ToUpper()

            If result = "N" Then

                stat = 2

            End If

        End While

    End Sub

    ''' <summary>
    ''' Converts a foreign amount to pounds by dividing by the rate for the chosen code, then shows
    ''' a flat 2% charge in pounds. Example with USD: 161.17 / 1.6117 = 100.00, charge 0.02 × 100.00
    ''' = 2.00, net 98.00.
    ''' </summary>
    Shared Sub CurrencyToBritish()

        Console.WriteLine("")

        Console.WriteLine("***************************************************")
        Console.WriteLine("Please enter currency value (2 Decimal Places);")
        Console.WriteLine("***************************************************")
        ' Text that isn't a number is reported and ends this exchange. The prompt asks for two
        ' decimal places, but more are accepted.
        Dim foreignValue As Decimal
        ' Decimal.TryParse follows the current culture, so the accepted decimal and group
        ' separators depend on the machine's settings.
        If Not Decimal.TryParse(Console.ReadLine(), foreignValue) Then
            Console.WriteLine("Invalid Value")
            Exit Sub
        End If

        Console.WriteLine("")

        Console.WriteLine("*************************************************")
        Console.WriteLine("Please choose currency type;")
        Console.WriteLine("USD - United States Dollar")
        Console.WriteLine("EUR - Euro")
        Console.WriteLine("AUD - Australian Dollar")
        Console.WriteLine("CAD - Canadian Dollar")
        Console.WriteLine("SWF - Swiss Franc")
        Console.WriteLine("HKD - Hong Kong Dollar")
        Console.WriteLine("JAY - Japanese Yen")
        Console.WriteLine("MEP - Mexican Peso")
        Console.WriteLine("INR - Indian Rupee")
        Console.WriteLine("NZD - New Zealand Dollar")
        Console.WriteLine("*************************************************")
        Dim Currency As String = Console.ReadLine()

        ' Upper-casing makes the code case-insensitive, but surrounding spaces are kept, so " usd"
        ' matches no branch and reaches Invalid Selection.
        Currency = Currency.ToUpper()

        Dim British As Decimal

        ' Each branch divides by a literal of type Double, so the quotient is a Double. Math.Round
        ' rounds it to two places before it is stored as Decimal, and with no mode given it rounds
        ' exact halves to the even digit.
        If Currency = "USD" Then

            British = Math.Round(foreignValue / 1.6117, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (USD) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "EUR" Then

            British = Math.Round(foreignValue / 1.2216, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (EUR) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "AUD" Then

            British = Math.Round(foreignValue / 1.5578, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (AUD) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "CAD" Then

            British = Math.Round(foreignValue / 1.5985, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (CAD) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "SWF" Then

            British = Math.Round(foreignValue / 1.4681, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (SWF) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "HKD" Then

            British = Math.Round(foreignValue / 12.507, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (HKD) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "JAY" Then

            British = Math.Round(foreignValue / 131.73, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (JAY) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "MEP" Then

            British = Math.Round(foreignValue / 21.207, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (MEP) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "INR" Then

            British = Math.Round(foreignValue / 83.961, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (INR) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "NZD" Then

            British = Math.Round(foreignValue / 1.9793, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For $" & foreignValue & " (NZD) you get £" & British & " (GBP)")
            Console.WriteLine("*************************************************")

        Else

            ' An unknown code leaves British at its Decimal default of zero and the method carries
            ' on, so the charge lines below print zero amounts.
            Console.WriteLine("Invalid Selection")

        End If

        Console.WriteLine("")

        ' The charge is taken from the already rounded pound amount and is rounded again. The net
        ' is the difference of two two-place values, so it too has at most two decimal places.
        Dim service As Decimal = Math.Round(0.02 * British, 2)

        Console.WriteLine("*********************************************************")
        Console.WriteLine("There is a 2% service charge for this exchange; £" & service)
        Console.WriteLine("The Net Total (minus 2% service charge) is; £" & (British - service))
        Console.WriteLine("*********************************************************")
    End Sub

    ''' <summary>
    ''' Converts pounds to a foreign amount by multiplying by the same per-code rates used in the
    ''' reverse direction, then applies a tiered charge in the foreign currency. Example with USD:
    ''' £200 × 1.6117 = 322.34.
    ''' </summary>
    Shared Sub BritishToCurrency()

        Console.WriteLine("")

        Console.WriteLine("***************************************************")
        Console.WriteLine("Please enter a GBP (Great British Pound) Value;")
        Console.WriteLine("***************************************************")
        ' Text that isn't a number is reported and ends this exchange, just as it does for the
        ' foreign amount.
        Dim British As Decimal
        ' As with the foreign amount, parsing follows the current culture's number format.
        If Not Decimal.TryParse(Console.ReadLine(), British) Then
            Console.WriteLine("Invalid Value")
            Exit Sub
        End If

        Console.WriteLine("")

        Console.WriteLine("*************************************************")
        Console.WriteLine("Please choose a currency (enter letter ID);")
        Console.WriteLine("USD - United States Dollar")
        Console.WriteLine("EUR - Euro")
        Console.WriteLine("AUD - Australian Dollar")
        Console.WriteLine("CAD - Canadian Dollar")
        Console.WriteLine("SWF - Swiss Franc")
        Console.WriteLine("HKD - Hong Kong Dollar")
        Console.WriteLine("JAY - Japanese Yen")
        Console.WriteLine("MEP - Mexican Peso")
        Console.WriteLine("INR - Indian Rupee")
        Console.WriteLine("NZD - New Zealand Dollar")
        Console.WriteLine("*************************************************")
        Dim Currency As String = Console.ReadLine()

        Console.WriteLine("")

        ' Only letter case is normalised. The code must otherwise match one of the listed IDs
        ' exactly, with no surrounding spaces.
        Currency = Currency.ToUpper()

        ' foreignValue keeps its default of zero unless one of the branches below sets it, and the
        ' charge block after the branches reads it either way.
        Dim foreignValue As Decimal

        ' As in CurrencyToBritish, the Double rate makes the product a Double, which is rounded to
        ' two places before being stored as Decimal.
        If Currency = "USD" Then

            foreignValue = Math.Round(British * 1.6117, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (USD)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "EUR" Then

            foreignValue = Math.Round(British * 1.2216, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (EUR)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "AUD" Then

            foreignValue = Math.Round(British * 1.5578, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (AUD)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "CAD" Then

            foreignValue = Math.Round(British * 1.5985, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (CAD)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "SWF" Then

            foreignValue = Math.Round(British * 1.4681, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (SWF)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "HKD" Then

            foreignValue = Math.Round(British * 12.507, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (HKD)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "JAY" Then

            foreignValue = Math.Round(British * 131.73, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (JAY)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "MEP" Then

            foreignValue = Math.Round(British * 21.207, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (MEP)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "INR" Then

            foreignValue = Math.Round(British * 83.961, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (INR)")
            Console.WriteLine("*************************************************")

        ElseIf Currency = "NZD" Then

            foreignValue = Math.Round(British * 1.9793, 2)

            Console.WriteLine("*************************************************")
            Console.WriteLine("For £" & British & " (GBP) you get $" & foreignValue & " (NZD)")
            Console.WriteLine("*************************************************")

        Else

            Console.WriteLine("Invalid Selection")
        End If

        Console.WriteLine("")

        ' The tier depends on the pound amount entered, not on the converted value. The test is
        ' strictly greater than, so exactly £500 still takes the 5% rate. Example: £1000 to USD
        ' gives 1611.70, charge 0.03 × 1611.70 = 48.351, rounded to 48.35, net 1563.35.
        If British > 500 Then

            ' The charge is computed on the rounded foreign amount and rounded again, so the
            ' printed net is the exact difference of the two printed figures.
            Dim service As Decimal = Math.Round(0.03 * foreignValue, 2)

            Console.WriteLine("*********************************************************")
            Console.WriteLine("There is a 3% service charge for this exchange; $" & service)
            Console.WriteLine("The Net Total (minus 3% service charge) is; $" & (foreignValue - service))
            Console.WriteLine("*********************************************************")

        Else

            ' Example: £200 to USD gives 322.34, charge 0.05 × 322.34 = 16.117, rounded to 16.12,
            ' net 306.22. After an unknown code, both the charge and the net print as zero.
            Dim service As Decimal = Math.Round(0.05 * foreignValue, 2)

            Console.WriteLine("*********************************************************")
            Console.WriteLine("There is a 5% service charge for this exchange; $" & service)
            Console.WriteLine("The Net Total (minus 5% service charge) is; $" & (foreignValue - service))
            Console.WriteLine("*********************************************************")

        End If


    End Sub

End Class
