' Starts the program by filling the shared 256-entry color list, building the two DOS font
' definitions if they are not set yet, loading settings and reading the command line for a help
' switch and a font file to open. It then creates the main form, sets its export controls from the
' loaded settings and runs it. Settings are loaded before those controls read oSett.DefaultExport,
' and sFontFileToLoad is set before the form is created.
Imports System.Windows.Media

Module MainModule
    ' We support only "cell blink = off" palette

    <STAThread>
    Public Sub Main()
        ' Initialize ANSI colors (16)
        If AnsiColorsARGBM.Count < 256 Then
            ' Starting from an empty list, these 16 colors land at indices 0 to 15.
            AnsiColorsARGBM.Add(Color.FromArgb(255, 0, 0, 0))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 0, 0, 170))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 0, 170, 0))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 0, 170, 170))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 170, 0, 0))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 170, 0, 170))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 170, 85, 0))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 170, 170, 170))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 85, 85, 85))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 85, 85, 255))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 85, 255, 85))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 85, 255, 255))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 255, 85, 85))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 255, 85, 255))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 255, 255, 85))
            AnsiColorsARGBM.Add(Color.FromArgb(255, 255, 255, 255))
            ' Add other colors
            For i As Integer = AnsiColorsARGBM.Count To 255
                ' Pads the list with opaque black up to index 255. After the 16 adds Count is 16,
                ' so the loop runs 16 to 255 and adds 240 entries, 256 in all.
                AnsiColorsARGBM.Add(Color.FromArgb(255, 0, 0, 0))
            Next
        End If

        ' Initialize DOS fonts
        If Not DosFnt80x25.FontSet Then DosFnt80x25 = New Ansifntdef(8, 16, System.Drawing.Color.FromArgb(255, 0, 0, 0), My.Resources.fnt80x25, My.Resources.dosfontback16c)
        If Not DosFnt80x50.FontSet Then DosFnt80x50 = New Ansifntdef(8, 8, System.Drawing.Color.FromArgb(255, 0, 0, 0), My.Resources.fnt80x50, My.Resources.dosfontback16c)

        ' Load settings
        oSett.Load()

        ' Process the command line
        Dim nArgsCount As Integer = My.Application.CommandLineArgs.Count
        Dim bCommands As Boolean = False
        Dim sCommands As String = ""
        Dim sFENVALIN As String = ""
        Dim bHelp As Boolean = False

        If nArgsCount > 0 Then
            ' Process parameters
            For i As Integer = 0 To nArgsCount - 1
                Dim s As String = My.Application.CommandLineArgs(i)

                ' An argument such as "/x:1" has its colon at position 3, which passes the "> 2"
                ' test. From then on, that argument and every later one are skipped.
                If Left(s, 1) = "/" And InStr(s, ":", CompareMethod.Text) > 2 Then
                    sCommands = Left(s, InStr(s, ":", CompareMethod.Text))
                    bCommands = True
                End If
                If bCommands Then Continue For

                ' ...parameters
                Select Case LCase(s)
                    ' Help
                    Case "/?"
                        bHelp = True

                        ' Help
                    Case "/h"
                        bHelp = True

                        ' FENVALIN
                    Case Else
                        ' Any argument that is not a help switch lands here, so the last such
                        ' argument wins.
                        sFENVALIN = s
                End Select
            Next


            If sFENVALIN <> "" Then
                ' The extension test ignores case, so ".tdfx" and ".TDFX" both pass. A missing
                ' file or any other extension leaves sFontFileToLoad unset.
                If System.IO.File.Exists(sFENVALIN) = True And (System.IO.Path.GetExtension(sFENVALIN).ToUpper = ".FENVALIN" Or System.IO.Path.GetExtension(sFENVALIN).ToUpper = ".TDFX") Then
                    ' Pass the filename to mainform
                    sFontFileToLoad = sFENVALIN
                End If
            End If
        End If

        ' Instantiate mainform
        oMain = New MainForm()
        ' /? and /h open the about box, as F1 does, once the window is up.
        If bHelp Then AddHandler oMain.Shown, AddressOf oMain.ShowAbout

        ' Set the default export type
        oMain.selExport.Text = oSett.DefaultExport
        ' The label shows the short name of the default export type, and the tooltip shows its
        ' long name.
        oMain.lblExport.Text = oExportFileTypes.GetShortName(oSett.DefaultExport)
        oMain.ToolTip1.SetToolTip(oMain.lblExport, "Export as " & oExportFileTypes.GetLongName(oSett.DefaultExport))

        ' Run app
        Application.Run(oMain)
    End Sub

End Module
