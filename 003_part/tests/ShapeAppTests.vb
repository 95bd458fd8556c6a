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
