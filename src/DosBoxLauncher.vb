' Runs a bundled DOSBox copy against one font. The constructor copies the DOSBOX folder shipped
' beside the program into a fresh temp folder and writes the font there as TDFONTS.TDF, and Launch
' starts DOSBOX.EXE from that folder. Launch starts nothing unless the constructor set bReady.
' Once the emulator runs, its standard output is collected into sOutput through
' ProcOutputReceived, and when it exits ProcFinished deletes the temp folder.
Imports System
Imports System.IO
Imports System.Diagnostics
Imports System.Runtime.InteropServices

Public Class DosBoxLauncher


    ''' <summary>
    ''' Per-instance temp folder holding the emulator copy; Launch uses it as the working directory
    ''' and ProcFinished deletes it.
    ''' </summary>
    Private DOSBOXDIR As String
    Private bReady As Boolean

    Friend WithEvents DOSBOXProcess As Process
    Friend DOSBOXProcStartInfo As ProcessStartInfo

    ''' <summary>
    ''' Copies the DOSBOX folder that ships beside the program into a new folder under the temp
    ''' path and writes font there as the TheDraw fonts file TDFONTS.TDF. bReady is set only when
    ''' DOSBOX.EXE made it into that folder; without the shipped folder nothing is created.
    ''' </summary>
    Public Sub New(font As FENVALINFont)
        Dim sShipped As String = Path.Combine(Application.StartupPath, "DOSBOX")
        ' The folder name is made before the shipped-folder check, so DOSBOXDIR holds a path even
        ' when nothing is copied and bReady stays False.
        DOSBOXDIR = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        If File.Exists(Path.Combine(sShipped, "DOSBOX.EXE")) Then
            Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(sShipped, DOSBOXDIR)
            ' The font file is the FENVALINFileHead bytes followed by the bytes PrepareFontOutput
            ' returns for the font.
            File.WriteAllBytes(Path.Combine(DOSBOXDIR, "TDFONTS.TDF"), BinFunctions.MergeByteArrays(Globals.FENVALINFileHead, FontFile.PrepareFontOutput(font)))
            bReady = File.Exists(Path.Combine(DOSBOXDIR, "DOSBOX.EXE"))
        End If
    End Sub

    ''' <summary>
    ''' Starts the emulator in the temp copy and hooks its exit and output events. It then hides the
    ''' window, waits five seconds, sends three keystrokes and shows the window on top. Returns True
    ''' once these steps have run, and False, without starting anything, when bReady is False.
    ''' </summary>
    Public Function Launch() As Boolean
        If bReady Then
            DOSBOXProcStartInfo = New System.Diagnostics.ProcessStartInfo()
            DOSBOXProcStartInfo.FileName = Path.Combine(DOSBOXDIR, "DOSBOX.EXE")
            DOSBOXProcStartInfo.Arguments = "-noconsole"
            ' UseShellExecute must be False for the input and output redirection set below to be
            ' allowed.
            DOSBOXProcStartInfo.UseShellExecute = False
            DOSBOXProcStartInfo.CreateNoWindow = True
            DOSBOXProcStartInfo.WindowStyle = ProcessWindowStyle.Hidden
            DOSBOXProcStartInfo.RedirectStandardInput = True
            DOSBOXProcStartInfo.RedirectStandardOutput = True
            DOSBOXProcStartInfo.ErrorDialog = False
            DOSBOXProcStartInfo.WorkingDirectory = DOSBOXDIR


            DOSBOXProcess = System.Diagnostics.Process.Start(DOSBOXProcStartInfo)
            ' Exited is raised only when EnableRaisingEvents is True; without it ProcFinished
            ' never runs and the temp folder stays behind.
            DOSBOXProcess.EnableRaisingEvents = True
            AddHandler DOSBOXProcess.Exited, AddressOf ProcFinished
            AddHandler DOSBOXProcess.OutputDataReceived, AddressOf ProcOutputReceived

            ' AutoFlush makes each write to the redirected input reach the emulator at once.
            DOSBOXProcess.StandardInput.AutoFlush = True

            ' The output is read in the background into sOutput, so the emulator never blocks on a
            ' full pipe. StandardOutput cannot be read as well once this has started.
            DOSBOXProcess.BeginOutputReadLine()


            ' The window is placed at 10,10, sized 680 by 480, and hidden at the bottom of the
            ' z-order while the keys are sent.
            SetWindowPos(DOSBOXProcess.MainWindowHandle, HWND_BOTTOM, 10, 10, 680, 480, SetWindowPosFlags.SWP_HIDEWINDOW)

            System.Threading.Thread.Sleep(5000)
            ' SendWait types into whichever window is active and waits until the keys are
            ' processed. The five-second sleep gives the emulator time to start before the Escape,
            ' Alt+N and A keystrokes.
            System.Windows.Forms.SendKeys.SendWait("{ESC}")
            System.Windows.Forms.SendKeys.SendWait("%(N)")
            System.Windows.Forms.SendKeys.SendWait("A")


            ' Same position and size, now shown and placed at the top of the z-order.
            SetWindowPos(DOSBOXProcess.MainWindowHandle, HWND_TOP, 10, 10, 680, 480, SetWindowPosFlags.SWP_SHOWWINDOW)

            Return True


        Else
            Return False
        End If

    End Function

    Private sOutput As String

    Private Declare Function GetShortPathName Lib "kernel32" Alias "GetShortPathNameA" ( _
    ByVal longPath As String, _
    ByVal shortPath As String, _
    ByVal shortBufferSize As Integer) As Integer

    Private GetShortFileName As String

    Private ShortFileName As String

    ''' <summary>
    ''' Lines are appended with no separator between them; Data is Nothing when the stream ends,
    ''' which appends nothing.
    ''' </summary>
    Private Sub ProcOutputReceived(sender As Object, e As System.Diagnostics.DataReceivedEventArgs)
        sOutput &= e.Data
    End Sub

    ''' <summary>
    ''' Runs on the Exited event, which Process raises on a worker thread; a delete that fails, for
    ''' example on a file still in use, is only written to the console.
    ''' </summary>
    Private Sub ProcFinished(sender As Object, e As System.EventArgs)
        Try

            Directory.Delete(DOSBOXDIR, True)
        Catch ex As Exception
            System.Console.WriteLine(ex.Message)
        End Try

    End Sub

    ' External constants
    Public Enum SpecialWindowHandles As Integer
        ''' <summary>
        ''' Win32 special insert-after handles for SetWindowPos, turned into IntPtr fields below.
        ''' </summary>
        HWND_TOP = 0
        HWND_BOTTOM = 1
        HWND_TOPMOST = -1
        HWND_NOTOPMOST = -2
    End Enum
    ''' <summary>
    ''' Win32 SetWindowPos flags. SWP_DRAWFRAME and SWP_FRAMECHANGED share a value, as do
    ''' SWP_NOOWNERZORDER and SWP_NOREPOSITION, because each pair names one flag.
    ''' </summary>
    <Flags()> _
    Public Enum SetWindowPosFlags As UInteger
        SWP_ASYNCWINDOWPOS = &H4000
        SWP_DEFERERASE = &H2000
        SWP_DRAWFRAME = &H20
        SWP_FRAMECHANGED = &H20
        SWP_HIDEWINDOW = &H80
        SWP_NOACTIVATE = &H10
        SWP_NOCOPYBITS = &H100
        SWP_NOMOVE = &H2
        SWP_NOOWNERZORDER = &H200
        SWP_NOREDRAW = &H8
        SWP_NOREPOSITION = &H200
        SWP_NOSENDCHANGING = &H400
        SWP_NOSIZE = &H1
        SWP_NOZORDER = &H4
        SWP_SHOWWINDOW = &H40
    End Enum

    Private Declare Function SetWindowLong Lib _
           "user32" Alias "SetWindowLongA" _
           (ByVal hWnd As Long, _
       ByVal nIndex As Long, _
       ByVal dwNewLong As Long) As Long


    ''' <summary>
    ''' IntPtr forms of the special handles, as SetWindowPos takes them for its insert-after
    ''' argument.
    ''' </summary>
    Private ReadOnly HWND_BOTTOM As New IntPtr(SpecialWindowHandles.HWND_BOTTOM)
    Private ReadOnly HWND_NOTOPMOST As New IntPtr(SpecialWindowHandles.HWND_NOTOPMOST)
    Private ReadOnly HWND_TOP As New IntPtr(SpecialWindowHandles.HWND_TOP)
    Private ReadOnly HWND_TOPMOST As New IntPtr(SpecialWindowHandles.HWND_TOPMOST)
    Private Const SWP_SHOWWINDOW As Integer = &H40

    ' External functions
    <DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function SetWindowPos(ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As SetWindowPosFlags) As Boolean
    End Function

End Class
