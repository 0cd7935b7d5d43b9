''' <summary>
''' Tests for the settings dialog, the collection unpacking tool, the DOSBox launcher and dragging
''' the main window by its background. Settings are saved through the shared oSett and read back by
''' a new Settings object and by frmSettings. The collection tool is fed a TDFX file written by
''' FileSystem.SaveFontsCollection, and its output folder is then inspected. The constructor only
''' empties Fonts.
''' </summary>
<Collection("MainWindow")>
Public Class ToolTests
    Public Sub New(ByVal fixture As MainWindowFixture)
        ClearFonts()
    End Sub

    <Fact>
    Public Sub SettingsDialogShowsTheStoredChoicesAndKeepsNewOnes()
        oSett.DefaultForeColor = 12
        ' Display mode 50 is expected to select the 80x50 option in the dialog.
        oSett.DefaultDisplayMode = 50
        oSett.Save()
        ' A text setting left unset is loaded and saved without stopping at it.
        Dim oStored As New Settings With {.DefaultExportDirectory = Nothing}
        oStored.Load()
        Assert.Equal(12, oStored.DefaultForeColor)
        oStored.DefaultExportDirectory = Nothing
        oStored.Save()
        Using f As New frmSettings
            f.Show()
            Assert.True(f.FC12.Checked)
            Assert.True(f.r80x50.Checked)
            ' Clicking another colour moves the choice to 3 and unchecks the previous one.
            f.FC3.PerformClick()
            Assert.Equal(3, CInt(f.locSelectedForeColor))
            Assert.False(f.FC12.Checked)
            f.rTxt.Checked = True
            f.txtText.Text = "Caf" & ChrW(233)
            f.btnSave.PerformClick()
            ' Text holding é (233) and then Ā (&H100) is refused each time, leaving DialogResult
            ' at None. Only the plain "Cafe" is saved later.
            Assert.Equal(DialogResult.None, f.DialogResult)
            f.txtText.Text = "Caf" & ChrW(&H100)
            f.btnSave.PerformClick()
            Assert.Equal(DialogResult.None, f.DialogResult)
            f.txtText.Text = "Cafe"
            AnswerMessageBox("Settings Reset")
            f.btnReset.PerformClick()
            ' Reset restores fore colour 7, display mode 25 and preview "f", whatever was chosen
            ' before.
            Assert.Equal(7, CInt(f.locSelectedForeColor))
            Assert.Equal(25, f.locDisplayMode)
            Assert.Equal("f", f.locPreview)
            f.btnSave.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub CollectionToolUnpacksEveryFont()
        Dim sDir As String = NewFolder()
        Dim sColl As String = Path.Combine(sDir, "c.TDFX")
        oMain.toProcCount = 3
        oMain.procedCount = 0
        ' Two fonts share the title Uno, so unpacking must name the second one Uno_2. The counters
        ' are primed for the three fonts.
        FileSystem.SaveFontsCollection(New List(Of FENVALINFont) From {MakeFont("Uno", eFontType.Color), MakeFont("Dos", eFontType.Block), MakeFont("Uno", eFontType.Block)}, sColl)
        Dim sOut As String = Path.Combine(sDir, "out")
        Using f As New SYSTools
            f.Show()
            f.txtFileInput.Text = sColl
            f.txtDirectoryOutput.Text = sOut
            f.bUnpack.Checked = True
            f.bKeepPacked.Checked = True
            f.bCreateXML.Checked = True
            AnswerMessageBox("Done!")
            f.btnStart.PerformClick()
            Assert.Equal("3", f.txtNumProc.Text)
            ' Packed entries read as unpacked ones fail to deserialize: the error is shown and the tool can start again.
            f.bUnpack.Checked = False
            Dim oError As Timer = AnswerMessageBox("Error")
            f.btnStart.PerformClick()
            Assert.False(oError.Enabled)
            Assert.Equal("Start", f.btnStart.Text)
        End Using
        ' Unpacked fonts give .tdfx.bin files, kept packed copies give .bin.pak, and the XML
        ' option gives .soap.xml and .xml files. The checks sample these on Uno and Dos.
        Dim sNames As String() = Directory.GetFiles(sOut).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s).ToArray()
        Assert.Contains("Uno.tdfx.bin", sNames)
        Assert.Contains("Uno_2.tdfx.bin", sNames)
        Assert.Contains("Dos.tdfx.bin.pak", sNames)
        Assert.Contains("Dos.tdfx.soap.xml", sNames)
        Assert.Contains("Dos.tdfx.xml", sNames)
        Using fs As New FileStream(Path.Combine(sOut, "Dos.tdfx.bin"), FileMode.Open)
            ' The unpacked .bin file is a BinaryFormatter stream of one FENVALINFont, so it
            ' deserializes back to Dos with its Block type.
            Dim fnt As FENVALINFont = New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(fs)
            Assert.Equal(eFontType.Block, fnt.Type)
        End Using
    End Sub

    <Fact>
    Public Sub LaunchWithoutTheDosBoxFolderReportsFailure()
        ' Launch needs a DOSBOX folder beside the application. With that folder absent, Launch
        ' returns False.
        Assert.False(Directory.Exists(Path.Combine(Application.StartupPath, "DOSBOX")))
        Assert.False(New DosBoxLauncher(MakeFont("Dosy", eFontType.Color)).Launch())
    End Sub

    <Fact>
    Public Sub DraggingTheBackgroundMovesTheWindow()
        Dim pStart As Point = oMain.Location
        Dim pPress As Point = oMain.PointToScreen(New Point(400, 10))
        Cursor.Position = pPress
        ' The press at client point (400, 10), with the cursor placed at that screen point, starts
        ' a drag. Moving the cursor by (30, 20) then moves the window by the same amount.
        Invoke(oMain, "Me_MouseDown", oMain, New MouseEventArgs(MouseButtons.Left, 1, 400, 10, 0))
        Cursor.Position = New Point(pPress.X + 30, pPress.Y + 20)
        Invoke(oMain, "Me_MouseMove", oMain, New MouseEventArgs(MouseButtons.Left, 0, 430, 30, 0))
        Assert.Equal(New Point(pStart.X + 30, pStart.Y + 20), oMain.Location)
        ' Escape (27) ends the drag, so the later move leaves the window where it was.
        Invoke(oMain, "Me_KeyPress", oMain, New KeyPressEventArgs(ChrW(27)))
        Cursor.Position = New Point(pPress.X + 60, pPress.Y + 60)
        Invoke(oMain, "Me_MouseMove", oMain, New MouseEventArgs(MouseButtons.Left, 0, 460, 70, 0))
        Assert.Equal(New Point(pStart.X + 30, pStart.Y + 20), oMain.Location)
        ' The window is put back because oMain is shared with later tests.
        oMain.Location = pStart
    End Sub
End Class
