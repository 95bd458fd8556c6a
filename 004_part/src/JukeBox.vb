''' <summary>
''' Main runs one paid session after another. Another song starts again from the welcome, and each
''' session reads its own money and choices, so nothing carries over between sessions.
''' </summary>
Public Class JukeBox
    ''' <summary>
    ''' Main holds the whole program in one call, from the welcome banner to the closing prompt. The
    ''' labels NewSong and EndSong, with the GoTo jumps, take the place of a loop and of early
    ''' exits. The STAThread attribute runs the main thread as a single-threaded apartment.
    ''' </summary>
    <STAThread()>
    Public Shared Sub Main()
        'Declaire Variables
        Dim Choice As String

        ' Decimal keeps pence exact, so paying 1.10 leaves exactly 0.10 in change.
        Dim Coin As Decimal = 0
        'Available Music Artist
NewSong:
        ' Console colour stays in effect until it is changed, so each piece of the banner sets its
        ' colour just before it is written. The red and green pieces use Write, so the three parts
        ' join on one line.
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("                 - - - - - - - - - - - - - - - ")
        Console.ForegroundColor = ConsoleColor.Red
        Console.Write(" <--_ _ _- - -(( ")
        Console.ForegroundColor = ConsoleColor.Green
        Console.Write("WELCOME TO THE MAGIC JUKE BOX ")
        Console.ForegroundColor = ConsoleColor.Red
        Console.WriteLine("))- - -_ _ _--> ")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("                 - - - - - - - - - - - - - - - ")
        Console.WriteLine("")
        Console.ForegroundColor = ConsoleColor.Gray
        ' The amount is typed as one number rather than fed in coin by coin. One play costs 1,
        ' whatever amount is entered.
        Console.WriteLine("Please INSERT money;   - -1x £1 PER PLAY")
        ' Magenta marks what the user types. On a repeat session Coin still holds the last
        ' session's change at this point. TryParse overwrites it every time, with 0 when parsing
        ' fails.
        Console.ForegroundColor = ConsoleColor.Magenta
        ' TryParse reads the number in the current culture. Text that is not a number, or an empty
        ' line, leaves Coin at 0, which the money check refuses.
        Decimal.TryParse(Console.ReadLine, Coin)
        ' Gray is set before the branch because the insufficient-funds message in the Else part
        ' sets no colour of its own, so it prints in this Gray.
        Console.ForegroundColor = ConsoleColor.Gray
        ' Exactly 1 is accepted and 0.99 is refused. Only one play is charged per session, and any
        ' amount above 1 comes back as change.
        If Coin >= 1 Then
            ' From here Coin holds the change rather than the payment. For example, paying 3
            ' leaves 2, and paying exactly 1 leaves 0, which is still shown as change.
            Coin = Coin - 1
            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine("- - - - - - - - - - - - - - - - - - - - -")
            Console.ForegroundColor = ConsoleColor.Gray
            ' Write keeps the red amount on the same line as this label, and the WriteLine that
            ' prints the amount ends the line.
            Console.Write("PLEASE TAKE YOUR CHANGE; ")
            Console.ForegroundColor = ConsoleColor.Red
            ' Decimal keeps the typed scale, so 2.50 shows as £1.50 and 5 shows as £4.
            Console.WriteLine("£" & Coin)
            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine("- - - - - - - - - - - - - - - - - - - - -")
            Console.WriteLine("")


            ' The codes in brackets are the exact texts the Select Case below compares against
            ' after upper-casing. The artist names beside them are only shown.
            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine("- - - - - - - - - - - - - - - - - - - - - - - - ")
            Console.ForegroundColor = ConsoleColor.Gray
            Console.Write("Please choose an ARTIST: ")
            Console.ForegroundColor = ConsoleColor.Green
            Console.WriteLine("(ENTER CHARACTER ID)")
            Console.ForegroundColor = ConsoleColor.Green
            Console.Write("(BEA)")
            Console.ForegroundColor = ConsoleColor.Gray
            Console.WriteLine(" - The Beatles")
            Console.ForegroundColor = ConsoleColor.Green
            Console.Write("(MIC)")
            Console.ForegroundColor = ConsoleColor.Gray
            Console.WriteLine(" - Michael Jackson")
            Console.ForegroundColor = ConsoleColor.Green
            Console.Write("(BOB)")
            Console.ForegroundColor = ConsoleColor.Gray
            Console.WriteLine(" - Bob Marley")
            Console.ForegroundColor = ConsoleColor.Yellow
            Console.WriteLine("- - - - - - - - - - - - - - - - - - - - - - - - ")
            Console.ForegroundColor = ConsoleColor.Magenta
            ' Leading or trailing spaces are kept in the answer, so " BEA" upper-cases to " BEA"
            ' and falls through to Case Else.
            Choice = Console.ReadLine
            ' Upper-casing makes the artist code case-insensitive, so "bea" matches "BEA".
            Choice = Choice.ToUpper
            Console.WriteLine("")
            ' Any other code is reported as invalid, after the pound has already been taken, just as
            ' an invalid track number is.
            Select Case Choice
                ' Choice is reused here: the artist code is overwritten by the track number read
                ' below. That number is never upper-cased, which digits do not need.
                Case "BEA"
                    Console.ForegroundColor = ConsoleColor.Yellow
                    Console.WriteLine("- - - - - - THE BEATLES - - - - - - -")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.Write("Please enter a ")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.WriteLine("TRACK NUMBER;")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(1)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Come Together ")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(2)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - She Came In Through The Bathroom Window")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(3)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Eleanor Rigby")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(4)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Lady Madonna")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(5) ")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine("- Let It Be")
                    Console.ForegroundColor = ConsoleColor.Yellow
                    Console.WriteLine("- - - - - - - - - - - - - - - - - - -")
                    Console.ForegroundColor = ConsoleColor.Magenta
                    Choice = Console.ReadLine
                    Console.WriteLine("")
                    Console.ForegroundColor = ConsoleColor.Gray
                    ' Track numbers are compared as exact text, so " 1" or "01" counts as invalid.
                    If Choice = "1" Then
                        ' The message is written before Play is called, so it is already on screen
                        ' whatever the call then does.
                        Console.WriteLine("Playing. . . . Come Together by The Beatles")
                        ' The sound files sit under JukeBox in the program's own folder, whichever
                        ' folder the program is started from.
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\TheBeatles\01.wav")
                        ' The jump is needed. Without it a choice of 1 would carry on through the
                        ' later If tests and reach the Else of the last one, printing Invalid
                        ' Selection after the track had started.
                        GoTo EndSong
                    End If
                    If Choice = "2" Then
                        Console.WriteLine("Playing. . . . She Came In Through The Bathroom Window by The Beatles")
                        ' Called with only a path, My.Computer.Audio.Play plays in the background
                        ' and returns at once. The repeat prompt therefore appears while the track
                        ' is still sounding.
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\TheBeatles\02.wav")
                        GoTo EndSong
                    End If
                    If Choice = "3" Then
                        Console.WriteLine("Playing. . . . Eleanor Rigby by The Beatles")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\TheBeatles\03.wav")
                        GoTo EndSong
                    End If
                    If Choice = "4" Then
                        Console.WriteLine("Playing. . . . Lady Madonna by The Beatles")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\TheBeatles\04.wav")
                        GoTo EndSong
                    End If
                    ' Only this last test has an Else. It catches every entry other than 1 to 5,
                    ' such as "6" or an empty line, because the earlier matching tests would
                    ' already have jumped away.
                    If Choice = "5" Then
                        Console.WriteLine("Playing. . . . Let It Be by The Beatles")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\TheBeatles\05.wav")
                        GoTo EndSong
                    Else
                        Console.WriteLine("- - -> Invalid Selection < - - -")
                        ' The only code left in this branch before EndSong is End Select and End
                        ' If, so this jump keeps the branch in step with the others.
                        GoTo EndSong
                    End If

                ' Michael Jackson has four tracks, so entering 5 here is invalid.
                Case "MIC"
                    Console.ForegroundColor = ConsoleColor.Yellow
                    Console.WriteLine("- - - - - - MICHAEL JACKSON - - - - - - -")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.Write("Please enter a ")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.WriteLine("TRACK NUMBER;")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(1)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Beat It ")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(2)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Billie Jean")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(3)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Dont Stop Til You Get Enough")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(4)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Smooth Criminal")
                    Console.ForegroundColor = ConsoleColor.Yellow
                    Console.WriteLine("- - - - - - - - - - - - - - - - - - - - -")
                    Console.ForegroundColor = ConsoleColor.Magenta
                    ' The flow matches the Beatles branch: the raw text goes into Choice, is
                    ' compared against exact digits, and each match plays the two-digit file in
                    ' this artist's folder.
                    Choice = Console.ReadLine
                    Console.WriteLine("")
                    Console.ForegroundColor = ConsoleColor.Gray
                    If Choice = "1" Then
                        Console.WriteLine("Playing. . . . Beat It by Michael Jackson")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\MichaelJackson\01.wav")
                        GoTo EndSong
                    End If
                    If Choice = "2" Then
                        Console.WriteLine("Playing. . . . Billie Jean by Michael Jackson")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\MichaelJackson\02.wav")
                        GoTo EndSong
                    End If
                    If Choice = "3" Then
                        Console.WriteLine("Playing. . . . Dont Stop Til You Get Enough by Michael Jackson")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\MichaelJackson\03.wav")
                        GoTo EndSong
                    End If
                    ' With only four tracks, this Else takes 5 as well as any other entry outside
                    ' 1 to 4.
                    If Choice = "4" Then
                        Console.WriteLine("Playing. . . . Smooth Criminal by Michael Jackson")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\MichaelJackson\04.wav")
                        GoTo EndSong
                    Else
                        Console.WriteLine("- - -> Invalid Selection < - - -")
                        GoTo EndSong
                    End If

                ' Bob Marley has four tracks, so entering 5 here is invalid.
                Case "BOB"
                    Console.ForegroundColor = ConsoleColor.Yellow
                    Console.WriteLine("- - - - - - BOB MARLEY - - - - - - -")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.Write("Please enter a ")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.WriteLine("TRACK NUMBER;")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(1)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Is This Love ")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(2)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Could You Be Loved")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(3)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - Get Up Stand Up")
                    Console.ForegroundColor = ConsoleColor.Green
                    Console.Write("(4)")
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine(" - I Shot The Sheriff")
                    Console.ForegroundColor = ConsoleColor.Yellow
                    Console.WriteLine("- - - - - - - - - - - - - - - - - -")
                    Console.ForegroundColor = ConsoleColor.Magenta
                    ' Same pattern again. Each file is named by its two-digit track number inside
                    ' the BobMarley folder, so adding a track means adding both a file and a
                    ' matching If test.
                    Choice = Console.ReadLine
                    Console.WriteLine("")
                    Console.ForegroundColor = ConsoleColor.Gray
                    If Choice = "1" Then
                        Console.WriteLine("Playing. . . . Is This Love by Bob Marley")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\BobMarley\01.wav")
                        GoTo EndSong
                    End If
                    If Choice = "2" Then
                        Console.WriteLine("Playing. . . . Could You Be Loved by Bob Marley")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\BobMarley\02.wav")
                        GoTo EndSong
                    End If
                    If Choice = "3" Then
                        Console.WriteLine("Playing. . . . Get Up Stand Up by Bob Marley")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\BobMarley\03.wav")
                        GoTo EndSong
                    End If
                    If Choice = "4" Then
                        Console.WriteLine("Playing. . . . I Shot The Sheriff by Bob Marley")
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\JukeBox\BobMarley\04.wav")
                        GoTo EndSong
                    Else
                        ' The pound stays taken on an invalid track, and the change already shown
                        ' is not changed.
                        Console.WriteLine("- - -> Invalid Selection < - - -")
                        GoTo EndSong
                    End If

                ' An unknown artist code reaches here without a jump. End Select and End If then
                ' lead straight to EndSong. The pound is kept and the change was already shown.
                Case Else
                    Console.ForegroundColor = ConsoleColor.Gray
                    Console.WriteLine("- - -> Invalid Selection < - - -")
            End Select
        Else
            ' Nothing is charged or returned here, and the amount entered is not shown again.
            Console.WriteLine("INSUFFICENT FUNDS")
        End If
' Every path reaches this point: a played track, an invalid track, an unknown artist, or
' insufficient funds.
EndSong:
        ' The blank line separates this session's result from the repeat prompt.
        Console.WriteLine()
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("- - - - - - - - - - - - - - - - - -")
        Console.WriteLine("Would you like another song? (Y/N)")
        Console.ForegroundColor = ConsoleColor.Yellow
        Console.WriteLine("- - - - - - - - - - - - - - - - - -")
        Console.ForegroundColor = ConsoleColor.Magenta
        ' Choice is reused a third time, since the artist code and track number are no longer
        ' needed once a session has ended.
        Choice = Console.ReadLine
        ' Upper-casing lets "y" also start another song. Any other answer, including an empty one,
        ' ends the program.
        Choice = Choice.ToUpper
        ' Only a lone "Y" repeats after upper-casing. "YES", " y" or "Yes" all end the program.
        If Choice = "Y" Then
            ' The new session runs in this same call, so one Enter below ends the program.
            GoTo NewSong
        Else
            ' Only the ending path reaches this message. A repeat jumps back to NewSong before it,
            ' so the banner is shown again without any goodbye.
            Console.WriteLine("Good Bye")
        End If
        ' This holds the window open until Enter is pressed.
        Console.ReadLine()
    End Sub

End Class
