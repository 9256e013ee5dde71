''' <summary>
''' Settings that are kept in the process environment.
''' </summary>
Public Module _env_value
    ''' <summary>
    ''' Sets the process environment variable name to value.
    ''' </summary>
    Public Sub set_env(ByVal name As String, ByVal value As String)
        Environment.SetEnvironmentVariable(name, value)
    End Sub

    ''' <summary>
    ''' The names a setting is looked up under: its parts joined by "_", so ("streamer", "trace")
    ''' gives "streamer_trace".
    ''' </summary>
    Public Function env_keys(ByVal ParamArray parts() As String) As String()
        Return {String.Join("_", parts)}
    End Function

    ''' <summary>
    ''' The value of the first of keys that is set in the environment, or Nothing when none is.
    ''' </summary>
    Public Function env_value(ByVal keys() As String) As String
        For Each k As String In keys
            Dim v As String = Environment.GetEnvironmentVariable(k)
            If v IsNot Nothing Then Return v
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' True when the setting holds a true Boolean; False when it is unset or holds anything else.
    ''' </summary>
    Public Function env_bool(ByVal keys() As String) As Boolean
        Dim b As Boolean
        Return Boolean.TryParse(env_value(keys), b) AndAlso b
    End Function
End Module
