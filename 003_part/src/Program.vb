''' <summary>
''' Collects a Pass, Merit or Distinction grade for each of nine units in each of two years and
''' turns each grade into 70, 80 or 90 points, printing a subtotal after each year. It then adds
''' both subtotals and maps the sum through fixed bands to an overall grade string and a UCAS points
''' figure. Finally it prints a summary and waits for Enter. Everything runs once, top to bottom,
''' inside Main, and Grade is reused: first for each unit's answer, then for the overall result.
''' </summary>
Public Class GradeCalc

    Shared Sub Main()

        ' Holds each raw unit answer during the loops and is overwritten with the overall grade
        ' text once the totals are banded.
        Dim Grade As String
        ' Tariff value chosen by the band below, separate from UcasPoints1 and UcasPoints2, which
        ' are sums of per-unit points.
        Dim UCASPoints As Integer
        ' Integer locals start at 0, so the year accumulators need no reset before the loops add
        ' to them.
        Dim UcasPoints1, UcasPoints2, TotalPoints As Integer

        ' White is the base colour; each highlighted piece of output switches colour and then sets
        ' white back.
        Console.ForegroundColor = ConsoleColor.White

        'Year 1 data;
        Dim Y1 As Integer
        ' An upper bound of 8 gives nine slots, 0 to 8, which the loop range For Y1 = 0 To 8 must
        ' match.
        Dim YearOne(8) As String
        YearOne(0) = "Unit 1: Communication and Employability (10 Credits)"
        YearOne(1) = "Unit 2: Computer Systems (10 Credits)"
        YearOne(2) = "Unit 3: Information Systems (10 Credits)"
        YearOne(3) = "Unit 6: Software Design and Development (10 Credits)"
        YearOne(4) = "Unit 9: Computer Networks (10 Credits)"
        YearOne(5) = "Unit 11: Systems Analysis and Design (10 Credits)"
        YearOne(6) = "Unit 16: Procedural Programming (10 Credits)"
        YearOne(7) = "Unit 18: Database Design (10 Credits)"
        YearOne(8) = "Unit 30: Digital Graphics (10 Credits)"

        'Year 2 data;
        Dim Y2 As Integer
        Dim YearTwo(8) As String
        YearTwo(0) = "Unit 5: Managing Networks (10 Credits)"
        YearTwo(1) = "Unit 10: Communication Technologies (10 Credits)"
        YearTwo(2) = "Unit 12: I.T Technical Support (10 Credits)"
        YearTwo(3) = "Unit 13: I.T Systems Troubleshooting and Repair (10 Credits)"
        YearTwo(4) = "Unit 14: Event Driven Programming (10 Credits)"
        YearTwo(5) = "Unit 20: Client-Side Web Page Customisation (10 Credits)"
        YearTwo(6) = "Unit 23: Human Computer Interaction (10 Credits)"
        YearTwo(7) = "Unit 27: Web Server Scripting (10 Credits)"
        YearTwo(8) = "Unit 31: Computer Animations (10 Credits)"

        Console.WriteLine("")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("***************************************************")
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("Please enter your grade for each unit of 'Year 1';")
        Console.WriteLine("P = Pass")
        Console.WriteLine("M = Merit")
        Console.WriteLine("D = Distinction")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("***************************************************")
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("")

        ' Asks once per unit; a unit is never re-asked, so each year always gets exactly nine
        ' prompts.
        For Y1 = 0 To 8

            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine("****************************************************************")
            Console.ForegroundColor = ConsoleColor.White
            ' Adds 1 so the user sees units numbered 1 to 9 rather than 0 to 8.
            Console.WriteLine((Y1 + 1) & ") Please enter your grade for (P/M/D);")
            Console.ForegroundColor = ConsoleColor.Magenta
            Console.WriteLine("- - - " & YearOne(Y1))
            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine("****************************************************************")
            Console.ForegroundColor = ConsoleColor.White
            Grade = Console.ReadLine()
            ' Upper-casing lets lowercase p, m or d count. The comparison below is otherwise
            ' exact, so input such as "P " or "Pass" matches nothing.
            Grade = Grade.ToUpper()
            ' An answer matching none of the three branches adds nothing, so that unit counts as 0
            ' points.
            If Grade = "P" Then

                'add 70 points;
                UcasPoints1 = UcasPoints1 + 70

            ElseIf Grade = "M" Then

                'add 80 points;
                UcasPoints1 = UcasPoints1 + 80

            ElseIf Grade = "D" Then

                'add 90 points;
                UcasPoints1 = UcasPoints1 + 90

            End If
            Console.WriteLine("")

        Next

        Console.WriteLine("")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("##############################")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.Write("# ")
        Console.ForegroundColor = ConsoleColor.White
        Console.Write("Total Points (Year 1); ")
        Console.ForegroundColor = ConsoleColor.Red
        ' With nine valid answers this lies between 630 (all Pass) and 810 (all Distinction).
        Console.Write(UcasPoints1)
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine(" #")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("##############################")
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("***************************************************")
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("Please enter your grade for each unit of 'Year 2';")
        Console.WriteLine("P = Pass")
        Console.WriteLine("M = Merit")
        Console.WriteLine("D = Distinction")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("***************************************************")
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("")

        ' Same flow as the Year 1 loop, but it reads unit names from YearTwo and adds to
        ' UcasPoints2.
        For Y2 = 0 To 8

            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine("****************************************************************")
            Console.ForegroundColor = ConsoleColor.White
            Console.WriteLine((Y2 + 1) & ") Please enter your grade for (P/M/D);")
            Console.ForegroundColor = ConsoleColor.Magenta
            Console.WriteLine("- - - " & YearTwo(Y2))
            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine("****************************************************************")
            Console.ForegroundColor = ConsoleColor.White
            Grade = Console.ReadLine()
            Grade = Grade.ToUpper()
            If Grade = "P" Then

                'add 70 points;
                UcasPoints2 = UcasPoints2 + 70

            ElseIf Grade = "M" Then

                'add 80 points;
                UcasPoints2 = UcasPoints2 + 80

            ElseIf Grade = "D" Then

                'add 90 points;
                UcasPoints2 = UcasPoints2 + 90

            End If
            Console.WriteLine("")

        Next
        Console.WriteLine("")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("##############################")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.Write("# ")
        Console.ForegroundColor = ConsoleColor.White
        Console.Write("Total Points (Year 2); ")
        Console.ForegroundColor = ConsoleColor.Red
        Console.Write(UcasPoints2)
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine(" #")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("##############################")
        Console.ForegroundColor = ConsoleColor.White

        'Calculating the total points value of both years;
        'Output Total points result;
        'Output overall grade result;
        'Assign total UCAS points (used to make courses);

        'assign total points value;
        TotalPoints = UcasPoints1 + UcasPoints2

        ' Bands are contiguous and do not overlap: 40 points wide up to 1499, then 30 wide. For
        ' example, 5 Merits and 13 Passes give 400 + 910 = 1310, which lands in 1300–1339 and
        ' yields MPP and 160.
        If TotalPoints >= 1260 And TotalPoints <= 1299 Then
            Grade = "PPP"
            UCASPoints = 120
        ElseIf TotalPoints >= 1300 And TotalPoints <= 1339 Then
            Grade = "MPP"
            UCASPoints = 160
        ElseIf TotalPoints >= 1340 And TotalPoints <= 1379 Then
            Grade = "MMP"
            UCASPoints = 200
        ElseIf TotalPoints >= 1380 And TotalPoints <= 1419 Then
            Grade = "MMM"
            UCASPoints = 240
        ElseIf TotalPoints >= 1420 And TotalPoints <= 1459 Then
            Grade = "DMM"
            UCASPoints = 280
        ElseIf TotalPoints >= 1460 And TotalPoints <= 1499 Then
            Grade = "DDM"
            UCASPoints = 320
        ElseIf TotalPoints >= 1500 And TotalPoints <= 1529 Then
            Grade = "DDD"
            UCASPoints = 360
        ElseIf TotalPoints >= 1530 And TotalPoints <= 1559 Then
            Grade = "D*DD"
            UCASPoints = 380
        ElseIf TotalPoints >= 1560 And TotalPoints <= 1589 Then
            Grade = "D*D*D"
            UCASPoints = 400
        ElseIf TotalPoints >= 1590 Then
            Grade = "D*D*D*"
            UCASPoints = 420
        Else
            Grade = "* * * * * BTEC NOT ACHIEVED * * * * *"
            UCASPoints = 0
        End If

        Console.WriteLine("")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("*****************************************************")
        Console.ForegroundColor = ConsoleColor.White
        Console.Write("First Year points; ")
        Console.ForegroundColor = ConsoleColor.Red
        Console.WriteLine(UcasPoints1)
        Console.ForegroundColor = ConsoleColor.White
        Console.Write("Second Year points; ")
        Console.ForegroundColor = ConsoleColor.Red
        Console.WriteLine(UcasPoints2)
        Console.ForegroundColor = ConsoleColor.White
        Console.Write("Total Points; ")
        Console.ForegroundColor = ConsoleColor.Red
        Console.WriteLine(TotalPoints)
        Console.ForegroundColor = ConsoleColor.White
        Console.Write("Overall Grade; ")
        Console.ForegroundColor = ConsoleColor.Red
        ' Grade now holds the banded overall result, not the last unit answer typed.
        Console.WriteLine(Grade)
        Console.ForegroundColor = ConsoleColor.White
        Console.Write("UCAS Points; ")
        Console.ForegroundColor = ConsoleColor.Red
        Console.WriteLine(UCASPoints)
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("*****************************************************")
        ' Waits for Enter so the summary stays visible before Main returns.
        Console.ReadLine()

    End Sub

End Class
