''' <summary>
''' One text-mode screen cell: the CP437 code and its attributes. A cell made with New() is a
''' blank space, gray on black, and isInit tells that nothing has been written into it.
''' </summary>
<Serializable()>
Public Class ScreenChar
    Public Property DosChar As Byte = 32
    Public Property ForeColor As Integer = 7
    Public Property BackColor As Integer = 0
    ''' <summary>
    ''' 0 or 8, added to ForeColor to give the bright colours 8 to 15.
    ''' </summary>
    Public Property Bold As Integer = 0
    Public Property Blink As Boolean = False
    Public Property Reversed As Boolean = False
    Public Property isInit As Boolean = False

    Public Sub New()
    End Sub
    Public Sub New(ByVal code As Integer)
        _DosChar = CByte(code)
        _isInit = True
    End Sub
    Public Sub New(ByVal code As Integer, ByVal fore As Integer, ByVal back As Integer, ByVal bBlink As Boolean, ByVal bReversed As Boolean)
        MyClass.New(code)
        _ForeColor = fore
        _BackColor = back
        _Blink = bBlink
        _Reversed = bReversed
    End Sub
    ''' <summary>
    ''' Copies every field of another cell into this one.
    ''' </summary>
    Public Sub Clone(ByVal other As ScreenChar)
        _DosChar = other.DosChar
        _ForeColor = other.ForeColor
        _BackColor = other.BackColor
        _Bold = other.Bold
        _Blink = other.Blink
        _Reversed = other.Reversed
        _isInit = other.isInit
    End Sub
End Class
