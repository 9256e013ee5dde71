' Reads a TcpListener's non-public Active property as an extension method, through a reflection
' invoker that the module constructor builds once and checks with asserts.
Imports System.Net.Sockets
Imports zenbevia.root.utils
Imports zenbevia.root.delegates

Public Module _listener

#Region "active"

    Private ReadOnly act As invoker(Of Func(Of Boolean))
    Sub New()
        act = New invoker(Of Func(Of Boolean))(GetType(TcpListener), _
           Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, _
           "get_Active")
        assert(act.valid())
        assert(act.post_binding())
    End Sub

    <Runtime.CompilerServices.Extension()> Public Function active(i As TcpListener) As Boolean
        ' A missing listener reads as not listening.
        If i Is Nothing Then Return False
        ' Binds the shared getter to this listener and invokes it.
        Return act.get_bind(i).Invoke
    End Function

#End Region

End Module
