''' <summary>
''' A stack that holds at most the value of _MAX_SIZE elements. Its storage grows with the pushes, so
''' a large capacity such as _maxInt64 allocates nothing up front.
''' </summary>
Public Class fixed_stack(Of T, _MAX_SIZE As Template._int64)
    Private Shared ReadOnly max_size As Long =
        DirectCast(Activator.CreateInstance(GetType(_MAX_SIZE)), Template._int64).value()
    Private ReadOnly d As New List(Of T)()

    ''' <summary>
    ''' Returns the element on top of the stack, or Nothing when the stack is empty.
    ''' </summary>
    Public Function back() As T
        If empty() Then Return Nothing
        Return d(d.Count - 1)
    End Function

    ''' <summary>
    ''' Removes the element on top of the stack; does nothing when the stack is empty.
    ''' </summary>
    Public Sub pop()
        If Not empty() Then d.RemoveAt(d.Count - 1)
    End Sub

    ''' <summary>
    ''' Pushes i to the top of the stack; a full stack is left as it is.
    ''' </summary>
    Public Sub push(ByVal i As T)
        If Not full() Then d.Add(i)
    End Sub

    Public Function empty() As Boolean
        Return d.Count = 0
    End Function

    Public Function full() As Boolean
        Return d.Count >= max_size
    End Function

    Public Sub clear()
        d.Clear()
    End Sub
End Class
