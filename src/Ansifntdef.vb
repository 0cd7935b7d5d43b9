Public Class Ansifntdef
    '====================================================================================================
    ' Purpose:	A DOS text-mode font (CP437) as the preview reads it
    '
    ' Notes:    FntBits(code) holds two hex digits per pixel row, top row first. Within a row byte
    '           bit x (BinFunctions.ExamineBit(b, x + 1)) is pixel x counted from the left, so the
    '           glyph rows, which keep the leftmost pixel in the most significant bit, are mirrored.
    '           The preview takes its colours from the palette indices, so the key colour and the
    '           background picture handed to New are not kept.
    '

#Region "Private"
    Private m_FntBits(255) As String
    Private m_FontSet As Boolean = False
#End Region

#Region "Constructors"
    ''' <summary>
    ''' An empty font: FontSet is False and every FntBits entry is Nothing.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Builds the 256 glyphs from raw rows of iHeight bytes each, glyph i at byte i * iHeight, and
    ''' sets FontSet. cKey and imgBack are the key colour and background picture of the text cells;
    ''' the preview does not use them.
    ''' </summary>
    Public Sub New(ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal cKey As Color, _
                   ByVal bGlyphs() As Byte, ByVal imgBack As Image)
        Dim sbRows As New System.Text.StringBuilder(iHeight * 2)
        Dim bRow As Byte
        Dim bMirror As Byte
        For iCode As Integer = 0 To 255
            sbRows.Length = 0
            For iRow As Integer = 0 To iHeight - 1
                bRow = bGlyphs(iCode * iHeight + iRow)
                ' Pixel x sits at bit 7 - x of the source row and goes to bit x.
                bMirror = 0
                For iBit As Integer = 0 To iWidth - 1
                    If (bRow And (&H80 >> iBit)) <> 0 Then bMirror = bMirror Or CByte(1 << iBit)
                Next
                sbRows.Append(bMirror.ToString("X2"))
            Next
            m_FntBits(iCode) = sbRows.ToString()
        Next
        m_FontSet = True
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' True once the glyphs have been built by the five-argument New.
    ''' </summary>
    Public ReadOnly Property FontSet As Boolean
        Get
            Return m_FontSet
        End Get
    End Property
    ''' <summary>
    ''' The rows of glyph iCode as hex, two digits a row: 32 characters for an 8x16 font, 16 for
    ''' an 8x8 font.
    ''' </summary>
    Public ReadOnly Property FntBits(ByVal iCode As Integer) As String
        Get
            Return m_FntBits(iCode)
        End Get
    End Property
#End Region

End Class
