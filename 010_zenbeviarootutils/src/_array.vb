Public Module _array
    ''' <summary>
    ''' True for Nothing or an array with no elements.
    ''' </summary>
    Public Function isemptyarray(Of T)(ByVal a() As T) As Boolean
        Return a Is Nothing OrElse a.Length = 0
    End Function
End Module
