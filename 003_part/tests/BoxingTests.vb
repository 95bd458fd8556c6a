''' <summary>
''' Checks that a round time and rest time of 9 fall back to 30 and 15, and that messages appear in
''' order.
''' </summary>
Public Class BoxingTests

    <Fact>
    Public Sub OneRoundAtTheFallbackTimesRunsRoundAndRest()
        Dim output = Run(AddressOf Boxing.Main, "1", "9", "9", "", "")
        Assert.Contains("ROUND TIME: 30" & vbLf, output)
        Assert.Contains("REST TIME: 15" & vbLf, output)
        Dim order = {"START OF ROUND 1", "END OF ROUND 1", "REST PERIOD", "END OF REST PERIOD", "END OF ALL ROUNDS"}
        Dim at = 0
        For Each line In order
            ' Searching from the last match means each message must come after the one before.
            at = output.IndexOf(line, at)
            Assert.True(at >= 0, line)
        Next
    End Sub

End Class
