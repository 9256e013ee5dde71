''' <summary>
''' Applies the settings that are kept in the process environment to the process itself.
''' </summary>
Public NotInheritable Class global_init
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Sets this process's priority class to the ProcessPriorityClass named by the setting
    ''' "priority"; a setting that names none of them leaves the priority as it was.
    ''' </summary>
    ''' <param name="level">The level to initialize up to: the priority is set from level 0 on, so a
    ''' negative level sets nothing.</param>
    ''' <param name="strict">When True, a setting that names no ProcessPriorityClass throws an
    ''' ArgumentException instead of being passed over.</param>
    Public Shared Sub execute(ByVal level As Int32, ByVal strict As Boolean)
        If level < 0 Then Return
        Dim name As String = env_value(env_keys("priority"))
        If Array.IndexOf([Enum].GetNames(GetType(ProcessPriorityClass)), name) >= 0 Then
            Process.GetCurrentProcess().PriorityClass =
                DirectCast([Enum].Parse(GetType(ProcessPriorityClass), name), ProcessPriorityClass)
        ElseIf strict Then
            Throw New ArgumentException("no ProcessPriorityClass is named " & name, "priority")
        End If
    End Sub
End Class
