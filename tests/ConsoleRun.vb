' Console.SetIn/SetOut are process-wide, so the tests that redirect them run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a program's own Main with the given lines typed at it, and returns what it printed.
''' </summary>
Public Module ConsoleRun

    Public Function Run(main As Action, ParamArray lines As String()) As String
        Dim output As New StringWriter()
        Console.SetIn(New StringReader(String.Join(vbLf, lines) & vbLf))
        Console.SetOut(output)
        main()
        Return output.ToString()
    End Function

End Module
