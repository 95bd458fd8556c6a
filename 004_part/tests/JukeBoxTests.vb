Public Class JukeBoxTests

    Public Sub New()
        StartInPartFolder()
    End Sub

    <Fact>
    Public Sub PaysGivesChangePlaysAndStartsAnotherSession()
        Dim output = Run(AddressOf JukeBox.Main, "2.50", "BEA", "1", "Y", "1", "MIC", "4", "N", "", "")
        Assert.Contains("PLEASE TAKE YOUR CHANGE; £1.50" & vbLf, output)
        Assert.Contains("Playing. . . . Come Together by The Beatles", output)
        Assert.Contains("PLEASE TAKE YOUR CHANGE; £0" & vbLf, output)
        Assert.Contains("Playing. . . . Smooth Criminal by Michael Jackson", output)
        Assert.Contains("Good Bye", output)
    End Sub

    <Fact>
    Public Sub UnderAPoundIsRefusedAndAMissingTrackIsInvalid()
        Dim output = Run(AddressOf JukeBox.Main, "0.99", "N", "")
        Assert.Contains("INSUFFICENT FUNDS", output)
        Assert.DoesNotContain("PLEASE TAKE YOUR CHANGE", output)

        output = Run(AddressOf JukeBox.Main, "1", "BOB", "5", "N", "")
        Assert.Contains("- - -> Invalid Selection < - - -", output)
        Assert.DoesNotContain("Playing", output)
    End Sub

End Class
