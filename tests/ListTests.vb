<Collection("MainWindow")>
Public Class ListTests
    Public Sub New(ByVal fixture As MainWindowFixture)
        ClearFonts()
        oSett.DefaultExists = "d"
    End Sub

    Private Sub LoadTitles(ByVal ParamArray sTitles() As String)
        oMain.LoadFiles({WriteFenvalin(Path.Combine(NewFolder(), "list.FENVALIN"), sTitles.Select(Function(t) MakeFont(t, eFontType.Color)).ToArray())})
    End Sub

    Private Function Titles() As String()
        Return Fonts.Select(Function(f) f.Title).ToArray()
    End Function

    <Fact>
    Public Sub SortingIsNaturalBothWays()
        LoadTitles("Font10", "font2", "Abc", "Font1")
        oMain.SortFonts(True)
        Assert.Equal({"Abc", "Font1", "font2", "Font10"}, Titles())
        oMain.SortFonts(False)
        Assert.Equal({"Font10", "font2", "Font1", "Abc"}, Titles())
    End Sub

    <Fact>
    Public Sub TypingInTheListSelectsTheFirstMatchingTitle()
        LoadTitles("Apple", "Banana", "Bandit")
        oMain.grdFonts.Focus()
        For Each c As Char In "ban"
            oMain.GetType().GetMethod("grdFonts_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oMain, {oMain.grdFonts, New KeyPressEventArgs(c)})
        Next
        Assert.Equal(1, oMain.grdFonts.SelectedRows(0).Index)
        Assert.EndsWith("Banana", oMain.Text)
    End Sub

    <Fact>
    Public Sub SavedListsLoadBackInBothFormats()
        LoadTitles("One", "Two")
        Dim sDir As String = NewFolder()
        For Each sName As String In {"saved.FENVALIN", "saved.TDFX"}
            oMain.toProcCount = 2
            oMain.procedCount = 0
            oMain.SaveFileDialog1.FileName = Path.Combine(sDir, sName)
            oMain.GetType().GetMethod("PackSaver", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oMain, Nothing)
            Assert.Equal(2, oMain.procedCount)
        Next
        For Each sName As String In {"saved.FENVALIN", "saved.TDFX"}
            ClearFonts()
            oMain.LoadFiles({Path.Combine(sDir, sName)})
            Assert.Equal({"One", "Two"}, Titles())
            Assert.Equal(1, Fonts(1).Tabs)
            Assert.Equal(eColor.Blue, Fonts(1).Chars(0).CharData(1, 1).BackColor)
        Next
    End Sub
End Class
