' Reads a shape number and a size from the console, then draws that shape in asterisks, one row
' per loop pass. Each row begins with a line break, so the drawing starts on a fresh line. Main
' then waits for Enter before it returns.
Imports System

Public Class ShapeApp
    <STAThread()> _
    Public Shared Sub Main()
        Console.WriteLine("------------------------------------------------------------")
        Console.WriteLine("             WELCOME TO THE SHAPES APPLICATION")
        Console.WriteLine("------------------------------------------------------------")
        Console.WriteLine("")
        Console.WriteLine("Please enter a shape from the list below;")
        Console.WriteLine("")
        Console.WriteLine("------------------------------------------------------------")
        Console.WriteLine("1) ****   2) *     3) ****  4) ****  5)   *")
        Console.WriteLine("   ****      **       ***       ***      *** ")
        Console.WriteLine("   ****      ***      **         **     ***** ")
        Console.WriteLine("   ****      ****     *           *      ***")
        Console.WriteLine("                                          *  ")
        Console.WriteLine("------------------------------------------------------------")
        ' Text that isn't a whole number counts as 0, which draws nothing.
        Dim choice As Integer
        Integer.TryParse(Console.ReadLine(), choice)
        Console.WriteLine("")
        Console.WriteLine("Please specify a shape size between 1 and 25;")
        Dim size As Integer
        Integer.TryParse(Console.ReadLine(), size)
        Console.WriteLine("")

        Select choice
            Case 1
                For row As Integer = 1 To size
                    Console.WriteLine()
                    For collumn As Integer = 1 To size
                        Console.Write("*")
                    Next
                Next

            ' Right triangle that grows: row r gets r stars.
            Case 2
                Dim cell As Integer = 1
                For row As Integer = 1 To size
                    Console.WriteLine()
                    For collumn As Integer = 1 To cell
                        Console.Write("*")
                    Next
                    cell = cell + 1
                Next

            ' The same triangle turned upside down, starting with size stars and losing one per
            ' row.
            Case 3
                Dim cell As Integer = size
                For row As Integer = 1 To size
                    Console.WriteLine()
                    For collumn As Integer = 1 To cell
                        Console.Write("*")
                    Next
                    cell = cell - 1
                Next

            ' Each row gains one leading space as it loses one star, so every row ends at column
            ' size. For size 3 that gives "***", " **", "  *".
            Case 4
                Dim blank As Integer
                Dim cell As Integer = size
                blank = 0
                For row As Integer = 1 To size
                    Console.WriteLine()
                    Console.Write(Space(blank))
                    For collumn As Integer = 1 To cell
                        Console.Write("*")
                    Next
                    cell = cell - 1
                    blank = blank + 1
                Next

            ' Upper half of the diamond: the inner loop runs 0 to cell, giving cell+1 stars. For
            ' size 3 the rows are 3 spaces + 1 star, 2 spaces + 3 stars, then 1 space + 5 stars.
            Case 5
                Dim blank As Integer
                Dim cell As Integer = 0
                blank = size
                For row As Integer = 1 To size
                    Console.WriteLine()
                    Console.Write(Space(blank))
                    For collumn As Integer = 0 To cell
                        Console.Write("*")
                    Next
                    cell = cell + 2
                    blank = blank - 1
                Next
                ' After the top loop, cell is 2*size and blank is 0. Moving back two steps narrows
                ' the next row by two stars and indents it one more space than the widest row. For
                ' size 3 that is 2 spaces + 3 stars.
                cell = cell - 4
                blank = blank + 2
                For row As Integer = 1 To size
                    Console.WriteLine()
                    Console.Write(Space(blank))
                    For collumn As Integer = 0 To cell
                        Console.Write("*")
                    Next
                    cell = cell - 2
                    blank = blank + 1
                Next
        End Select
        Console.ReadLine()
    End Sub
End Class
