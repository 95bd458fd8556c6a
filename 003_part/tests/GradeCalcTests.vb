Public Class GradeCalcTests

    <Fact>
    Public Sub NineDistinctionsThenEightMeritsAndAPassGiveDDD()
        Dim grades As New List(Of String)
        grades.AddRange(Enumerable.Repeat("D", 9))
        grades.AddRange(Enumerable.Repeat("M", 8))
        grades.AddRange({"P", ""})
        Dim output = Run(AddressOf GradeCalc.Main, grades.ToArray())
        Assert.Contains("First Year points; 810" & vbLf, output)
        Assert.Contains("Second Year points; 710" & vbLf, output)
        Assert.Contains("Total Points; 1520" & vbLf, output)
        Assert.Contains("Overall Grade; DDD" & vbLf, output)
        Assert.Contains("UCAS Points; 360" & vbLf, output)
    End Sub

    <Fact>
    Public Sub UnrecognisedReplyAddsNothingAndUnder1260IsNotAchieved()
        ' Seventeen lower-case passes count 70 each; the empty reply adds nothing.
        Dim grades As New List(Of String)(Enumerable.Repeat("p", 17))
        grades.AddRange({"", ""})
        Dim output = Run(AddressOf GradeCalc.Main, grades.ToArray())
        Assert.Contains("Second Year points; 560" & vbLf, output)
        Assert.Contains("Total Points; 1190" & vbLf, output)
        Assert.Contains("Overall Grade; * * * * * BTEC NOT ACHIEVED * * * * *" & vbLf, output)
        Assert.Contains("UCAS Points; 0" & vbLf, output)
    End Sub

End Class

Public Class ShapeAppTests

    <Fact>
    Public Sub Shape5AtSize3IsADiamond()
        Dim output = Run(AddressOf ShapeApp.Main, "5", "3", "")
        Assert.Contains(vbLf & "   *" & vbLf & "  ***" & vbLf & " *****" & vbLf & "  ***" & vbLf & "   *" & vbLf, output)
    End Sub

    <Fact>
    Public Sub Shape4AtSize3IsRightAligned()
        Dim output = Run(AddressOf ShapeApp.Main, "4", "3", "")
        Assert.Contains(vbLf & "***" & vbLf & " **" & vbLf & "  *", output)
    End Sub

End Class

Public Class BoxingTests

    <Fact>
    Public Sub OneRoundAtTheFallbackTimesRunsRoundAndRest()
        StartInPartFolder()
        Dim output = Run(AddressOf Boxing.Main, "1", "9", "9", "", "")
        Assert.Contains("ROUND TIME: 30" & vbLf, output)
        Assert.Contains("REST TIME: 15" & vbLf, output)
        Dim order = {"START OF ROUND 1", "END OF ROUND 1", "REST PERIOD", "END OF REST PERIOD", "END OF ALL ROUNDS"}
        Dim at = 0
        For Each line In order
            at = output.IndexOf(line, at)
            Assert.True(at >= 0, line)
        Next
    End Sub

End Class
