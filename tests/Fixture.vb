''' <summary>
''' Starts the program's main window once, as MainModule does, for every test in the collection.
''' </summary>
Public Class MainWindowFixture
    Implements IDisposable

    Public Sub New()
        If Not DosFnt80x25.FontSet Then
            For i As Integer = 0 To 15
                AnsiColorsARGBM.Add(System.Windows.Media.Color.FromArgb(255, AnsiColorsARGB(i).R, AnsiColorsARGB(i).G, AnsiColorsARGB(i).B))
            Next
            DosFnt80x25 = New Ansifntdef(8, 16, Color.Black, Global.PellaVik.My.Resources.Resources.fnt80x25, Global.PellaVik.My.Resources.Resources.dosfontback16c)
            DosFnt80x50 = New Ansifntdef(8, 8, Color.Black, Global.PellaVik.My.Resources.Resources.fnt80x50, Global.PellaVik.My.Resources.Resources.dosfontback16c)
            oMain = New MainForm()
            oMain.Show()
            Application.DoEvents()
        End If
        oSett.DefaultAskConfirmation = False
    End Sub

    ''' <summary>
    ''' Mono's registry behind SaveSetting writes each saved value from a 3-second timer. When the
    ''' run ends sooner, unloading the test domain aborts Mono's timer thread while it sorts those
    ''' timers, and the runner hangs at exit. So the last settings saved are let flush first.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.Sleep(4000)
    End Sub
End Class

<CollectionDefinition("MainWindow")>
Public Class MainWindowCollection
    Implements ICollectionFixture(Of MainWindowFixture)
End Class

''' <summary>
''' Test data: fonts built cell by cell, and a scratch folder.
''' </summary>
Public Module TestData
    ''' <summary>
    ''' A font whose "A" is a 2x2 glyph of full blocks (219) in the given colours and whose "!" is
    ''' one half block (220).
    ''' </summary>
    Public Function MakeFont(ByVal sTitle As String, ByVal typ As eFontType, Optional ByVal fore As eColor = eColor.LightRed, Optional ByVal back As eColor = eColor.Blue) As FENVALINFont
        Dim fnt As New FENVALINFont(sTitle, 1, typ)
        fnt.Chars(32) = New chardef("A"c, 0, 2, 2)
        For x As Integer = 1 To 2
            For y As Integer = 1 To 2
                fnt.Chars(32).CharData(x, y) = New CharDataChar(219, fore, back)
            Next
        Next
        fnt.Chars(32).ResizeData()
        fnt.Chars(0) = New chardef("!"c, 20, 1, 1)
        fnt.Chars(0).CharData(1, 1) = New CharDataChar(220, fore, back)
        fnt.Chars(0).ResizeData()
        Return fnt
    End Function

    Public Function NewFolder() As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "pellavik-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    ''' <summary>
    ''' Writes fonts as a TheDraw fonts file the way the export and the launcher do.
    ''' </summary>
    Public Function WriteFenvalin(ByVal sFile As String, ByVal ParamArray fnts() As FENVALINFont) As String
        Dim bData As Byte() = FENVALINFileHead
        For Each fnt As FENVALINFont In fnts
            bData = BinFunctions.MergeByteArrays(bData, FontFile.PrepareFontOutput(fnt))
        Next
        File.WriteAllBytes(sFile, bData)
        Return sFile
    End Function

    Public Sub ClearFonts()
        oMain.ClearList()
    End Sub
End Module

Public Module Dialogs
    ''' <summary>
    ''' Closes the next message box with the given caption from inside its modal loop, as a user
    ''' pressing OK would. The timer it returns stops once it has.
    ''' </summary>
    Public Function AnswerMessageBox(ByVal sCaption As String) As Timer
        Return OnNextWindow(Function(f) f.Text = sCaption, Sub(f) f.Close())
    End Function

    ''' <summary>The text of the last message box that PressButton answered.</summary>
    Public LastMessage As String

    ''' <summary>
    ''' Presses the button with the given text on the next window whose caption starts as given.
    ''' Mono's message box keeps its text in the field msgbox_text.
    ''' </summary>
    Public Sub PressButton(ByVal sCaption As String, ByVal sButton As String)
        OnNextWindow(Function(f) f.Text.StartsWith(sCaption),
                     Sub(f)
                         Dim oText = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                         If oText IsNot Nothing Then LastMessage = oText.GetValue(f)
                         FindButton(f, sButton).PerformClick()
                     End Sub)
    End Sub

    ''' <summary>
    ''' Runs oAction once on the first open window that bMatch accepts, from inside a modal loop.
    ''' </summary>
    Private Function OnNextWindow(ByVal bMatch As Func(Of Form, Boolean), ByVal oAction As Action(Of Form)) As Timer
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If bMatch(f) Then
                                            oTimer.Stop()
                                            oAction(f)
                                            Exit For
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
        Return oTimer
    End Function

    Private Function FindButton(ByVal oParent As Control, ByVal sText As String) As Button
        For Each c As Control In oParent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = sText Then Return c
            Dim b As Button = FindButton(c, sText)
            If b IsNot Nothing Then Return b
        Next
        Return Nothing
    End Function

    Public Sub Invoke(ByVal oTarget As Object, ByVal sMethod As String, ByVal ParamArray args() As Object)
        oTarget.GetType().GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(oTarget, args)
    End Sub
End Module
