''' <summary>
''' Holds one tool's name and diameter. The module below shows SuperCollection sorting by a property
''' name, moving an item and removing one by key, then printing by 1-based position.
''' </summary>
Public Class Cutter
    Public Property Name As String
    Public Property Diameter As Double
End Class

Module Program
    Sub Main()
        Dim Cutters As New SuperCollection(Of Cutter)
        Cutters.Add(New Cutter With {.Name = "Ball end", .Diameter = 6}, "ball")
        Cutters.Add(New Cutter With {.Name = "Flat end", .Diameter = 3}, "flat")
        Cutters.Add(New Cutter With {.Name = "V bit", .Diameter = 12}, "vbit")
        Cutters.Add(New Cutter With {.Name = "Drill", .Diameter = 1.5}, "drill")

        Cutters.Sort("Diameter", SortingOrder.Ascending)
        Cutters.Move(Cutters.Index("vbit"), MoveDirection.Top)
        Cutters.Remove("flat")

        ' Trace: sorting gives drill, flat, ball, vbit. Moving vbit to the top and removing flat
        ' leaves vbit, drill, ball.
        For i = 1 To Cutters.Count
            Console.WriteLine(i & ". " & Cutters.GetKey(i) & ": " & Cutters(i).Name & ", " & Cutters(i).Diameter & " mm")
        Next
    End Sub
End Module
