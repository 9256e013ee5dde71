''' <summary>
''' This is a wrapper of the fixed_stack class which mimics the behaviour of std::stack
''' </summary>
Public Class fixed_stack_wrapper(Of T,_MAX_SIZE As Template._int64)
    ''' <summary>
    ''' Capacity is set by the _MAX_SIZE type argument, so wrappers of different capacities are
    ''' distinct types.
    ''' </summary>
    Private s As New fixed_stack(Of T,_MAX_SIZE)
    ''' <summary>
    ''' Returns the element on top of the stack.
    ''' </summary>
    Public Function back() As T
        ' No empty() check is made here; an empty stack is handled by fixed_stack.back.
        Return s.back()
    End Function
    ''' <summary>
    ''' Pops the element from the top of the stack.
    ''' </summary>
    Public Sub pop()
        s.pop()
    End Sub
    ''' <summary>
    ''' Pushes element to the top of the stack.
    ''' </summary>
    ''' <param name="i">Element to be pushed</param>
    Public Sub push(i As T)
        ' No full() check is made here; overflow is handled by fixed_stack.push.
        s.push(i)
    End Sub
    ''' <summary>
    ''' Checks whether the stack is empty.
    ''' </summary>
    Public Function empty() As Boolean
        Return s.empty()
    End Function
    ''' <summary>
    ''' Checks whether the stack is full.
    ''' </summary>
    Public Function full() As Boolean
        Return s.full()
    End Function
    ''' <summary>
    ''' Clears the stack.
    ''' </summary>
    Public Sub clear()
        s.clear()
    End Sub
End Class
