''' <summary>
''' Round-trips a two-glyph colour font through the exporters of the shared main window. The font is
''' written as a fonts file and reloaded, saved in five image formats and read back, and saved as
''' .ans, .pcb, .avt and plain text, which are compared byte for byte.
''' </summary>
<Collection("MainWindow")>
Public Class ExportTests
    ''' <summary>
    ''' Each test starts with an empty font list, and bForceOverwrite lets the second write to
    ''' exp.FENVALIN replace the file.
    ''' </summary>
    Public Sub New(ByVal fixture As MainWindowFixture)
        ClearFonts()
        oSett.DefaultPreview = "f"
        oSett.DefaultExists = "d"
        Globals.bForceOverwrite = True
    End Sub

    ''' <summary>
    ''' Prepares the screen as btnExport_Click does before it writes a file.
    ''' </summary>
    Private Function Prepare() As FENVALINFont
        Dim fnt As FENVALINFont = MakeFont("Exp", eFontType.Color)
        ' 8x16 cells across 640 pixels give the 80 columns that the image width check expects.
        MediaFiles.DetermineImageHeight(fnt, 8, 16, 640)
        MediaFiles.ScreenFromFont(fnt)
        Return fnt
    End Function

    <Fact>
    Public Sub FontAndImageExportsReadBack()
        Dim fnt As FENVALINFont = Prepare()
        Dim sDir As String = NewFolder()
        Dim sFont As String = Path.Combine(sDir, "exp.FENVALIN")
        Dim outVal As String() = FileSystem.WriteFile(sFont, BinFunctions.MergeByteArrays(FENVALINFileHead, FontFile.PrepareFontOutput(fnt)), True, 0, False, True)
        Assert.Equal("0", outVal(0))
        oMain.LoadFiles({sFont})
        Assert.Equal(219, CInt(Fonts.Single().Chars(32).CharData(2, 1).Character))

        For Each sExt As String In {"png", "bmp", "gif", "jpg", "tif"}
            Dim sImage As String = Path.Combine(sDir, "exp." & sExt)
            outVal = FileSystem.WriteFile(sImage, MediaFiles.ScreenToBitmap(False, False), True, 0, False, True)
            ' WriteFile puts "0" first on success, and its third element is the message shown on
            ' failure.
            Assert.True(outVal(0) = "0", sExt & ": " & outVal(2))
            Using img As New Bitmap(sImage)
                Assert.Equal(640, img.Width)
                ' Pixel (20,20) lies in cell column 3, row 2, inside the light-red "A"; the loose
                ' R > 200 lets lossy JPEG pass.
                Assert.True(img.GetPixel(20, 20).R > 200, sExt)
            End Using
        Next
        ' An export over an existing file overwrites it when forced, as the Export button does.
        Assert.Equal("1", FileSystem.WriteFile(sFont, New Byte() {1}, True, 0, False, True)(0))
        Assert.Equal(1L, New FileInfo(sFont).Length)
    End Sub

    <Fact>
    Public Sub TextExportsCarryTheCharactersAndColours()
        Prepare()
        Dim sDir As String = NewFolder()
        MediaFiles.OutputANS(Path.Combine(sDir, "e.ans"))
        Dim bAns As Byte() = File.ReadAllBytes(Path.Combine(sDir, "e.ans"))
        ' Code page 28591 maps each byte to the character with the same number, so ChrW(220) finds
        ' byte 220.
        Dim sAns As String = System.Text.Encoding.GetEncoding(28591).GetString(bAns)
        Assert.Contains(CStr(ChrW(220)), sAns)
        Assert.Contains(ChrW(27) & "[", sAns)
        Assert.Contains("44", sAns)

        MediaFiles.OutputPCB(Path.Combine(sDir, "e.pcb"))
        Dim sPcb As String = System.Text.Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(Path.Combine(sDir, "e.pcb")))
        Assert.StartsWith("@X07@X1C" & ChrW(220), sPcb)

        Dim bAsc As Byte() = MediaFiles.ANSIScreenToASCIIByteArray()
        ' Row 1 holds "!" (220), the spacing cell and the top of "A"; row 2 has blanks where "!"
        ' has no lower row.
        Assert.Equal(New Byte() {220, 32, 219, 219, 13, 10, 32, 32, 219, 219, 13, 10}, bAsc.Take(12).ToArray())

        ' A row ending in a colour change keeps that code and character, and the next row sets
        ' its colour again.
        Screen(4, 1).ForeColor = 2
        MediaFiles.OutputPCB(Path.Combine(sDir, "e.pcb"))
        sPcb = System.Text.Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(Path.Combine(sDir, "e.pcb")))
        ' Screen(4,1) is the right half of the top of "A", so only that cell switches from @X1C to
        ' @X1A.
        Assert.StartsWith("@X07@X1C" & ChrW(220) & "@X07 @X1C" & ChrW(219) & "@X1A" & ChrW(219) & vbCrLf & "@X07  @X1C", sPcb)
        MediaFiles.OutputAVT(Path.Combine(sDir, "e.avt"))
        ' Each colour change is 22, 1 and an attribute byte; 28, 7 and 26 are &H1C, &H07 and &H1A,
        ' the same codes as in the PCB file.
        Assert.Equal(New Byte() {22, 1, 28, 220, 22, 1, 7, 32, 22, 1, 28, 219, 22, 1, 26, 219, 13, 10, 22, 1, 7}, File.ReadAllBytes(Path.Combine(sDir, "e.avt")).Take(21).ToArray())
    End Sub
End Class
