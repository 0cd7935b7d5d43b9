' Holds a text-mode font of 94 glyph slots for characters 33 through 126, builds one from an
' AnsiFont, and lets it be written as XML or SOAP. FENVALINFont owns the slot array of chardef
' objects. Each chardef keeps a glyph's size, a running data offset (65535 marks an undefined
' slot) and a two-dimensional grid of CharDataChar cells, each with a code byte and two colours.
' XmlSerializer cannot write two-dimensional arrays, so chardef also exposes its grid as an array
' of ArrayOf columns for XML, while SOAP uses the grid directly. The AnsiFont constructor assigns
' offsets in slot order, so each glyph's offset depends on every defined glyph before it.
Imports System.Xml.Serialization
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.ComponentModel

<Serializable(), XmlRoot("FENVALIN", Namespace:="FONTDEF")>
Public Class FENVALINFont
    ''' <summary>
    ''' Slot i holds the glyph for Chr(i + 33), so indexes 0 to 93 cover "!" through "~".
    ''' </summary>
    <XmlIgnore(), SoapIgnore()>
    Private m_Chars(93) As chardef
    <XmlIgnore(), SoapIgnore()>
    Private m_Title As String = ""
    <XmlIgnore(), SoapIgnore()>
    Private m_Tabs As Integer = 0
    <XmlIgnore(), SoapIgnore()>
    Private m_Type As eFontType = eFontType.Color
    ''' <summary>
    ''' The four range values below are only stored and serialised here; nothing in this class reads
    ''' them or sets them beyond their defaults.
    ''' </summary>
    <XmlElement("HS")>
    <SoapAttribute("HS")>
    Public Property HdrStart As Long = 0
    <SoapAttribute("HE")>
    <XmlElement("HE")>
    Public Property HdrEnd As Long = 0
    <SoapAttribute("DS")>
    <XmlElement("DS")>
    Public Property DataStart As Long = 0
    <SoapAttribute("DE")>
    <XmlElement("DE")>
    Public Property DataEnd As Long = 0
    ''' <summary>
    ''' The result always has one character per slot, with a fixed placeholder for undefined slots,
    ''' so position i in the string matches slot i. The loop needs Chars to hold at least 94
    ''' entries.
    ''' </summary>
    <SoapIgnore(), XmlIgnore()>
    Public ReadOnly Property UsedChars() As String
        Get
            Dim c As String = ""
            For i As Integer = 0 To 93
                If m_Chars(i).Offset <> 65535 Then
                    c = c + m_Chars(i).Character
                Else
                    c += Chr(183)
                End If
            Next
            Return c
        End Get
    End Property
    ''' <summary>
    ''' The setter takes any array as given; UsedChars and the AnsiFont constructor still index
    ''' slots 0 to 93.
    ''' </summary>
    <XmlElement("CHRS")>
    <SoapElement("CHRS")>
    Public Property Chars As chardef()
        Get
            Return m_Chars
        End Get
        Set(val As chardef())
            m_Chars = val
        End Set
    End Property
    <XmlAttribute("TIT")>
    <SoapAttribute("TIT")>
    Public Property Title As String
        Get
            Return m_Title
        End Get
        Set(val As String)
            m_Title = val
        End Set
    End Property
    <XmlElement("TB")>
    <SoapAttribute("TB")>
    Public Property Tabs As Integer
        Get
            Return m_Tabs
        End Get
        Set(val As Integer)
            m_Tabs = val
        End Set
    End Property
    <XmlElement("TYP")>
    <SoapAttribute("TYP")>
    Public Property Type As eFontType
        Get
            Return m_Type
        End Get
        Set(val As eFontType)
            m_Type = val
        End Set
    End Property
    ''' <summary>
    ''' Excluded from both serialisers; any type value other than the three listed yields Nothing.
    ''' </summary>
    <XmlIgnore(), SoapIgnore()>
    Public ReadOnly Property TypeIcon As Bitmap
        Get
            Select Case m_Type
                Case eFontType.Block
                    Return My.Resources.block16x16b
                Case eFontType.Color
                    Return My.Resources.color16x16b
                Case eFontType.Outline
                    Return My.Resources.outlined16x16b
                Case Else
                    Return Nothing
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Leaves every slot undefined (offset 65535, zero size), so a font built by the first two
    ''' constructors has no glyphs until slots are filled.
    ''' </summary>
    Private Sub Init()
        For i As Integer = 0 To 93
            m_Chars(i) = New chardef(Chr(i + 33), 65535, 0, 0)
        Next
    End Sub
    Public Sub New()
        m_Title = ""
        m_Tabs = 0
        m_Type = eFontType.Color
        Init()
    End Sub
    Public Sub New(ByVal t As String, Optional ByVal tab As Integer = 0, Optional ByVal typ As eFontType = eFontType.Color)
        m_Title = t
        m_Tabs = tab
        m_Type = typ
        Init()
    End Sub
    ''' <summary>
    ''' Converts each defined AnsiFont glyph into a slot, clipping it to at most 30 columns by 12
    ''' rows and giving it the next free offset.
    ''' </summary>
    Public Sub New(fnt As AnsiFont)
        ' Any failure while reading the name, spacing or type is swallowed, and conversion of the
        ' glyphs still goes ahead.
        Try
            Init()
            m_Title = Microsoft.VisualBasic.Left(fnt.Name, 12)
            m_Tabs = fnt.LetterSpacing
            If fnt.FontType = eAnsiFontTypes.AsciiFont Then
                m_Type = eFontType.Block
            Else
                m_Type = eFontType.Color
            End If
        Catch ex As Exception

        End Try
        ' coff is the current glyph's offset, cnt counts the units it takes, and coff2 is where
        ' the next defined glyph will start.
        Dim cnt As Integer = 0
        Dim coff As Long = 0
        Dim coff2 As Long = 0
        Try
            For bcnt As Integer = 0 To 93
                ' When UpperEQLower is set, the mirrored half of the alphabet is skipped here and
                ' stays undefined until it is copied from the other half after the loop.
                If Not ((fnt.UpperEQLower) And ((fnt.AllCase = eLetterCase.UpperCase And bcnt >= 64 And bcnt <= 89) Or (fnt.AllCase = eLetterCase.LowerCase And bcnt >= 32 And bcnt <= 57))) Then
                    Me.Chars(bcnt).Character = Chr(bcnt + 33)
                    ' An undefined source glyph gets offset 65535 and leaves coff2 unchanged, so
                    ' it takes no space.
                    If fnt.Characters(bcnt).Defined Then
                        coff = coff2
                        cnt = 0
                        Dim cheight As Byte = 0
                        Dim cwidth As Byte = 0
                        Dim oloop As Byte = 0
                        Dim iloop As Byte = 0
                        Dim bDone As Boolean = False
                        Dim ix As Integer = 0
                        Dim iy As Integer = 0
                        Dim bAllInit As Boolean = True
                        cheight = fnt.Characters(bcnt).MaxHeight
                        cwidth = fnt.Characters(bcnt).MaxWidth

                        ' iloop counts leading columns, at most cwidth - 30 of them, whose cells
                        ' are all initialised; the copy below skips them. Example: width 34, with
                        ' columns 0 and 1 fully initialised and column 2 not, gives iloop 2, so
                        ' columns 2 to 31 are kept.
                        If cwidth > 30 Then
                            bDone = False
                            ' The body runs exactly once, because bDone is set before the Until
                            ' test. Exit For stops the count at the first column that has an
                            ' uninitialised cell.
                            Do
                                For ix = 0 To cwidth - 30 - 1
                                    bAllInit = True
                                    For iy = 0 To cheight - 1
                                        If fnt.Characters(bcnt).CharData(iy)(ix).isInit = False Then
                                            bAllInit = False
                                        End If
                                    Next
                                    If bAllInit = False Then
                                        Exit For
                                    Else
                                        iloop += 1
                                    End If

                                Next
                                bDone = True
                            Loop Until bDone
                            cwidth = 30
                        End If
                        ' Like the width step, oloop counts leading fully initialised rows, at
                        ' most cheight - 12. It checks columns 0 to cwidth - 1, after the width
                        ' has already been clipped.
                        If cheight > 12 Then
                            bDone = False
                            Do
                                For iy = 0 To cheight - 12 - 1
                                    bAllInit = True
                                    For ix = 0 To cwidth - 1
                                        If fnt.Characters(bcnt).CharData(iy)(ix).isInit = False Then
                                            bAllInit = False
                                        End If
                                    Next
                                    If bAllInit = False Then
                                        Exit For
                                    Else
                                        oloop += 1
                                    End If
                                Next
                                bDone = True
                            Loop Until bDone
                            cheight = 12
                        End If


                        ' The new chardef replaces the slot. ResizeData must run after MaxWidth
                        ' and ActualHeight are set, because it sizes the grid from them.
                        Me.Chars(bcnt) = New chardef(Chr(bcnt + 33), coff, cwidth, cheight)
                        Me.Chars(bcnt).ActualHeight = cheight
                        Me.Chars(bcnt).MaxHeight = cheight
                        Me.Chars(bcnt).MaxWidth = cwidth
                        Me.Chars(bcnt).Offset = coff
                        Me.Chars(bcnt).ResizeData()
                        ' The target grid is addressed from 1 in both axes and index 0 is left
                        ' unused. The source is zero-based and indexed row first, hence the "- 1"
                        ' and the added skip counts.
                        For y As Integer = 1 To Me.Chars(bcnt).MaxHeight()
                            For x As Integer = 1 To Me.Chars(bcnt).MaxWidth
                                Dim sc As ScreenChar = fnt.Characters(bcnt).CharData(y - 1 + oloop)(x - 1 + iloop)
                                Me.Chars(bcnt).CharData(x, y) = New CharDataChar
                                Me.Chars(bcnt).CharData(x, y).Character = 32
                                Me.Chars(bcnt).CharData(x, y).ForeColor = eColor.Gray
                                Me.Chars(bcnt).CharData(x, y).BackColor = eColor.Black
                                ' Codes 0 and 255 count as empty: the cell stays a gray-on-black
                                ' space and adds nothing to cnt.
                                If (sc.DosChar = 0) Or (sc.DosChar = 255) Then
                                Else
                                    Me.Chars(bcnt).CharData(x, y).Character = sc.DosChar
                                    cnt += 1
                                    ' Only colour fonts copy the cell colours, and each such cell
                                    ' counts one extra unit. Other types keep the default colours.
                                    If Me.Type = eFontType.Color Then
                                        Me.Chars(bcnt).CharData(x, y).ForeColor = sc.ForeColor
                                        Me.Chars(bcnt).CharData(x, y).BackColor = sc.BackColor
                                        cnt += 1
                                    End If
                                End If
                            Next
                            ' Each row adds one unit, and after the rows the glyph adds one more.
                            ' Example: a 2-by-2 colour glyph with 3 filled cells counts 3 × 2 + 2
                            ' + 1 = 9, so the next glyph starts at coff + 9.
                            cnt += 1
                        Next
                        cnt += 1
                        coff2 = coff + cnt
                    Else
                        Me.Chars(bcnt).Offset = 65535
                    End If
                End If
            Next
        Catch ex As Exception
            ' A glyph that cannot be converted fails the whole font, which the reader then skips.
            Throw
        End Try

        ' Slots 64 to 89 ("a" to "z") take the sizes, offset and cells of slots 32 to 57 ("A" to
        ' "Z"). CharData is an array, so both slots share one grid, and an edit to one shows in the
        ' other.
        If fnt.UpperEQLower And (fnt.AllCase = eLetterCase.UpperCase) Then
            For c As Integer = 64 To 89
                Me.Chars(c).Character = Chr(c + 33)
                Me.Chars(c).ActualHeight = Me.Chars(c - 32).ActualHeight
                Me.Chars(c).MaxHeight = Me.Chars(c - 32).MaxHeight
                Me.Chars(c).MaxWidth = Me.Chars(c - 32).MaxWidth
                Me.Chars(c).Offset = Me.Chars(c - 32).Offset
                Me.Chars(c).CharData = Me.Chars(c - 32).CharData
            Next
        End If
        ' This is the reverse of the copy above: slots 32 to 57 ("A" to "Z") take sizes, offset
        ' and the same grid object from slots 64 to 89.
        If fnt.UpperEQLower And (fnt.AllCase = eLetterCase.LowerCase) Then
            For c As Integer = 32 To 57
                Me.Chars(c).Character = Chr(c + 33)
                Me.Chars(c).ActualHeight = Me.Chars(c + 32).ActualHeight
                Me.Chars(c).MaxHeight = Me.Chars(c + 32).MaxHeight
                Me.Chars(c).MaxWidth = Me.Chars(c + 32).MaxWidth
                Me.Chars(c).Offset = Me.Chars(c + 32).Offset
                Me.Chars(c).CharData = Me.Chars(c + 32).CharData
            Next
        End If
    End Sub
End Class

<Serializable()>
<XmlType(TypeName:="CDF")>
Public Class chardef

    <XmlIgnore(), SoapIgnore()>
    Private m_Character As Char = ""
    <XmlIgnore(), SoapIgnore()>
    Private m_Offset As Integer = 65535
    <XmlIgnore(), SoapIgnore()>
    Private m_MaxWidth As Byte = 0
    <XmlIgnore(), SoapIgnore()>
    Private m_MaxHeight As Byte = 0
    <XmlIgnore(), SoapIgnore()>
    Private m_ActualHeight As Byte = 0
    <XmlIgnore(), SoapIgnore()>
    Private m_CharData As CharDataChar(,)
    ''' <summary>
    ''' Used by SOAP only. The grid is indexed (x, y), and the constructors size it (30, 12), giving
    ''' 31 by 13 cells that all start as Nothing.
    ''' </summary>
    <XmlIgnore(), SoapElement("CHRD")>
    Public Property CharData As CharDataChar(,)
        Get
            Return m_CharData
        End Get
        Set(v As CharDataChar(,))
            m_CharData = v
        End Set
    End Property
    ''' <summary>
    ''' The getter gives one ArrayOf per x index, each holding that column's y cells. For example, a
    ''' (2, 3) grid becomes 3 columns of 4 cells. A missing grid is written as one column holding a
    ''' single Nothing entry.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never), XmlElement("CHRD"), SoapIgnore(), Browsable(False)>
    Public Property CharDataXML As ArrayOf(Of CharDataChar)()
        Get
            Dim XML() As ArrayOf(Of CharDataChar)
            If m_CharData Is Nothing Then
                ReDim XML(0)
                XML(0) = New ArrayOf(Of CharDataChar)(0)
            Else
                ReDim XML(UBound(m_CharData, 1))
                For x As Integer = 0 To UBound(m_CharData, 1)
                    Dim XMLY(UBound(m_CharData, 2)) As CharDataChar
                    For y As Integer = 0 To UBound(m_CharData, 2)
                        XMLY(y) = m_CharData(x, y)
                    Next
                    ' Assigning a plain array here goes through ArrayOf's narrowing conversion,
                    ' which copies the column into a new ArrayOf.
                    XML(x) = XMLY
                Next
            End If
            Return XML
        End Get
        Set(v As ArrayOf(Of CharDataChar)())
            For ix As Integer = 0 To v.Length - 1
                If ix = 0 Then
                    ReDim m_CharData(v.Length - 1, v(ix).Length - 1)
                End If
                For iy As Integer = 0 To v(ix).Length - 1
                    m_CharData(ix, iy) = v(ix).DATA(iy)
                Next
            Next
        End Set
    End Property
    <Description("Character which is defined"),
     Browsable(True),
     Category("Content"),
     EditorBrowsable(EditorBrowsableState.Always),
     XmlAttribute("C"), SoapAttribute("C")>
    Public Property Character As Char
        Get
            Return m_Character
        End Get
        Set(val As Char)
            ' The value is written only when it differs, which ends the same as always assigning
            ' it.
            If m_Character.Equals(val) = False Then
                m_Character = val
            End If
        End Set
    End Property
    ''' <summary>
    ''' XmlSerializer and the property grid find the ShouldSerializeX and ResetX pairs by name. A
    ''' property left at its default is omitted from XML, and the constructor restores that default
    ''' on read. For example, an undefined slot writes no OFF attribute and still reads back as
    ''' 65535.
    ''' </summary>
    Public Function ShouldSerializeCharacter() As Boolean
        If m_Character = "" Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Sub ResetCharacter()
        Me.Character = ""
    End Sub
    <Description("Address Offset Where Character Data Start"),
     Browsable(True),
     Category("Content"),
     EditorBrowsable(EditorBrowsableState.Always),
     XmlAttribute("OFF"), SoapAttribute("OFF")>
    Public Property Offset As Integer
        Get
            Return m_Offset
        End Get
        Set(val As Integer)
            If m_Offset.Equals(val) = False Then
                m_Offset = val
            End If
        End Set
    End Property
    Public Function ShouldSerializeOffset() As Boolean
        If m_Offset = 65535 Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Sub ResetOffset()
        Me.Offset = 65535
    End Sub
    <Description("Maximum Display Width"),
     Browsable(True),
     Category("Content"),
     EditorBrowsable(EditorBrowsableState.Always),
     XmlAttribute("MW"), SoapAttribute("MW")>
    Public Property MaxWidth As Byte
        Get
            Return m_MaxWidth
        End Get
        Set(val As Byte)
            If m_MaxWidth.Equals(val) = False Then
                m_MaxWidth = val
            End If
        End Set
    End Property
    Public Function ShouldSerializeMaxWidth() As Boolean
        If m_MaxWidth = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Sub ResetMaxWidth()
        Me.MaxWidth = 0
    End Sub
    <Description("Maximum Display Height"),
     Browsable(True),
     Category("Content"),
     EditorBrowsable(EditorBrowsableState.Always),
     XmlAttribute("MH"), SoapAttribute("MH")>
    Public Property MaxHeight As Byte
        Get
            Return m_MaxHeight
        End Get
        Set(val As Byte)
            If m_MaxHeight.Equals(val) = False Then
                m_MaxHeight = val
            End If
        End Set
    End Property
    Public Function ShouldSerializeMaxHeight() As Boolean
        If m_MaxHeight = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Sub ResetMaxHeight()
        Me.MaxHeight = 0
    End Sub
    <Description("Actual Max Character Height"),
     Browsable(True),
     Category("Content"),
     EditorBrowsable(EditorBrowsableState.Always),
     XmlAttribute("AH"), SoapAttribute("AH")>
    Public Property ActualHeight As Byte
        Get
            Return m_ActualHeight
        End Get
        Set(val As Byte)
            If m_ActualHeight.Equals(val) = False Then
                m_ActualHeight = val
            End If
        End Set
    End Property
    Public Function ShouldSerializeActualHeight() As Boolean
        If m_ActualHeight = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Sub ResetActualHeight()
        Me.ActualHeight = 0
    End Sub
    Public Sub New()
        m_Character = ""
        m_MaxWidth = 0
        m_MaxHeight = 0
        m_ActualHeight = 0
        m_Offset = 65535
        ReDim m_CharData(30, 12)
    End Sub
    ''' <summary>
    ''' For a narrow glyph (width under 30), copies cells into a new (MaxWidth, ActualHeight) grid.
    ''' The bounds are inclusive, so width 5 and height 3 give 6 by 4 cells, and the old 31-by-13
    ''' grid needs ActualHeight at most 12. A full-width glyph only loses rows through ReDim
    ''' Preserve, which may change the last dimension. At width 30 and height 12 the grid stays
    ''' unchanged.
    ''' </summary>
    Public Sub ResizeData()
        If m_MaxWidth < 30 Then
            Dim aNewData(m_MaxWidth, m_ActualHeight) As CharDataChar
            For iy As Integer = 0 To m_ActualHeight
                For ix As Integer = 0 To m_MaxWidth
                    aNewData(ix, iy) = m_CharData(ix, iy)
                Next
            Next
            m_CharData = aNewData.Clone
            aNewData = Nothing
        ElseIf m_ActualHeight < 12 Then
            ReDim Preserve m_CharData(30, m_ActualHeight)
        End If
    End Sub
    ''' <summary>
    ''' ActualHeight starts equal to maxh. The grid is always reset to (30, 12) whatever size is
    ''' passed.
    ''' </summary>
    Public Sub New(c As Char, offs As Integer, Optional maxw As Byte = 0, Optional maxh As Byte = 0)
        m_Character = c
        m_Offset = offs
        m_MaxWidth = maxw
        m_MaxHeight = maxh
        m_ActualHeight = maxh
        ReDim m_CharData(30, 12)
    End Sub
End Class
<Serializable()>
<XmlType(TypeName:="CDC")>
Public Class CharDataChar
    ''' <summary>
    ''' SOAP writes the enum itself. XML ignores it and writes the integer through ForeColorInt
    ''' under the same name "F", and BackColor follows the same pattern.
    ''' </summary>
    <XmlIgnore(), SoapAttribute("F")>
    Public Property ForeColor As eColor = eColor.Gray
    <EditorBrowsable(EditorBrowsableState.Never), Browsable(False), XmlAttribute("F"), SoapIgnore()>
    Public Property ForeColorInt As Integer
        Get
            Return ForeColor
        End Get
        Set(value As Integer)
            ForeColor = value
        End Set
    End Property
    <XmlIgnore(), SoapAttribute("B")>
    Public Property BackColor As eColor = eColor.Black
    <EditorBrowsable(EditorBrowsableState.Never), Browsable(False), XmlAttribute("B"), SoapIgnore()>
    Public Property BackColorInt As Integer
        Get
            Return BackColor
        End Get
        Set(value As Integer)
            BackColor = value
        End Set
    End Property
    <XmlAttribute(AttributeName:="C"), SoapAttribute("C")>
    Public Property Character As Byte = 0
    Public Sub New()
        Character = 0
        ForeColor = eColor.Gray
        BackColor = eColor.Black

    End Sub
    Public Sub New(c As Byte, Optional ByVal FC As eColor = eColor.Gray, Optional ByVal BC As eColor = eColor.Black)
        ForeColor = FC
        BackColor = BC
        Character = c
    End Sub

End Class
'--- Hack of Arrays for XML Serialization and still TYPED!
<XmlType(TypeName:="AT")>
Public Class ArrayOf(Of T)
    ''' <summary>
    ''' Marked nullable, so empty grid cells are written as nil elements and read back as Nothing.
    ''' </summary>
    <XmlElement(ElementName:="D", IsNullable:=True)>
    Public DATA() As T
    ''' <summary>
    ''' Requires DATA to be set, since reading Length from Nothing throws.
    ''' </summary>
    Public ReadOnly Property Length As Integer
        Get
            Return DATA.Length
        End Get
    End Property
    ''' <summary>
    ''' VB's ReDim takes an upper bound, so this gives 13 elements.
    ''' </summary>
    Public Sub New()
        ReDim DATA(12)
    End Sub
    ''' <summary>
    ''' Size is the upper bound, so New(0) gives one element.
    ''' </summary>
    Public Sub New(Size As Integer)
        ReDim DATA(Size)
    End Sub
    Public Sub New(CDTA() As T)
        ReDim DATA(CDTA.Length - 1)
        Array.Copy(CDTA, DATA, CDTA.Length)
    End Sub
    Public Sub Resize(Size As Integer)
        ReDim Preserve DATA(Size)
    End Sub
    ''' <summary>
    ''' Both conversions copy the elements, so an ArrayOf and the array it came from or produced
    ''' never share storage.
    ''' </summary>
    Public Shared Narrowing Operator CType(C() As T) As ArrayOf(Of T)
        Return New ArrayOf(Of T)(C)
    End Operator
    Public Shared Widening Operator CType(A As ArrayOf(Of T)) As T()
        Dim o(A.Length - 1) As T
        Array.Copy(A.DATA, o, A.Length)
        Return o
    End Operator
End Class
