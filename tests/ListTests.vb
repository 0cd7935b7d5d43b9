''' <summary>
''' Tests for the font list in the shared main window: sorting, type-ahead selection, saving and
''' reloading, moving, deleting and clearing rows, changing a font's type through the grid's combo,
''' and the bounds of the cell editor. Each test loads fonts, then drives the form by calling its
''' handlers directly, through the Invoke helper or through reflection. It checks the Fonts list,
''' the grid and the window title. Selecting a row in code is followed by an explicit RowChange
''' call, so the form's current font follows the selection. The constructor resets Fonts and
''' DefaultExists because oMain and oSett carry over between tests.
''' </summary>
<Collection("MainWindow")>
Public Class ListTests
    Public Sub New(ByVal fixture As MainWindowFixture)
        ClearFonts()
        oSett.DefaultExists = "d"
    End Sub

    Private Sub LoadTitles(ByVal ParamArray sTitles() As String)
        ' Writes all titles as colour fonts into one FENVALIN file in a fresh folder and loads it.
        ' The fonts arrive through the same path as a user's load, in argument order.
        oMain.LoadFiles({WriteFenvalin(Path.Combine(NewFolder(), "list.FENVALIN"), sTitles.Select(Function(t) MakeFont(t, eFontType.Color)).ToArray())})
    End Sub

    Private Function Titles() As String()
        Return Fonts.Select(Function(f) f.Title).ToArray()
    End Function

    <Fact>
    Public Sub SortingIsNaturalBothWays()
        ' Natural order compares digit runs as numbers and ignores case, giving Font1 < font2 <
        ' Font10, where a plain string sort would put Font10 before font2.
        LoadTitles("Font10", "font2", "Abc", "Font1")
        oMain.SelectGridRow(1)
        Invoke(oMain, "RowChange", Nothing, EventArgs.Empty)
        oMain.SortFonts(True)
        Assert.Equal({"Abc", "Font1", "font2", "Font10"}, Titles())
        ' The selected font stays selected and previewed.
        Assert.Equal(2, oMain.grdFonts.SelectedRows(0).Index)
        Assert.EndsWith("font2", oMain.Text)
        oMain.SortFonts(False)
        Assert.Equal({"Font10", "font2", "Font1", "Abc"}, Titles())
        Assert.Equal(1, oMain.grdFonts.SelectedRows(0).Index)
    End Sub

    <Fact>
    Public Sub TypingInTheListSelectsTheFirstMatchingTitle()
        LoadTitles("Apple", "Banana", "Bandit")
        oMain.grdFonts.Focus()
        ' Each key press adds to the typed prefix. "ban" matches Banana and Bandit, and the first
        ' in list order, Banana at row 1, is chosen.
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
            ' The counters are reset for each format. After PackSaver, procedCount is expected to
            ' equal the two saved fonts.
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

    <Fact>
    Public Sub ASaveThatFailsIsReportedAndTheListKept()
        LoadTitles("One", "Two")
        ' The "missing" folder is never created, so a save to this path fails.
        oSett.LastSaveFileName = Path.Combine(NewFolder(), "missing", "saved.TDFX")
        PressButton("Save Current List", "Save")
        ' The returned timer is checked as disabled after the click, showing that the error box
        ' came up and was answered.
        Dim oError As Timer = AnswerMessageBox("Error!")
        oMain.btnSave.PerformClick()
        Assert.False(oError.Enabled)
        Assert.False(oMain.pSaving.Visible)
        Assert.Equal({"One", "Two"}, Titles())
    End Sub

    <Fact>
    Public Sub RowsMoveUpDownByDragAndAreDeleted()
        ' Confirmation questions are off, so delete and clear act without a message box.
        oSett.DefaultAskConfirmation = False
        LoadTitles("A1", "B2", "C3", "D4")
        oMain.SelectGridRow(2)
        Invoke(oMain, "RowChange", Nothing, EventArgs.Empty)
        ' Up swaps the selected C3 with the row above it.
        oMain.btnUp.PerformClick()
        Assert.Equal({"A1", "C3", "B2", "D4"}, Titles())
        oMain.grdFonts.Rows(2).Selected = True
        Invoke(oMain, "RowChange", Nothing, EventArgs.Empty)
        oMain.btnDown.PerformClick()
        Assert.Equal({"A1", "D4", "C3", "B2"}, Titles())

        ' A row dragged onto another swaps places with it.
        oMain.fromIndex = 0
        Dim rTarget As Rectangle = oMain.grdFonts.GetRowDisplayRectangle(3, False)
        Dim pDrop As Point = oMain.grdFonts.PointToScreen(New Point(rTarget.X + 20, rTarget.Y + rTarget.Height \ 2))
        oMain.Me_DragDrop(oMain.grdFonts, New DragEventArgs(New DataObject("x"), 0, pDrop.X, pDrop.Y, DragDropEffects.Move, DragDropEffects.Move))
        ' Rows 0 and 3 swap: A1 and B2 trade places while D4 and C3 stay.
        Assert.Equal({"B2", "D4", "C3", "A1"}, Titles())
        ' Dropped on the header, it stays where it is.
        Dim pHeader As Point = oMain.grdFonts.PointToScreen(New Point(rTarget.X + 20, 5))
        oMain.Me_DragDrop(oMain.grdFonts, New DragEventArgs(New DataObject("x"), 0, pHeader.X, pHeader.Y, DragDropEffects.Move, DragDropEffects.Move))
        Assert.Equal({"B2", "D4", "C3", "A1"}, Titles())

        oMain.SelectGridRow(1)
        Invoke(oMain, "RowChange", Nothing, EventArgs.Empty)
        ' Row 1 holds D4, which is removed.
        oMain.btnDel.PerformClick()
        Assert.Equal({"B2", "C3", "A1"}, Titles())
        oMain.btnClear.PerformClick()
        Assert.Empty(Fonts)
    End Sub

    <Fact>
    Public Sub RemovingTheLastRowOrClearingBeforeAShorterLoadKeepsTheList()
        oSett.DefaultAskConfirmation = False
        LoadTitles("A1", "B2", "C3")
        oMain.SelectGridRow(2)
        Invoke(oMain, "RowChange", Nothing, EventArgs.Empty)
        ' C3 is the last row. After it is deleted, the selection moves to the new last row, B2,
        ' and the window title follows.
        oMain.btnDel.PerformClick()
        Assert.Equal({"A1", "B2"}, Titles())
        Assert.Equal(1, oMain.grdFonts.SelectedRows(0).Index)
        Assert.EndsWith("B2", oMain.Text)
        oMain.btnClear.PerformClick()
        ' After three rows are cleared, a one-font load must leave exactly one grid row, with none
        ' left over from the longer list.
        LoadTitles("D4")
        Assert.Equal({"D4"}, Titles())
        Assert.Equal(1, oMain.grdFonts.Rows.Count)
    End Sub

    <Fact>
    Public Sub TypeChangesRecolourOrMapOutlines()
        oSett.DefaultAskConfirmation = False
        ' Defaults 14 and 4 are expected to show up as Yellow and Red in the Block font converted
        ' to Color. Outline style 3 drives the Outline font's mapping.
        oSett.DefaultForeColor = 14
        oSett.DefaultBackColor = 4
        oSett.DefaultOutlineStyle = 3
        Dim fOut As New FENVALINFont("Outl", 0, eFontType.Outline)
        ' A single 1-by-1 Outline glyph whose one cell holds &H41, placed at Chars(32).
        fOut.Chars(32) = New chardef("A"c, 0, 1, 1)
        fOut.Chars(32).CharData(1, 1) = New CharDataChar(&H41)
        fOut.Chars(32).ResizeData()
        oMain.LoadFiles({WriteFenvalin(Path.Combine(NewFolder(), "t.FENVALIN"), MakeFont("Blk", eFontType.Block), fOut)})
        For Each iRow As Integer In {0, 1}
            oMain.SelectGridRow(iRow)
            Invoke(oMain, "RowChange", Nothing, EventArgs.Empty)
            ' Double-clicking column 3 opens the type combo. The value is then set and TypeChange
            ' applied as the combo would, after which column 4 is expected to be an image cell.
            Invoke(oMain, "grdFonts_CellDoubleClick", oMain.grdFonts, New DataGridViewCellEventArgs(3, iRow))
            oMain.grdFonts.Rows(iRow).Cells(3).Value = eFontType.Color
            Invoke(oMain, "TypeChange", Nothing, EventArgs.Empty)
            Assert.Equal(eFontType.Color, Fonts(iRow).Type)
            Assert.IsType(Of DataGridViewImageCell)(oMain.grdFonts.Rows(iRow).Cells(4))
        Next
        Assert.Equal(eColor.Yellow, Fonts(0).Chars(32).CharData(1, 1).ForeColor)
        Assert.Equal(eColor.Red, Fonts(0).Chars(32).CharData(1, 1).BackColor)
        ' Under outline style 3, the Outline cell's &H41 is expected to map to &HCD.
        Assert.Equal(&HCD, CInt(Fonts(1).Chars(32).CharData(1, 1).Character))

        ' A change to Outline is refused and the edit stays open until the type is left as it was.
        Invoke(oMain, "grdFonts_CellDoubleClick", oMain.grdFonts, New DataGridViewCellEventArgs(3, 0))
        oMain.grdFonts.Rows(0).Cells(3).Value = eFontType.Outline
        AnswerMessageBox("Conversion Not Supported")
        ' The first TypeChange shows the refusal and keeps Color. After the second, the cell is
        ' expected to show Color again.
        Invoke(oMain, "TypeChange", Nothing, EventArgs.Empty)
        Assert.Equal(eFontType.Color, Fonts(0).Type)
        Invoke(oMain, "TypeChange", Nothing, EventArgs.Empty)
        Assert.Equal(eFontType.Color, oMain.grdFonts.Rows(0).Cells(3).Value)

        ' Under Mono the change is asked about when another row is clicked, which selects that
        ' row first. The question still names the edited font, and No keeps its type.
        oSett.DefaultAskConfirmation = True
        Invoke(oMain, "grdFonts_CellDoubleClick", oMain.grdFonts, New DataGridViewCellEventArgs(3, 1))
        oMain.grdFonts.Rows(1).Cells(3).Value = eFontType.Block
        oMain.SelectGridRow(0)
        Invoke(oMain, "RowChange", Nothing, EventArgs.Empty)
        ' The "No" answer is queued before the click that raises the question.
        PressButton("Change Font Type", "No")
        Invoke(oMain, "gridFiles_CellClick", oMain.grdFonts, New DataGridViewCellEventArgs(1, 0))
        ' Turned off before the checks, so a failing check leaves no later test waiting on a question.
        oSett.DefaultAskConfirmation = False
        ' LastMessage names 'Outl', the font in row 1 under edit, not row 0, which is now
        ' selected.
        Assert.StartsWith("Are you sure that you want to change the Font Type of 'Outl'", LastMessage)
        Assert.Equal(eFontType.Color, Fonts(1).Type)

        ' A click on a column header finishes the edit as well.
        Invoke(oMain, "grdFonts_CellDoubleClick", oMain.grdFonts, New DataGridViewCellEventArgs(3, 1))
        Invoke(oMain, "grdFonts_ColumnHeaderMouseClick", oMain.grdFonts, New DataGridViewCellMouseEventArgs(1, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        ' Once the edit ends, the cell is no longer a combo box cell.
        Assert.IsNotType(Of DataGridViewComboBoxCell)(oMain.grdFonts.Rows(1).Cells(3))
    End Sub

    <Fact>
    Public Sub TheTypeIsEditedOnlyInItsComboThatOpensOnTheFontsType()
        LoadTitles("One")
        oMain.SelectGridRow(0)
        Invoke(oMain, "RowChange", Nothing, EventArgs.Empty)
        ' Mono begins an edit when the current cell is clicked or typed into.
        oMain.grdFonts.CurrentCell = oMain.grdFonts(3, 0)
        ' BeginEdit on the type cell is refused. Only the double-click opens the combo, which
        ' shows the font's current type.
        Assert.False(oMain.grdFonts.BeginEdit(True))
        Invoke(oMain, "grdFonts_CellDoubleClick", oMain.grdFonts, New DataGridViewCellEventArgs(3, 0))
        Assert.Equal("Color", oMain.grdFonts.EditingControl.Text)
        ' Left as it opened, the combo changes nothing.
        Invoke(oMain, "gridFiles_CellClick", oMain.grdFonts, New DataGridViewCellEventArgs(1, 0))
        Assert.Equal(eFontType.Color, Fonts(0).Type)
        Assert.False(oMain.grdFonts.IsCurrentCellInEditMode)
    End Sub

    <Fact>
    Public Sub CellEditorRefusesValuesOutOfBounds()
        ' This editor allows 0 to 40. 41 is refused with a message and the dialog stays open,
        ' while 40 is accepted as the new value.
        Using f As New frmCellEditor(oMain, 5, 0, "Spacing", 0, 40, "x", 30)
            f.Show()
            f.Textbox1.Text = "41"
            AnswerMessageBox("Invalid Value")
            f.Button1.PerformClick()
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
            f.Textbox1.Text = "40"
            f.Button1.PerformClick()
            Assert.Equal(40, f.NewCellValue)
        End Using
        ' With bounds 1 and 12 for a Title, empty text is refused and the dialog stays open.
        Using f As New frmCellEditor(oMain, "Title", 0, "Title", 1, 12, "x", 130)
            f.Show()
            f.Textbox1.Text = ""
            AnswerMessageBox("Invalid Value")
            f.Button1.PerformClick()
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
        End Using
    End Sub
End Class
