' Holds a module-wide Boolean, computed once from the "streamer" and "trace" keys.
Option Strict Off
Imports zenbevia.root.connector

Public Module _streamer_trace
    Public ReadOnly streamer_trace As Boolean = env_bool(env_keys("streamer", "trace"))
End Module
