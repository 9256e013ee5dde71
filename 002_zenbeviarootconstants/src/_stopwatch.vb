''' <summary>
''' Holds one shared Long constant, the 5 millisecond stopwatch interval.
''' </summary>
Public Module _stopwatch

    Public Const stopwatch_interval_ms As Long = 5

End Module
