' Holds a shared default timing constant for auto-updating resolvers.
Option Explicit On
Option Infer Off
Option Strict On

Public Module _resolver

   ''' <summary>
   ''' 1000 ms times 60 gives 60000 ms, which is one minute.
   ''' </summary>
   Public Const auto_updating_resolver_default_update_frequency_ms As Int64 = 1000 * 60

End Module
