' Lists error categories as integer values, from first at 0 to last at 10.
Namespace error_handle
Public Enum error_type
    first
    application
    critical
    exclamation
    information
    system
    warning
    user
    performance
    other
    last
End Enum
End Namespace
