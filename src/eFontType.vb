''' <summary>
''' The font type byte of a TheDraw font header; the values are the ones stored in the file.
''' </summary>
Public Enum eFontType
    Outline = 0
    Block = 1
    Color = 2
End Enum
