Public Enum eAnsiFontTypes
    ''' <summary>
    ''' Every cell carries its own colours.
    ''' </summary>
    AnsiFont = 0
    ''' <summary>
    ''' Plain characters without colours.
    ''' </summary>
    AsciiFont = 1
End Enum

Public Enum eLetterCase
    UpperCase = 0
    LowerCase = 1
End Enum

''' <summary>
''' A font held as rows of screen cells, the form Figlet and TheDraw fonts are read into before
''' they become a FENVALINFont. Characters(0) is "!" (33) and Characters(94) is code 127.
''' </summary>
<Serializable()>
Public Class AnsiFont
    Public Property Name As String = ""
    ''' <summary>
    ''' The key of the font in an AnsiFonts index; a new unique key when none is given.
    ''' </summary>
    Public Property ID As String = ""
    Public Property LetterSpacing As Integer = 0
    Public Property FontType As eAnsiFontTypes = eAnsiFontTypes.AnsiFont
    ''' <summary>
    ''' With UpperEQLower the letters of the other case share the glyphs of the AllCase letters.
    ''' </summary>
    Public Property AllCase As eLetterCase = eLetterCase.UpperCase
    Public Property UpperEQLower As Boolean = False
    Public Property PreviewInvalid As Boolean = False
    Public Property Characters As AnsiChar() = New AnsiChar(94) {}

    Public Sub New()
        MyClass.New("", "", eAnsiFontTypes.AnsiFont)
    End Sub
    Public Sub New(ByVal sName As String, ByVal sID As String, ByVal tType As eAnsiFontTypes)
        _Name = sName
        _ID = If(sID = "", Guid.NewGuid.ToString, sID)
        _FontType = tType
        For i As Integer = 0 To _Characters.Length - 1
            _Characters(i) = New AnsiChar
        Next
    End Sub

    ''' <summary>
    ''' Finds, for every row of every defined character, the first and last column that shows
    ''' something (not blank, space or hard blank); a row without any gets (-1, -1).
    ''' </summary>
    Public Sub ReCalcSmushingPoints()
        For Each oChar As AnsiChar In _Characters
            oChar.SmushPoints.Clear()
            If oChar.Defined And oChar.CharData IsNot Nothing Then
                For Each aRow As ScreenChar() In oChar.CharData
                    Dim oPoint As New SmushPoint
                    For x As Integer = 0 To Math.Min(oChar.MaxWidth, aRow.Length) - 1
                        If aRow(x) IsNot Nothing AndAlso aRow(x).DosChar <> 0 AndAlso aRow(x).DosChar <> 32 Then
                            If oPoint.near = -1 Then oPoint.near = x
                            oPoint.far = x
                        End If
                    Next
                    oChar.SmushPoints.Add(oPoint)
                Next
            End If
        Next
    End Sub
End Class

''' <summary>
''' One character of an AnsiFont: CharData is an ArrayList of rows, each a ScreenChar array.
''' </summary>
<Serializable()>
Public Class AnsiChar
    Public Property Defined As Boolean = False
    Public Property MaxWidth As Integer = 0
    Public Property MaxHeight As Integer = 0
    Public Property CharData As ArrayList = New ArrayList
    Public Property SmushPoints As New List(Of SmushPoint)

    ''' <summary>
    ''' Makes height rows of width blank cells.
    ''' </summary>
    Public Sub Initialize(ByVal width As Integer, ByVal height As Integer)
        _CharData = New ArrayList(height)
        For y As Integer = 0 To height - 1
            Dim aRow(width - 1) As ScreenChar
            For x As Integer = 0 To width - 1
                aRow(x) = New ScreenChar
            Next
            _CharData.Add(aRow)
        Next
    End Sub
End Class
