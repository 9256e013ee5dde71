' Holds shared path constants: the current-level mark, the extension prefix, two wildcard
' characters and a library extension name.
Namespace filesystem
Public Module filesystem
    '' current level 
    Public Const this_level_path_mark As Char = "."c
    ''' <summary>
    ''' Same character as this_level_path_mark, so the two cannot be told apart by value.
    ''' </summary>
    Public Const extension_prefix As Char = "."c
    Public Const multi_pattern_matching_character As Char = "*"c
    Public Const single_pattern_matching_character As Char = "?"c
    Public Class extensions
        ''' <summary>
        ''' Stored without the leading extension_prefix dot.
        ''' </summary>
        Public Const dynamic_link_library As String = "dll"
    End Class
End Module
End Namespace
