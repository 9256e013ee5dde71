' Declares two memberless classes whose private constructors stop code outside them from creating
' instances.
Imports zenbevia.root.connector
Imports zenbevia.root.delegates


Public Class allocate_tcp_questioner_binder_protector

    Private Sub New()

    End Sub

End Class

Public Class allocate_http_questioner_binder_protector

    Private Sub New()

    End Sub

End Class
