''' <summary>
''' Supplies Long.MaxValue, 9223372036854775807, as the fixed value that at() returns to the _int64
''' base.
''' </summary>
Public Class _maxInt64 : Inherits _int64
    Protected Overrides Function at() As Long
        Return Long.MaxValue
    End Function
End Class
