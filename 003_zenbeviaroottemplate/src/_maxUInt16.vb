''' <summary>
''' Overrides at() to return UInt16.MaxValue, 65535, widened to Long for the _int64 base.
''' </summary>
Public Class _maxUInt16 : Inherits _int64
    Protected Overrides Function at() As Long
        Return UInt16.MaxValue
    End Function
End Class
