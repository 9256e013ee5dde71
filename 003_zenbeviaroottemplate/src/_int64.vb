''' <summary>
''' A Long value carried by a type, so that a generic class can take a number as a type argument.
''' </summary>
Public MustInherit Class _int64
    Protected MustOverride Function at() As Long

    ''' <summary>
    ''' Returns the value that the derived type carries.
    ''' </summary>
    Public Function value() As Long
        Return at()
    End Function
End Class
