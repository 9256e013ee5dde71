' Tests swap the Console, set environment variables and the process priority, so none runs in parallel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class exec_case_exe_tests
    ''' <summary>
    ''' Redirects Console.Out and Console.Error to string writers around one call to Main and
    ''' returns its exit code. The Finally block puts the real writers back even when Main throws,
    ''' and fills out and err from what was captured. Trim drops the line ends that WriteLine adds,
    ''' so "output" can be compared as is.
    ''' </summary>
    Private Shared Function run(ByVal args() As String, ByRef out As String, ByRef err As String) As Integer
        Dim o As New IO.StringWriter(), e As New IO.StringWriter()
        Dim old_out As IO.TextWriter = Console.Out, old_err As IO.TextWriter = Console.Error
        Console.SetOut(o)
        Console.SetError(e)
        Try
            Return exec_case_exe.Main(args)
        Finally
            Console.SetOut(old_out)
            Console.SetError(old_err)
            out = o.ToString().Trim()
            err = e.ToString().Trim()
        End Try
    End Function

    <Fact> Public Sub prints_output_or_error_by_the_first_argument()
        Dim out As String = Nothing, err As String = Nothing
        Assert.Equal(0, run({"hello", "false"}, out, err))
        Assert.Equal("output", out)
        Assert.Equal("", err)
        ' The same out and err are passed again: each run overwrites both, so every assertion sees
        ' only the latest call.
        Assert.Equal(-1, run({}, out, err))
        Assert.Equal("error", err)
        Assert.Equal("", out)
        ' Lowercase "false" as the only argument gives -1 while "False" gives 0, so the first
        ' argument is matched case-sensitively.
        Assert.Equal(-1, run({"false"}, out, err))
        Assert.Equal(0, run({"False"}, out, err))
    End Sub
End Class

Public Class constants_tests
    <Fact> Public Sub key_table_rows_stand_at_their_console_key()
        ' Rows are indexed by the numeric ConsoleKey value, so the table needs 256 rows to cover
        ' every key up to 255.
        Assert.Equal(256, console_key_info_mapping.GetLength(0))
        Assert.Equal(";"c, console_key_info_mapping(CInt(ConsoleKey.Oem1), 0))
        Assert.Equal(""""c, console_key_info_mapping(CInt(ConsoleKey.Oem7), 3))
        Assert.Equal("<"c, console_key_info_mapping(CInt(ConsoleKey.Oem102), 0))
        Assert.Equal("A"c, console_key_info_mapping(CInt(ConsoleKey.A), 1))
        Assert.Equal("!"c, console_key_info_mapping(CInt(ConsoleKey.D1), 3))
        Assert.Equal(Chr(0), console_key_info_mapping(CInt(ConsoleKey.LeftArrow), 0))
    End Sub

    <Fact> Public Sub constants_hold_their_documented_values()
        Assert.Equal(".dll", zenbevia.root.constants.filesystem.extension_prefix & zenbevia.root.constants.filesystem.extensions.dynamic_link_library)
        Assert.Equal(0, CInt(error_handle.error_type.first))
        Assert.Equal(60000L, auto_updating_resolver_default_update_frequency_ms)
        Assert.Equal(2L, callback_queue_interval_ms)
        Assert.Equal(5L, stopwatch_interval_ms)
    End Sub
End Class

Public Class fixed_stack_tests
    <Fact> Public Sub pushes_pops_and_clears_in_lifo_order()
        Dim s As New fixed_stack_wrapper(Of String, _maxUInt8)
        s.push("a")
        s.push("b")
        s.push("c")
        Assert.Equal("c", s.back())
        s.pop()
        Assert.Equal("b", s.back())
        s.clear()
        Assert.True(s.empty())
    End Sub

    <Fact> Public Sub capacity_is_the_max_type_and_edges_change_nothing()
        Dim s As New fixed_stack_wrapper(Of Integer, _maxUInt8)
        ' back() on an empty stack returns Nothing, which is 0 for Integer, and pop() on an empty
        ' stack changes nothing.
        Assert.Equal(0, s.back())
        s.pop()
        Assert.True(s.empty())
        ' _maxUInt8 gives a capacity of 255: the stack is not full before each of pushes 1 to 255
        ' and is full after the 255th.
        For i As Integer = 1 To 255
            Assert.False(s.full())
            s.push(i)
        Next
        Assert.True(s.full())
        ' A push on a full stack is dropped, so the top stays 255 and not 256.
        s.push(256)
        Assert.Equal(255, s.back())
        s.pop()
        Assert.False(s.full())
        ' A capacity of _maxInt64 does not make one element count as full.
        Dim l As New fixed_stack_wrapper(Of Integer, _maxInt64)
        l.push(1)
        Assert.False(l.full())
    End Sub
End Class

Public Class envs_tests
    <Fact> Public Sub priority_activity_sets_the_named_priority_class()
        Dim p As Process = Process.GetCurrentProcess()
        Dim old_in As IO.TextReader = Console.In
        Try
            ' Each case pairs the arguments given to Main with the priority class expected
            ' afterwards.
            For Each c As KeyValuePair(Of String(), ProcessPriorityClass) In {
                    New KeyValuePair(Of String(), ProcessPriorityClass)({"BelowNormal"}, ProcessPriorityClass.BelowNormal),
                    New KeyValuePair(Of String(), ProcessPriorityClass)({}, ProcessPriorityClass.Idle),
                    New KeyValuePair(Of String(), ProcessPriorityClass)({"Fastest"}, ProcessPriorityClass.Idle)}
                ' Gives Main one line feed on Console.In, so a line read returns at once instead
                ' of waiting on the console.
                Console.SetIn(New IO.StringReader(vbLf))
                priority_activity.Main(c.Key)
                ' Refresh drops the Process object's cached values, so PriorityClass is read anew.
                p.Refresh()
                Assert.Equal(c.Value, p.PriorityClass)
            Next
        Finally
            Console.SetIn(old_in)
            ' Sets the priority to Normal, so later tests do not run at a lowered priority.
            p.PriorityClass = ProcessPriorityClass.Normal
        End Try
    End Sub

    <Fact> Public Sub streamer_trace_is_read_from_the_environment()
        ' The name is what env_keys("streamer", "trace") builds, and "True" parses as a true
        ' Boolean. The variable stays set for the rest of the process.
        Environment.SetEnvironmentVariable("streamer_trace", "True")
        Assert.True(_streamer_trace.streamer_trace)
    End Sub
End Class

Public Class listener_tests
    <Fact> Public Sub active_follows_start_and_stop()
        ' Port 0 lets the system pick a free port.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        Assert.False(l.active())
        l.Start()
        Assert.True(l.active())
        l.Stop()
        Assert.False(l.active())
        Assert.False(active(Nothing))
    End Sub
End Class
