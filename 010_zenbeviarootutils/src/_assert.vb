Public Module _assert
    ''' <summary>
    ''' Throws when condition is False.
    ''' </summary>
    Public Sub assert(ByVal condition As Boolean)
        If Not condition Then Throw New InvalidOperationException("assertion failed")
    End Sub
End Module
