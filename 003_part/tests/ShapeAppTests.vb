''' <summary>
''' Sends a shape number and a size, then checks the drawn stars or that nothing is drawn.
''' </summary>
Public Class ShapeAppTests

    <Fact>
    Public Sub Shape5AtSize3IsADiamond()
        Dim output = Run(AddressOf ShapeApp.Main, "5", "3", "")
        ' At size 3 the widest row has 2×3−1 = 5 stars.
        Assert.Contains(vbLf & "   *" & vbLf & "  ***" & vbLf & " *****" & vbLf & "  ***" & vbLf & "   *" & vbLf, output)
    End Sub

    <Fact>
    Public Sub Shape4AtSize3IsRightAligned()
        Dim output = Run(AddressOf ShapeApp.Main, "4", "3", "")
        Assert.Contains(vbLf & "***" & vbLf & " **" & vbLf & "  *", output)
    End Sub

    <Fact>
    Public Sub TextForTheShapeOrSizeDrawsNothing()
        For Each lines In {({"square", "3", ""}), ({"1", "", ""})}
            ' The output must end right after the size prompt, so text for either value stops any
            ' drawing.
            Assert.EndsWith("between 1 and 25;" & vbLf & vbLf, Run(AddressOf ShapeApp.Main, lines))
        Next
    End Sub

End Class
