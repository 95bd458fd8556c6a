''' <summary>
''' Pays the jukebox, picks an artist code and track number, answers Y or N to another session, and
''' checks the change, the track played and the refusals.
''' </summary>
Public Class JukeBoxTests

    <Fact>
    Public Sub PaysGivesChangePlaysAndStartsAnotherSession()
        ' From 2.50 the change is 1.50, so a play costs one pound, and the exact pound in the
        ' second session gets 0.
        Dim output = Run(AddressOf JukeBox.Main, "2.50", "BEA", "1", "Y", "1", "MIC", "4", "N", "", "")
        Assert.Contains("PLEASE TAKE YOUR CHANGE; £1.50" & vbLf, output)
        Assert.Contains("Playing. . . . Come Together by The Beatles", output)
        Assert.Contains("PLEASE TAKE YOUR CHANGE; £0" & vbLf, output)
        Assert.Contains("Playing. . . . Smooth Criminal by Michael Jackson", output)
        Assert.Contains("Good Bye", output)
    End Sub

    <Fact>
    Public Sub PlaysWhenStartedFromAnotherFolder()
        ' The built program runs as a separate process from the temp folder, so the test checks
        ' that playback does not depend on the working folder.
        Dim start As New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App.exe")) With {
            .WorkingDirectory = Path.GetTempPath(), .UseShellExecute = False,
            .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Using program = Process.Start(start)
            program.StandardInput.WriteLine("1" & vbLf & "BOB" & vbLf & "2" & vbLf & "N")
            ' The track plays on a pool thread; give a missing file the time to end the program.
            Threading.Thread.Sleep(1000)
            program.StandardInput.WriteLine()
            ' Reading all the output before WaitForExit keeps a full output pipe from blocking the
            ' child.
            Assert.Contains("Playing. . . . Could You Be Loved by Bob Marley", program.StandardOutput.ReadToEnd())
            program.WaitForExit()
            Assert.Equal(0, program.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub UnderAPoundOrNoNumberIsRefusedAndAMissingTrackIsInvalid()
        ' 0.99 and an empty amount are both refused before any change is given.
        For Each money In {"0.99", ""}
            Dim refused = Run(AddressOf JukeBox.Main, money, "N", "")
            Assert.Contains("INSUFFICENT FUNDS", refused)
            Assert.DoesNotContain("PLEASE TAKE YOUR CHANGE", refused)
        Next

        ' Track 5 under this artist is not found, so nothing plays.
        Dim output = Run(AddressOf JukeBox.Main, "1", "BOB", "5", "N", "")
        Assert.Contains("- - -> Invalid Selection < - - -", output)
        Assert.DoesNotContain("Playing", output)
    End Sub

End Class
