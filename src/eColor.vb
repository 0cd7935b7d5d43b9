''' <summary>
''' The 16 text-mode colours in attribute order, so a value is also its palette index.
''' </summary>
Public Enum eColor
    Black = 0
    Blue = 1
    Green = 2
    Cyan = 3
    Red = 4
    Magenta = 5
    Brown = 6
    Gray = 7
    DarkGray = 8
    LightBlue = 9
    LightGreen = 10
    LightCyan = 11
    LightRed = 12
    LightMagenta = 13
    Yellow = 14
    White = 15
End Enum
