''' <summary>
''' Holds one shared Long constant, the 2 millisecond callback queue interval.
''' </summary>
Public Module _callback

    Public Const callback_queue_interval_ms As Long = 2

End Module
