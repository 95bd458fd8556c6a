''' <summary>
''' Sends eighteen unit grades, nine per year, plus a closing empty line, and checks year points,
''' overall grade and UCAS points.
''' </summary>
Public Class GradeCalcTests

    <Fact>
    Public Sub NineDistinctionsThenEightMeritsAndAPassGiveDDD()
        Dim grades As New List(Of String)
        grades.AddRange(Enumerable.Repeat("D", 9))
        grades.AddRange(Enumerable.Repeat("M", 8))
        grades.AddRange({"P", ""})
        ' Distinctions count 90 and merits 80, so 9×90 = 810 and 8×80 + 70 = 710; the total of
        ' 1520 gives DDD and 360.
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
        ' The first year is 9×70 = 630, making 1190 with the second year.
        Dim output = Run(AddressOf GradeCalc.Main, grades.ToArray())
        Assert.Contains("Second Year points; 560" & vbLf, output)
        Assert.Contains("Total Points; 1190" & vbLf, output)
        Assert.Contains("Overall Grade; * * * * * BTEC NOT ACHIEVED * * * * *" & vbLf, output)
        Assert.Contains("UCAS Points; 0" & vbLf, output)
    End Sub

End Class
