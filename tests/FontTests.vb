''' <summary>
''' Checks how ScreenFromFont and ScreenToBitmap lay fonts out on the preview screen. Colour fonts
''' keep their own colours, block fonts take the colours from the settings, and outline codes go
''' through the chosen style. The constructor resets the settings that the tests change.
''' </summary>
<Collection("MainWindow")>
Public Class PreviewTests
    Public Sub New(ByVal fixture As MainWindowFixture)
        ClearFonts()
        oSett.DefaultPreview = "f"
        oSett.DefaultDisplayMode = 25
        oSett.DefaultForeColor = 7
        oSett.DefaultBackColor = 0
    End Sub

    <Fact>
    Public Sub ColorFontIsDrawnInItsColoursWithBlankCellsBlack()
        Dim fnt As FENVALINFont = MakeFont("Pre", eFontType.Color)
        MediaFiles.DetermineImageHeight(fnt, 8, 16, 640)
        MediaFiles.ScreenFromFont(fnt)
        Dim bmp As Bitmap = MediaFiles.ScreenToBitmap(False)
        Assert.Equal(80 * 8, bmp.Width)
        ' "!" (a lower half block) sits in column 1, then "A" (full blocks) after one cell of spacing.
        Assert.Equal(Color.FromArgb(255, 0, 0, 170).ToArgb, bmp.GetPixel(3, 2).ToArgb)
        ' The lower half of the first cell shows the light red of the half block, while the upper
        ' half, sampled above, shows the blue background.
        Assert.Equal(Color.FromArgb(255, 255, 85, 85).ToArgb, bmp.GetPixel(3, 14).ToArgb)
        Assert.Equal(Color.FromArgb(255, 255, 85, 85).ToArgb, bmp.GetPixel(8 * 2 + 4, 20).ToArgb)
        ' x = 83 lies in cell column 11, past both glyphs, so that blank cell is black.
        Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(8 * 10 + 3, 8).ToArgb)
        Assert.True(oMain.lstChars(32).Checked)
        Assert.False(oMain.lstChars(33).Checked)
        ' Colours 12 and 1 are checked and 2 is not, matching the light-red-on-blue cells.
        Assert.True(oMain.lstCols(12).Checked)
        Assert.True(oMain.lstCols(1).Checked)
        Assert.False(oMain.lstCols(2).Checked)
    End Sub

    <Fact>
    Public Sub BlockFontTakesTheSettingsColoursAndTextPreviewIn80x50()
        oSett.DefaultPreview = "t"
        oSett.DefaultPreviewText = "A A"
        oSett.DefaultForeColor = 14
        Dim fnt As FENVALINFont = MakeFont("Blk", eFontType.Block)
        MediaFiles.DetermineImageHeight(fnt, 8, 8, 640)
        MediaFiles.ScreenFromFont(fnt)
        Dim bmp As Bitmap = MediaFiles.ScreenToBitmap(True)
        ' 80x50 cells are 8 pixels tall; the second "A" starts after 2 cells of glyph, 1 of
        ' spacing and 4 for the space.
        Assert.Equal(Color.FromArgb(255, 255, 255, 85).ToArgb, bmp.GetPixel(4, 12).ToArgb)
        ' x = 60 lies in column 8, the first cell of the second "A".
        Assert.Equal(Color.FromArgb(255, 255, 255, 85).ToArgb, bmp.GetPixel(8 * 7 + 4, 4).ToArgb)
        ' x = 36 lies in column 5, inside the space.
        Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(8 * 4 + 4, 4).ToArgb)
        ' Positions in the text are no characters of the list, and a text longer than it draws.
        Assert.False(oMain.lstChars(1).Checked)
        ' A hundred letters of 3 cells each need 300 columns, far more than 80; this passes as
        ' long as ScreenFromFont does not throw.
        oSett.DefaultPreviewText = New String("A"c, 100)
        MediaFiles.ScreenFromFont(fnt)
    End Sub

    <Fact>
    Public Sub OutlineCodesAreDrawnThroughTheChosenStyle()
        Dim fnt As New FENVALINFont("Out", 0, eFontType.Outline)
        fnt.Chars(32) = New chardef("A"c, 0, 1, 1)
        fnt.Chars(32).CharData(1, 1) = New CharDataChar(&H41)
        fnt.Chars(32).ResizeData()
        oSett.DefaultOutlineStyle = 3
        MediaFiles.DetermineImageHeight(fnt, 8, 16, 640)
        MediaFiles.ScreenFromFont(fnt)
        ' The stored &H41 is not drawn as it is; outline style 3 turns it into another code.
        Assert.Equal(CByte(&HCD), Screen(1, 1).DosChar)
        Assert.Equal(CByte(32), Screen(2, 1).DosChar)
    End Sub
End Class
