Imports System.Media.SoundPlayer
Imports System


Public Class Boxing

    Public Shared Sub Main()


        'intro
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("- - - - - - - - - - - - - - - - - - - - -")
        Console.ForegroundColor = ConsoleColor.Gray
        Console.WriteLine("       WELCOME TO THE BOXING BUZZER")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("- - - - - - - - - - - - - - - - - - - - -")
        Console.ForegroundColor = ConsoleColor.Gray
        Console.WriteLine()

        'setting number of rounds
        Console.WriteLine("How many rounds do you require?")
        ' Text that isn't a whole number counts as 0. Zero or negative rounds skip the loop
        ' entirely.
        Dim rounds As Integer
        Integer.TryParse(Console.ReadLine, rounds)
        Console.WriteLine()

        'setting round time
        Console.WriteLine("What is the round time? (enter number ID)")
        Console.WriteLine("(1) 2 minutes")
        Console.WriteLine("(2) 3 minutes")
        Dim roundtime As Integer
        Integer.TryParse(Console.ReadLine, roundtime)

        'converting round time ID to actual measurement
        Select Case roundtime
            Case 1
                roundtime = 120
            Case 2
                roundtime = 180
            Case Else
                ' Any other ID falls back to 30 seconds instead of asking again.
                roundtime = 30
        End Select
        Console.WriteLine()

        'rest time
        Console.WriteLine("What is the rest time? (enter number ID)")
        Console.WriteLine("(1) 30 Seconds")
        Console.WriteLine("(2) 60 Seconds")
        Dim resttime As Integer
        Integer.TryParse(Console.ReadLine, resttime)

        'converting rest time ID to actual measurement
        Select Case resttime
            Case 1
                resttime = 30
            Case 2
                resttime = 60
            Case Else
                ' Any other ID falls back to 15 seconds.
                resttime = 15
        End Select

        'checking round stats
        Console.WriteLine()
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("- - - - - - - - - - - - - - - - - - - - -")
        Console.ForegroundColor = ConsoleColor.Green
        Console.WriteLine("            ROUND SETTINGS")
        Console.ForegroundColor = ConsoleColor.Gray
        Console.WriteLine("ROUNDS: " & rounds)
        ' roundtime now holds seconds, not the menu ID.
        Console.WriteLine("ROUND TIME: " & roundtime)
        Console.WriteLine("REST TIME: " & resttime)
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("- - - - - - - - - - - - - - - - - - - - -")
        Console.ForegroundColor = ConsoleColor.Gray
        Console.WriteLine()

        Console.ForegroundColor = ConsoleColor.Red
        Console.WriteLine("- - - - - PRESS ENTER TO BEGIN THE ROUNDS - - - - -")
        Console.ForegroundColor = ConsoleColor.Gray
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Console.ReadLine()

        'timing the round

        For rd As Integer = 1 To rounds

            'counting the round time up second by second

            Dim nextsecond As Integer = 1

            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine()
            Console.WriteLine("----------> START OF ROUND " & rd & " <----------")
            Console.WriteLine()
            Console.ForegroundColor = ConsoleColor.Cyan

            ' Plays in the background from the program's own folder, so the round timer starts
            ' without waiting for the sound.
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\bag.wav")

            ' Restart drops the time spent waiting for Enter, so each round counts from zero.
            sw.Restart() 'round time starts here

            ' Busy-wait loop that spins the CPU for the whole round. nextsecond makes each whole
            ' second print only once. With roundtime 120, lines print near 1 to 119, and 120 is
            ' usually not printed because the loop exits first.
            While sw.Elapsed.TotalSeconds < roundtime
                If sw.Elapsed.TotalSeconds >= nextsecond Then
                    Console.WriteLine(Math.Round(sw.Elapsed.TotalSeconds, 2))
                    nextsecond += 1
                End If
            End While

            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine()
            Console.WriteLine("----------> END OF ROUND " & rd & " <----------")
            Console.WriteLine()
            Console.ForegroundColor = ConsoleColor.Gray

            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\bell.wav")

            'counting the rest time
            Dim cnt As Integer = 1

            Console.ForegroundColor = ConsoleColor.DarkMagenta
            Console.WriteLine("----------> REST PERIOD <----------")
            Console.ForegroundColor = ConsoleColor.Gray

            sw.Restart()

            ' Same once-per-second printing as the round loop, measured from the restart above.
            While sw.Elapsed.TotalSeconds < resttime
                If sw.Elapsed.TotalSeconds >= cnt Then
                    Console.WriteLine(Math.Round(sw.Elapsed.TotalSeconds, 2))
                    cnt += 1
                End If
            End While

            Console.ForegroundColor = ConsoleColor.DarkMagenta
            Console.WriteLine("----------> END OF REST PERIOD <----------")
            Console.ForegroundColor = ConsoleColor.Gray

            sw.Stop()

        Next

        Console.ForegroundColor = ConsoleColor.Red
        Console.WriteLine("- - - - - END OF ALL ROUNDS - - - - -")
        Console.ForegroundColor = ConsoleColor.Gray

        ' Keeps the console open until Enter is pressed.
        Console.ReadLine()


    End Sub

End Class
