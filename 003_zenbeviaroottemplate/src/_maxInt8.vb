''' <summary>
''' Overrides at() to return SByte.MaxValue, 127, widened to Long for the _int64 base.
''' </summary>
Public Class _maxInt8 : Inherits _int64
    Protected Overrides Function at() As Long
        Return SByte.MaxValue
    End Function
End Class
