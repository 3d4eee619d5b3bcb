''' <summary>
''' Part gives the sort test an Integer property to sort by. The tests below exercise
''' SuperCollection as a keyed, 1-based list: reading and changing items by key or position,
''' inserting, removing, moving, sorting and enumerating. They check both the contents and the
''' events raised.
''' </summary>
Public Class Part
    Public Property Size As Integer
End Class

Public Class SuperCollectionTests
    ''' <summary>
    ''' Each key is stored as given and its lower-cased form is the item, so key "A" holds item "a".
    ''' </summary>
    Private Shared Function Filled(ParamArray Keys() As String) As SuperCollection(Of String)
        Dim List As New SuperCollection(Of String)
        For Each Key In Keys
            List.Add(Key.ToLower, Key)
        Next
        Return List
    End Function

    ''' <summary>
    ''' Lists the keys for positions 1 to Count, so an item with an empty key shows as an empty
    ''' slot, as in ",A,C,D,B".
    ''' </summary>
    Private Shared Function Keys(List As SuperCollection(Of String)) As String
        Return String.Join(",", Enumerable.Range(1, List.Count).Select(Function(i) List.GetKey(i)))
    End Function

    Private Shared Function Items(Of T)(List As SuperCollection(Of T)) As List(Of T)
        Dim Result As New List(Of T)
        For Each Item In List
            Result.Add(Item)
        Next
        Return Result
    End Function

    <Fact>
    Public Sub AddThenReadByKeyOrPositionAndChangeItems()
        Dim List As New SuperCollection(Of String)
        Dim Added As New List(Of String)
        AddHandler List.ItemAdded, Sub(Item, Key) Added.Add(Item & "=" & Key)
        List.Add("x", "Alpha")
        List.Add("y")
        ' An add without a key raises ItemAdded with an empty key.
        Assert.Equal({"x=Alpha", "y="}, Added)
        ' Key lookups ignore case, GetKey returns the key upper-cased, and Index gives 0 for a
        ' missing key.
        Assert.Equal("x", List("aLPHA"))
        Assert.Equal("y", List(2))
        Assert.True(List.Exists("alpha"))
        Assert.False(List.Exists("beta"))
        Assert.Equal(1, List.Index("Alpha"))
        Assert.Equal(0, List.Index("beta"))
        Assert.Equal("ALPHA", List.GetKey(1))
        Assert.Equal(2, List.Count)

        Dim Changed As New List(Of String)
        AddHandler List.ItemChanged, Sub(Item, Index, Key) Changed.Add(Item & "@" & Index & Key)
        List(2) = "z"
        List("alpha") = "w"
        ' A change by position reports an empty key. A change by key reports the stored upper-case
        ' key.
        Assert.Equal({"z@2", "w@1ALPHA"}, Changed)
        Assert.Equal("w", List(1))
    End Sub

    <Fact>
    Public Sub ItemOfMissingKeyThrows()
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() Filled("A")("B"))
    End Sub

    <Fact>
    Public Sub InsertAtPositionBeforeKeyAndAtZeroBasedIndex()
        Dim List = Filled("A", "B")
        Dim Inserted As New List(Of String)
        AddHandler List.ItemInserted, Sub(Item, Index, Key) Inserted.Add(Item & "@" & Index)
        List.Insert("c", "C", 2)
        List.Insert("d", "D", "b")
        List.Insert(0, "e")
        ' Trace: A,B becomes A,C,B, then D goes before B. The (Integer, item) overload put "e"
        ' first with an empty key and raised no ItemInserted.
        Assert.Equal(",A,C,D,B", Keys(List))
        Assert.Equal({"c@2", "d@3"}, Inserted)
        Assert.Equal("d", List(List.Index("D")))
    End Sub

    <Fact>
    Public Sub RemoveByKeyOrPositionAndClear()
        Dim List = Filled("A", "B", "C", "D")
        Dim Removed As New List(Of String)
        AddHandler List.ItemRemoved, Sub(Index, Key) Removed.Add(Key & "@" & Index)
        Dim ClearedCount As Integer
        AddHandler List.Cleared, Sub() ClearedCount += 1
        List.Remove("c")
        List.Remove("missing")
        List.Remove(1)
        List.Remove(9)
        Assert.Equal("B,D", Keys(List))
        ' Removing by key reports the key as the caller wrote it, and removing by position reports
        ' the stored key. A missing key and position 9 are ignored with no event.
        Assert.Equal({"c@3", "A@1"}, Removed)
        List.Clear()
        Assert.Equal(0, List.Count)
        Assert.Equal(1, ClearedCount)
    End Sub

    <Fact>
    Public Sub MoveUpDownTopBottomAndEnds()
        Dim List = Filled("A", "B", "C", "D")
        List.Move(3, MoveDirection.Up)
        Assert.Equal("A,C,B,D", Keys(List))
        List.Move(1, MoveDirection.Down)
        Assert.Equal("C,A,B,D", Keys(List))
        List.Move(4, MoveDirection.Top)
        Assert.Equal("D,C,A,B", Keys(List))
        List.Move(1, MoveDirection.Bottom)
        Assert.Equal("C,A,B,D", Keys(List))
        List.Move(1, MoveDirection.Up)
        List.Move(4, MoveDirection.Down)
        List.Move(0, MoveDirection.Top)
        List.Move(5, MoveDirection.Bottom)
        ' Trace: Up and Down swap neighbours, while Top and Bottom shift the rest along. Moves
        ' past either end, including positions 0 and 5, leave the order unchanged.
        Assert.Equal("C,A,B,D", Keys(List))
    End Sub

    <Fact>
    Public Sub SortByPropertyBothWays()
        Dim List As New SuperCollection(Of Part)
        For Each Size In {3, 1, 2}
            List.Add(New Part With {.Size = Size}, "k" & Size)
        Next
        Dim SortedCount As Integer
        AddHandler List.Sorted, Sub() SortedCount += 1
        List.Sort("Size", SortingOrder.Ascending)
        Assert.Equal({1, 2, 3}, Items(List).Select(Function(p) p.Size))
        ' Keys travel with their items when sorting, and Sorted fires once for each Sort call.
        Assert.Equal("K1", List.GetKey(1))
        List.Sort("Size", SortingOrder.Descending)
        Assert.Equal({3, 2, 1}, Items(List).Select(Function(p) p.Size))
        Assert.Equal(2, SortedCount)
    End Sub

    <Fact>
    Public Sub ForEachAndCopyToGiveTheItemsInOrder()
        Dim List = Filled("A", "B")
        Assert.Equal({"a", "b"}, Items(List))
        Dim Target(2) As String
        List.CopyTo(Target, 1)
        ' The start index is zero-based, so Target(0) stays Nothing.
        Assert.Equal({Nothing, "a", "b"}, Target)
    End Sub
End Class
