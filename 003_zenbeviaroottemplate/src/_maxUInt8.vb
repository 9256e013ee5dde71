''' <summary>
''' Overrides at() to return Byte.MaxValue, 255, widened to Long for the _int64 base.
''' </summary>
Public Class _maxUInt8 : Inherits _int64
    Protected Overrides Function at() As Long
        Return Byte.MaxValue
    End Function
End Class
