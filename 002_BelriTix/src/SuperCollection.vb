''' <summary>
''' Keeps an ordered list of values alongside a parallel list of upper-cased string keys, so any
''' item can be reached by a one-based position or by a case-insensitive key. Each mutator changes
''' both lists at the same position so the two stay aligned, and most of them raise an event
''' carrying the one-based position and a key. Move and Sort reorder items in place. Sort builds on
''' Item, GetKey, Remove and Insert, so it raises their removal and insertion events before its own
''' Sorted event.
''' </summary>
<Serializable()> Public Class SuperCollection(Of t)
    ''' <summary>
    ''' Position n of m_Values belongs to the key at position n of m_Keys; both are zero-based
    ''' internally while the public members are one-based.
    ''' </summary>
    Private m_Values As List(Of t) = New List(Of t)
    Private m_Keys As ArrayList = New ArrayList
#Region "Events"
    Public Event ItemAdded(ByVal Item As t, ByVal Key As String)
    Public Event ItemRemoved(ByVal Index As Integer, ByVal Key As String)
    Public Event ItemChanged(ByVal Item As t, ByVal Index As Integer, ByVal Key As String)
    Public Event ItemInserted(ByVal Item As t, ByVal CurrentIndex As Integer, ByVal CurrentKey As String)
    Public Event Cleared()
    Public Event Sorted()

#End Region
    ''' <summary>
    ''' The key is stored upper-cased so lookups ignore case, but ItemAdded receives it as passed; a
    ''' duplicate key is accepted, and key lookups then find only its first occurrence.
    ''' </summary>
    Public Sub Add(ByVal Value As t, ByVal Key As String)
        m_Values.Add(Value)
        m_Keys.Add(Key.ToUpper)
        RaiseEvent ItemAdded(Value, Key)
    End Sub
    ''' <summary>
    ''' Unkeyed items still get an entry in m_Keys so both lists keep the same length.
    ''' </summary>
    Public Sub Add(ByVal Value As t)
        m_Values.Add(Value)
        m_Keys.Add(String.Empty)
        RaiseEvent ItemAdded(Value, String.Empty)
    End Sub
    ''' <summary>
    ''' Item(1) reads m_Values(0).
    ''' </summary>
    Default Public Property Item(ByVal Index As Integer) As t
        Get
            Return m_Values.Item(Index - 1)
        End Get
        Set(ByVal value As t)
            m_Values.Item(Index - 1) = value
            RaiseEvent ItemChanged(m_Values(Index - 1), Index, m_Keys(Index - 1))
        End Set
    End Property
    Default Public Property Item(ByVal Key As String) As t
        Get
            ' A missing key gives IndexOf -1, which List.Item rejects with
            ' ArgumentOutOfRangeException rather than returning a default value.
            Dim Index As Integer = m_Keys.IndexOf(Key.ToUpper)
            Return m_Values.Item(Index)
        End Get
        Set(ByVal value As t)
            Dim Index As Integer = m_Keys.IndexOf(Key.ToUpper)
            m_Values.Item(Index) = value
            ' Index + 1 turns the internal position back into the one-based form the integer
            ' indexer reports.
            RaiseEvent ItemChanged(m_Values(Index), Index + 1, m_Keys(Index))
        End Set
    End Property
    ''' <summary>
    ''' InsertionPointIndex is one-based, so passing Count + 1 appends the item.
    ''' </summary>
    Public Sub Insert(ByVal Value As t, ByVal Key As String, ByVal InsertionPointIndex As Integer)
        m_Values.Insert(InsertionPointIndex - 1, Value)
        m_Keys.Insert(InsertionPointIndex - 1, Key.ToUpper)
        RaiseEvent ItemInserted(Value, InsertionPointIndex, Key)
    End Sub
    Public Sub Insert(ByVal Value As t, ByVal Key As String, ByVal InsertionPointKey As String)
        ' The new item goes in front of the item holding InsertionPointKey, which shifts one place
        ' later.
        Dim InsertionPointIndex As Integer = m_Keys.IndexOf(InsertionPointKey.ToUpper)
        m_Values.Insert(InsertionPointIndex, Value)
        m_Keys.Insert(InsertionPointIndex, Key.ToUpper)
        RaiseEvent ItemInserted(Value, InsertionPointIndex + 1, Key)
    End Sub
    ''' <summary>
    ''' Unlike the other members, this index is zero-based and no event is raised.
    ''' </summary>
    Public Sub Insert(ByVal index As Integer, ByVal item As t)
        m_Values.Insert(index, item)
        m_Keys.Insert(index, String.Empty)
    End Sub
    Public Function Count() As Integer
        Return m_Values.Count
    End Function
    Public Sub Clear()
        m_Values.Clear()
        m_Keys.Clear()
        RaiseEvent Cleared()
    End Sub
    Public Function Exists(ByVal Key As String) As Boolean
        Return m_Keys.Contains(Key.ToUpper)
    End Function

    Public Sub Remove(ByVal Key As String)
        Dim UpperKey As String = Key.ToUpper
        Dim I As Integer
        ' An unknown key leaves both lists unchanged and raises no ItemRemoved.
        If m_Keys.Contains(UpperKey) Then
            I = m_Keys.IndexOf(UpperKey)
            m_Values.RemoveAt(I)
            m_Keys.RemoveAt(I)
            RaiseEvent ItemRemoved(I + 1, Key)
        End If
    End Sub
    Public Sub Remove(ByVal Index As Integer)
        ' Indexes past Count are ignored without an event.
        If Index > m_Values.Count Then
            Exit Sub
        End If
        m_Values.RemoveAt(Index - 1)
        ' The key is read before its entry is removed so ItemRemoved can report it.
        Dim OldKey As String = CStr(m_Keys.Item(Index - 1))
        m_Keys.RemoveAt(Index - 1)
        RaiseEvent ItemRemoved(Index, OldKey)
    End Sub
    ''' <summary>
    ''' Enumeration yields values only, in stored order; keys are reached through GetKey.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator(Of t)
        Return m_Values.GetEnumerator
    End Function


    Public Function GetKey(ByVal Index As Integer) As String
        Return CStr(m_Keys.Item(Index - 1))
    End Function
    Public ReadOnly Property Index(ByVal Key As String) As Integer
        Get
            ' An unknown key makes IndexOf return -1, so Index returns 0, which no item has.
            Dim I As Integer = m_Keys.IndexOf(Key.ToUpper)
            Return I + 1
        End Get
    End Property
    ''' <summary>
    ''' The item is removed and reinserted at J, a position in the shortened list: for A,B,C,
    ''' Move(3, Up) gives I = 2 and J = 1, removing C leaves A,B, and inserting at 1 gives A,C,B. An
    ''' Index outside 1 to Count does nothing, and Move raises no event.
    ''' </summary>
    Public Sub Move(Index As Integer, Direction As BelriTix.MoveDirection)
        Dim I As Integer = Index - 1
        If I >= 0 And I <= m_Values.Count - 1 Then
            Dim MovedValue As t = m_Values.Item(I)
            Dim MovedKey As String = m_Keys(I)
            Select Case Direction
                Case MoveDirection.Up
                    ' For the first item J is -1, so moving up leaves the list unchanged.
                    Dim J As Integer = I - 1
                    If J > -1 Then
                        m_Values.RemoveAt(Index - 1)
                        m_Keys.RemoveAt(Index - 1)
                        m_Values.Insert(J, MovedValue)
                        m_Keys.Insert(J, MovedKey.ToUpper)
                    End If
                Case MoveDirection.Down
                    Dim J As Integer = I + 1
                    ' J is checked against the count before removal, so the last item stays put;
                    ' otherwise the item lands just after its old successor.
                    If J < m_Values.Count Then
                        m_Values.RemoveAt(Index - 1)
                        m_Keys.RemoveAt(Index - 1)
                        m_Values.Insert(J, MovedValue)
                        m_Keys.Insert(J, MovedKey.ToUpper)
                    End If

                Case MoveDirection.Top
                    Dim J As Integer = 0
                    If J < 0 Then
                        Exit Sub
                    End If
                    m_Values.RemoveAt(Index - 1)
                    m_Keys.RemoveAt(Index - 1)
                    m_Values.Insert(J, MovedValue)
                    m_Keys.Insert(J, MovedKey.ToUpper)

                Case MoveDirection.Bottom
                    ' Count - 1 is taken before removal and equals the shortened list's Count, so
                    ' the insert appends at the end.
                    Dim J As Integer = m_Values.Count - 1
                    If J < m_Values.Count Then
                        m_Values.RemoveAt(Index - 1)
                        m_Keys.RemoveAt(Index - 1)
                        m_Values.Insert(J, MovedValue)
                        m_Keys.Insert(J, MovedKey.ToUpper)
                    End If

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Selection sort on a property read by name through CallByName; the comparisons are
    ''' late-bound, so the property values must support &lt; and &gt; against each other.
    ''' </summary>
    Public Sub Sort(ByVal PropertyName As String, SortingOrder As SortingOrder)
        Dim temp As t
        Dim StartKey As String = String.Empty
        ' Each pass finds the smallest (Ascending) or largest (Descending) value from position i
        ' onward and moves it to i; for 3,1,2 ascending, pass one gives 1,3,2 and pass two gives
        ' 1,2,3.
        For i = 1 To Count - 1
            temp = Item(i)
            StartKey = GetKey(i)

            Dim FirstValue = CallByName(temp, PropertyName, CallType.Get)
            Dim minIndex As Integer = i
            Dim SecondValue As Object


            For j = i + 1 To Count
                temp = Item(j)
                StartKey = GetKey(j)
                SecondValue = CallByName(temp, PropertyName, CallType.Get)
                Dim ValueIsGreater As Boolean
                If SortingOrder = SortingOrder.Ascending Then
                    ' A strict comparison keeps the earliest of equal values as the pick, so ties
                    ' keep their relative order.
                    ValueIsGreater = SecondValue < FirstValue
                Else
                    ValueIsGreater = SecondValue > FirstValue
                End If
                If (ValueIsGreater) Then
                    FirstValue = SecondValue
                    minIndex = j
                End If
                temp = Nothing
                StartKey = vbNullString
            Next
            If minIndex <> i Then
                temp = Item(minIndex)
                StartKey = GetKey(minIndex)
                ' Remove then Insert carry the key with its value and shift the items between i
                ' and minIndex one place later; each call raises its own event.
                Remove(minIndex)
                Insert(temp, StartKey, i)
                temp = Nothing
                StartKey = vbNullString
            End If
            temp = Nothing
            StartKey = vbNullString
        Next
        RaiseEvent Sorted()
    End Sub
    ''' <summary>
    ''' Copies values only; StartIndex is a zero-based position in Array, unlike the one-based
    ''' indexes elsewhere.
    ''' </summary>
    Public Sub CopyTo(ByVal Array As t(), ByVal StartIndex As Integer)
        m_Values.CopyTo(Array, StartIndex)
    End Sub
End Class
