''' <summary>
''' Maps a key row number and one of eight column variants to the character that key yields, with
''' Chr(0) where a key yields none. The private Char constants name the control and quote
''' characters, so the initializer of the single public array can list each row inline. Control,
''' space and keypad rows repeat one character across all eight columns. Letter rows switch between
''' lower and upper case, and digit and punctuation rows switch between a plain and a shifted
''' symbol. Reading it is plain two-index array access. The array is module-wide shared state:
''' ReadOnly fixes only the reference, and an element written by one caller is seen by every other.
''' </summary>
Public Module _console_key_info_mapping
    ''' <summary>
    ''' Chr(0) fills every row and column with no mapped character, such as rows 0 to 7, row 10, row
    ''' 108 and the long run between 112 and 185. No mapped row uses Chr(0) in any column, so a
    ''' result equal to this value always means the key has no character here.
    ''' </summary>
    Private Const nil As Char = Chr(0)
    ''' <summary>
    ''' Chr(9), horizontal tab, fills all eight columns of row 9. That position matches
    ''' System.ConsoleKey.Tab, so the column index never changes the result for this row.
    ''' </summary>
    Private Const tab As Char = Chr(9)
    ''' <summary>
    ''' Chr(32), the space character, fills all eight columns of row 32. That position matches
    ''' System.ConsoleKey.Spacebar, so the result is a space whatever the column.
    ''' </summary>
    Private Const blk As Char = Chr(32)
    ''' <summary>
    ''' Chr(34), the double quote, appears only in columns 3, 5, 6 and 7 of row 222, beside the
    ''' apostrophe in the other columns. Naming it avoids the doubled-quote literal that a Visual
    ''' Basic string needs to hold a single double quote.
    ''' </summary>
    Private Const qut As Char = Chr(34)
    ''' <summary>
    ''' Chr(39), the apostrophe. Row 222 writes the apostrophe as the literal "'" instead, since a
    ''' single quote needs no escaping inside a Visual Basic string literal.
    ''' </summary>
    Private Const sqt As Char = Chr(39)
    ''' <summary>
    ''' Chr(13) is a carriage return, not a line feed, and fills all eight columns of row 13, the
    ''' position of System.ConsoleKey.Enter. A lookup for Enter therefore yields CR alone, never a
    ''' CR LF pair.
    ''' </summary>
    Private Const ent As Char = Chr(13)
    ''' <summary>
    ''' Chr(8), backspace, fills all eight columns of row 8, the position of
    ''' System.ConsoleKey.Backspace. The result is the control character itself, not an edit of any
    ''' text.
    ''' </summary>
    Private Const bck As Char = Chr(8)
    ''' <summary>
    ''' Chr(27), escape, fills all eight columns of row 27, the position of
    ''' System.ConsoleKey.Escape, so every column yields the same control character.
    ''' </summary>
    Private Const esc As Char = Chr(27)
    ''' <summary>
    ''' Rows start at 0 and sit at System.ConsoleKey numeric values: D0 to D9 at 48 to 57, A to Z at
    ''' 65 to 90, NumPad0 to NumPad9 at 96 to 105, Multiply to Divide at 106 to 111 with Separator
    ''' left Chr(0), OEM keys at 186 to 192, 219 to 222 and 226. Columns run 0 to 7. Letters are
    ''' upper case in columns 1, 3, 4 and 6, so (65, 4) is "A" and (65, 5) is "a". Digit and OEM
    ''' rows shift in columns 3, 5, 6 and 7, so (49, 3) is "!" and (49, 4) is "1". Out-of-range
    ''' indexes throw IndexOutOfRangeException.
    ''' </summary>
    Public ReadOnly console_key_info_mapping(,) As Char = {{nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {bck, bck, bck, bck, bck, bck, bck, bck}, _
                                                           {tab, tab, tab, tab, tab, tab, tab, tab}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {ent, ent, ent, ent, ent, ent, ent, ent}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {esc, esc, esc, esc, esc, esc, esc, esc}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {blk, blk, blk, blk, blk, blk, blk, blk}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {"0", "0", "0", ")", "0", ")", ")", ")"}, _
                                                           {"1", "1", "1", "!", "1", "!", "!", "!"}, _
                                                           {"2", "2", "2", "@", "2", "@", "@", "@"}, _
                                                           {"3", "3", "3", "#", "3", "#", "#", "#"}, _
                                                           {"4", "4", "4", "$", "4", "$", "$", "$"}, _
                                                           {"5", "5", "5", "%", "5", "%", "%", "%"}, _
                                                           {"6", "6", "6", "^", "6", "^", "^", "^"}, _
                                                           {"7", "7", "7", "&", "7", "&", "&", "&"}, _
                                                           {"8", "8", "8", "*", "8", "*", "*", "*"}, _
                                                           {"9", "9", "9", "(", "9", "(", "(", "("}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {"a", "A", "a", "A", "A", "a", "A", "a"}, _
                                                           {"b", "B", "b", "B", "B", "b", "B", "b"}, _
                                                           {"c", "C", "c", "C", "C", "c", "C", "c"}, _
                                                           {"d", "D", "d", "D", "D", "d", "D", "d"}, _
                                                           {"e", "E", "e", "E", "E", "e", "E", "e"}, _
                                                           {"f", "F", "f", "F", "F", "f", "F", "f"}, _
                                                           {"g", "G", "g", "G", "G", "g", "G", "g"}, _
                                                           {"h", "H", "h", "H", "H", "h", "H", "h"}, _
                                                           {"i", "I", "i", "I", "I", "i", "I", "i"}, _
                                                           {"j", "J", "j", "J", "J", "j", "J", "j"}, _
                                                           {"k", "K", "k", "K", "K", "k", "K", "k"}, _
                                                           {"l", "L", "l", "L", "L", "l", "L", "l"}, _
                                                           {"m", "M", "m", "M", "M", "m", "M", "m"}, _
                                                           {"n", "N", "n", "N", "N", "n", "N", "n"}, _
                                                           {"o", "O", "o", "O", "O", "o", "O", "o"}, _
                                                           {"p", "P", "p", "P", "P", "p", "P", "p"}, _
                                                           {"q", "Q", "q", "Q", "Q", "q", "Q", "q"}, _
                                                           {"r", "R", "r", "R", "R", "r", "R", "r"}, _
                                                           {"s", "S", "s", "S", "S", "s", "S", "s"}, _
                                                           {"t", "T", "t", "T", "T", "t", "T", "t"}, _
                                                           {"u", "U", "u", "U", "U", "u", "U", "u"}, _
                                                           {"v", "V", "v", "V", "V", "v", "V", "v"}, _
                                                           {"w", "W", "w", "W", "W", "w", "W", "w"}, _
                                                           {"x", "X", "x", "X", "X", "x", "X", "x"}, _
                                                           {"y", "Y", "y", "Y", "Y", "y", "Y", "y"}, _
                                                           {"z", "Z", "z", "Z", "Z", "z", "Z", "z"}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {"0", "0", "0", "0", "0", "0", "0", "0"}, _
                                                           {"1", "1", "1", "1", "1", "1", "1", "1"}, _
                                                           {"2", "2", "2", "2", "2", "2", "2", "2"}, _
                                                           {"3", "3", "3", "3", "3", "3", "3", "3"}, _
                                                           {"4", "4", "4", "4", "4", "4", "4", "4"}, _
                                                           {"5", "5", "5", "5", "5", "5", "5", "5"}, _
                                                           {"6", "6", "6", "6", "6", "6", "6", "6"}, _
                                                           {"7", "7", "7", "7", "7", "7", "7", "7"}, _
                                                           {"8", "8", "8", "8", "8", "8", "8", "8"}, _
                                                           {"9", "9", "9", "9", "9", "9", "9", "9"}, _
                                                           {"*", "*", "*", "*", "*", "*", "*", "*"}, _
                                                           {"+", "+", "+", "+", "+", "+", "+", "+"}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {"-", "-", "-", "-", "-", "-", "-", "-"}, _
                                                           {".", ".", ".", ".", ".", ".", ".", "."}, _
                                                           {"/", "/", "/", "/", "/", "/", "/", "/"}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {";", ";", ";", ":", ";", ":", ":", ":"}, _
                                                           {"=", "=", "=", "+", "=", "+", "+", "+"}, _
                                                           {",", ",", ",", "<", ",", "<", "<", "<"}, _
                                                           {"-", "-", "-", "_", "-", "_", "_", "_"}, _
                                                           {".", ".", ".", ">", ".", ">", ">", ">"}, _
                                                           {"/", "/", "/", "?", "/", "?", "?", "?"}, _
                                                           {"`", "`", "`", "~", "`", "~", "~", "~"}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {"[", "[", "[", "{", "[", "{", "{", "{"}, _
                                                           {"\", "\", "\", "|", "\", "|", "|", "|"}, _
                                                           {"]", "]", "]", "}", "]", "}", "}", "}"}, _
                                                           {"'", "'", "'", qut, "'", qut, qut, qut}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {"<", "<", "<", ">", "<", ">", ">", ">"}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}, _
                                                           {nil, nil, nil, nil, nil, nil, nil, nil}}

End Module
