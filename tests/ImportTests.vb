''' <summary>
''' Tests for loading fonts into the shared main window. FENVALIN, TDFX, ATEF and Figlet files,
''' plain or inside a dropped zip, are written to fresh folders and passed to oMain.LoadFiles or the
''' drop handler. Each test then checks the resulting Fonts list and grid. The constructor empties
''' Fonts and sets DefaultExists to "d" because every test in the "MainWindow" collection shares
''' oMain and oSett, and xUnit runs a collection's tests one after another. One test also calls
''' BinFileReader and BinFunctions directly, and the last checks that files with wrong content add
''' nothing.
''' </summary>
<Collection("MainWindow")>
Public Class ImportTests
    Public Sub New(ByVal fixture As MainWindowFixture)
        ClearFonts()
        oSett.DefaultExists = "d"
    End Sub

    <Fact>
    Public Sub FenvalinFileLoadsEveryFontWithItsCells()
        ' Both fonts go into one file, so a single load must add two entries in file order.
        Dim sFile As String = WriteFenvalin(Path.Combine(NewFolder(), "two.FENVALIN"), MakeFont("Reddy", eFontType.Color), MakeFont("Blocky", eFontType.Block))
        oMain.LoadFiles({sFile})
        Assert.Equal({"Reddy", "Blocky"}, Fonts.Select(Function(f) f.Title).ToArray())
        Assert.Equal(eFontType.Block, Fonts(1).Type)
        Assert.Equal(1, Fonts(0).Tabs)
        ' As the Figlet test shows, Chars(32) holds the glyph drawn for code 65, and CharData is
        ' indexed column first, then row, from 1.
        Assert.Equal(219, CInt(Fonts(0).Chars(32).CharData(2, 2).Character))
        Assert.Equal(eColor.LightRed, Fonts(0).Chars(32).CharData(2, 2).ForeColor)
        Assert.Equal(eColor.Blue, Fonts(0).Chars(32).CharData(2, 2).BackColor)
        ' The grid is expected to hold one row per loaded font.
        Assert.Equal(2, oMain.grdFonts.Rows.Count)

        ' The reader's and converters' helpers that no import reaches yet.
        Dim sBin As String = Path.Combine(NewFolder(), "b.bin")
        File.WriteAllBytes(sBin, {1, 2, 3, &H80, &H80, 3, 2, 1, 0, 1, 0, &HFE, &HFF, &H21, 0, 0, 0, &H41, &H42})
        Dim oRd As New BinFileReader(sBin)
        oRd.ReadFile()
        ' Reads advance through the buffer, so ReadDWordRev starts where ReadDWord stopped, and
        ' both are expected to give one value.
        Assert.Equal(&H80030201UI, oRd.ReadDWord())
        Assert.Equal(&H80030201UI, oRd.ReadDWordRev())
        ' The string reads run on a task with a five-second wait, so a read that never finds its
        ' end fails the test instead of hanging it.
        Dim tRead = Threading.Tasks.Task.Run(Function() oRd.ReadString(1) & "|" & oRd.ReadString() & "|" & oRd.ReadString())
        Assert.True(tRead.Wait(5000))
        Assert.Equal("|" & ChrW(&HFF21) & "|AB", tRead.Result)
        ' SetPosition(0) rewinds, so ReadUInt32 reads the first four bytes again and must agree
        ' with the first ReadDWord.
        oRd.SetPosition(0)
        Assert.Equal(&H80030201L, oRd.ReadUInt32())

        Assert.Equal(&H1000080, BinFunctions.ByteSwapLong(&H80000001))
        Assert.Equal(&H8001S, BinFunctions.ByteSwapWord(&H180S))
        ' Two 3-by-2 arrays merged along the second dimension give 2 + 2 = 4 columns.
        Assert.Equal(4, CType(BinFunctions.StringMerge2DimArrays(New String(2, 1) {}, New String(2, 1) {}), String(,)).GetLength(1))
        Dim bAll(249) As Byte
        ' The return value is the count read: all 250 bytes of the 250-byte stream, which exactly
        ' fills bAll.
        Assert.Equal(250, BinFunctions.ReadAllBytesFromStream(New MemoryStream(New Byte(249) {}), bAll))
    End Sub

    <Fact>
    Public Sub DuplicateTitlesFollowTheDefaultExistsSetting()
        Dim sFile As String = WriteFenvalin(Path.Combine(NewFolder(), "one.FENVALIN"), MakeFont("Twin", eFontType.Color))
        oMain.LoadFiles({sFile})
        oSett.DefaultExists = "r"
        oMain.LoadFiles({sFile})
        oSett.DefaultExists = "s"
        oMain.LoadFiles({sFile})
        oSett.DefaultExists = "d"
        oMain.LoadFiles({sFile})
        ' Only the first load meets no duplicate. The "r" load is expected to add a renamed
        ' "Twin2", and the "s" and "d" loads together one more plain "Twin", so four loads give
        ' three fonts.
        Assert.Equal({"Twin", "Twin2", "Twin"}, Fonts.Select(Function(f) f.Title).ToArray())
        oSett.DefaultExists = "o"
        ' The lower-case "twin" still counts as the existing title. So "o" overwrites the first
        ' font in place: its type becomes Block and the count stays at 3.
        WriteFenvalin(sFile, MakeFont("twin", eFontType.Block))
        oMain.LoadFiles({sFile})
        Assert.Equal(eFontType.Block, Fonts(0).Type)
        Assert.Equal(3, Fonts.Count)
    End Sub

    <Fact>
    Public Sub TdfxCollectionLoadsBackWhatWasSaved()
        Dim sFile As String = Path.Combine(NewFolder(), "coll.TDFX")
        ' The progress counters on oMain are primed for the two fonts before saving, as the list's
        ' own save counts up procedCount.
        oMain.toProcCount = 2
        oMain.procedCount = 0
        FileSystem.SaveFontsCollection(New List(Of FENVALINFont) From {MakeFont("Alpha", eFontType.Color), MakeFont("Beta", eFontType.Block)}, sFile)
        oMain.LoadFiles({sFile})
        Assert.Equal({"Alpha", "Beta"}, Fonts.Select(Function(f) f.Title).ToArray())
        Assert.Equal(eColor.LightRed, Fonts(0).Chars(32).CharData(1, 1).ForeColor)
    End Sub

    <Fact>
    Public Sub AtefFileRoundTripsThroughXml()
        Dim sFile As String = Path.Combine(NewFolder(), "one.ATEF")
        Dim oAte As New ATEFont(MakeFont("Xml", eFontType.Color))
        oAte.WriteFontFile(sFile)
        oMain.LoadFiles({sFile})
        Assert.Equal("Xml", Fonts.Single().Title)
        Dim cA As chardef = Fonts(0).Chars(32)
        Assert.Equal(2, CInt(cA.MaxWidth))
        Assert.Equal(219, CInt(cA.CharData(2, 2).Character))
        Assert.Equal(eColor.Blue, cA.CharData(2, 2).BackColor)
        Assert.Equal(65535, Fonts(0).Chars(1).Offset)
    End Sub

    ''' <summary>
    ''' Figlet header: signature flf2a with hardblank $, height 2, baseline 2, maximum line length
    ''' 4, old layout 0 and one comment line, which follows.
    ''' </summary>
    Private Const FLF As String = "flf2a$ 2 2 4 0 1" & vbLf & "comment" & vbLf

    ''' <summary>
    ''' A Figlet font with two lines a glyph, where only "A" (code 65) is drawn.
    ''' </summary>
    Private Function FigletText() As String
        Dim sb As New System.Text.StringBuilder(FLF)
        ' Codes 32 to 127 are the 96 glyphs a Figlet font gives in order. Each glyph here is two
        ' lines ending in @, the last in @@.
        For i As Integer = 32 To 127
            If i = 65 Then
                ' In the "A" glyph the $ is the hardblank at the start of row 2, so "|" sits at
                ' column 3 of that row.
                sb.Append("/\@" & vbLf & "$ |@@" & vbLf)
            Else
                sb.Append(" @" & vbLf & " @@" & vbLf)
            End If
        Next
        Return sb.ToString
    End Function

    <Fact>
    Public Sub FigletFontsLoadPlainAndZipped()
        Dim sDir As String = NewFolder()
        File.WriteAllText(Path.Combine(sDir, "small.flf"), FigletText())
        oMain.LoadFiles({Path.Combine(sDir, "small.flf")})
        Dim fnt As FENVALINFont = Fonts.Single()
        ' The title comes from the file name without its extension, and a Figlet font loads as
        ' Block.
        Assert.Equal("small", fnt.Title)
        Assert.Equal(eFontType.Block, fnt.Type)
        Assert.Equal(AscW("/"c), CInt(fnt.Chars(32).CharData(1, 1).Character))
        ' "/" is at (1,1) and "|" at (3,2) of the "A" glyph, which lands in Chars(32).
        Assert.Equal(AscW("|"c), CInt(fnt.Chars(32).CharData(3, 2).Character))

        ClearFonts()
        Dim sZip As String = Path.Combine(NewFolder(), "zipped.zip")
        ' The zip holds the folder's small.flf. Once dropped, the font takes the zip's name rather
        ' than the inner file's.
        System.IO.Compression.ZipFile.CreateFromDirectory(sDir, sZip)
        ' Dropped on the list, as a file manager would: a copy, which the list accepts.
        Dim eDrop As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {sZip}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        ' DragOver runs first, as in a real drop, and it is what sets eDrop.Effect.
        Invoke(oMain, "grdFonts_DragOver", oMain.grdFonts, eDrop)
        Assert.Equal(DragDropEffects.Copy, eDrop.Effect)
        oMain.Me_DragDrop(oMain.grdFonts, eDrop)
        Assert.Equal("zipped", Fonts.Single().Title)
        Assert.Equal(AscW("\"c), CInt(Fonts(0).Chars(32).CharData(2, 1).Character))

        ' A glyph with fewer rows than its height fails the conversion rather than giving a part.
        Dim oBad As New AnsiFont
        oBad.Characters(32).Defined = True
        oBad.Characters(32).MaxWidth = 2
        oBad.Characters(32).MaxHeight = 2
        Assert.ThrowsAny(Of Exception)(Function() New FENVALINFont(oBad))
    End Sub

    <Fact>
    Public Sub AFileThatIsNotAFontAddsNothing()
        Dim sDir As String = NewFolder()
        ' Each file has a font extension but wrong content: plain text, an XML element of the
        ' wrong kind, and 201 zero bytes. Loading the whole folder must leave Fonts empty.
        File.WriteAllText(Path.Combine(sDir, "bad.FENVALIN"), "this is not a TheDraw font file at all")
        File.WriteAllText(Path.Combine(sDir, "bad.ATEF"), "<nothing/>")
        File.WriteAllBytes(Path.Combine(sDir, "bad.TDFX"), New Byte(200) {})
        oMain.LoadFiles(Directory.GetFiles(sDir))
        Assert.Empty(Fonts)
    End Sub
End Class
