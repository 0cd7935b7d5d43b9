''' <summary>
''' Declares five members valued 1 through 5, with Bc8 fixed at 1.
''' </summary>
Public Enum EnumBufChar
    Bc8 = 1
    Bc16
    Bc16BE
    Bc32
    Bc32BE
End Enum
