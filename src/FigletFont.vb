' Loads a FIGlet font, from a file or from its text, into an AnsiFont of type AsciiFont. The file
' constructor reads the file and either unpacks it through UnZip when its first two bytes call for
' that, or reads it directly when isFiglet accepts it. It then passes the text and a name taken
' from the file name to Init. Init parses the header into the properties, gathers the comment
' lines, turns each glyph's rows into ScreenChar cells in AnsiFont.Characters, and ends with
' ReCalcSmushingPoints. Text without the header tag leaves only the name and type set.
Imports System.IO

Public Class FigletFont
    Property Name As String
    Property HardBlank As String
    Property Height As Integer
    Property Baseline As Integer
    Property MaxWidth As Integer
    Property OldLayout As Boolean
    Property CommentLines As Integer
    Property PrintDirection As Integer
    Property FullLayout As Integer
    Property CodeTagCount As Integer
    Property Comment As String
    Private _AnsiFont As New AnsiFont
    Public ReadOnly Property AnsiFont As AnsiFont
        Get
            Return _AnsiFont
        End Get
    End Property
    ''' <summary>
    ''' Files of 20 bytes or fewer, and files that are neither unpacked nor accepted by isFiglet,
    ''' give Init an empty string. For the name, "big.flf.zip" loses ".zip" and then, because what
    ''' remains ends in ".flf", also ".flf", giving "big".
    ''' </summary>
    Public Sub New(f As System.IO.FileInfo)
        Dim s As String = ""
        Dim r As Byte()
        r = ReadTextFile(f)
        If r.Length > 20 Then
            If r(0) = 80 And r(1) = 75 Then
                s = UnZip(f)
            Else
                If isFiglet(f.FullName) Then
                    s = BinFunctions.ByteArrayToString(ReadTextFile(f))
                End If
            End If
        End If
        Dim sName As String = System.IO.Path.GetFileNameWithoutExtension(f.Name)
        If System.IO.Path.GetExtension(sName).ToUpper = ".FLF" Or System.IO.Path.GetExtension(sName).ToUpper = ".FIGLET" Then sName = System.IO.Path.GetFileNameWithoutExtension(sName)
        Init(s, sName)
    End Sub

    '''  Provides a Figlet Font String to for initialization 
    Public Sub New(s As String, name As String)
        Init(s, name)
    End Sub

    Private Sub Init(s As String, name As String)
        Try
            _Name = name
            _AnsiFont.Name = name
            _AnsiFont.FontType = eAnsiFontTypes.AsciiFont
            _AnsiFont.PreviewInvalid = True
            _Comment = ""

            Dim iLine As Integer = 0

            ' get rid of returns to assure that we don't have
            ' extra chars at end of string
            s = Replace(s, ControlChars.CrLf, ControlChars.Lf)
            s = Replace(s, ControlChars.Cr, ControlChars.Lf)

            ' With line ends made Lf-only, each element is one font line without its terminator.
            Dim sLines As String() = Split(s, ControlChars.Lf)

            Dim sHeader As String = sLines(0)
            iLine += 1

            ' process header
            If Left(sHeader, 5) = "flf2a" Then
                ' Header example "flf2a$ 6 5 20 15 3": dropping the five-character tag leaves "$ 6
                ' 5 20 15 3", and "$" becomes HardBlank. Dropping it and the following space
                ' leaves "6 5 20 15 3". By position, that gives Height 6, Baseline 5, MaxWidth 20,
                ' OldLayout False (15 is not 1) and CommentLines 3.
                sHeader = Right(sHeader, sHeader.Length - 5)
                _HardBlank = Left(sHeader, 1)
                sHeader = Right(sHeader, sHeader.Length - 2)
                Dim sPars As String() = Split(sHeader, " ")
                Dim i As Integer
                For i = 0 To sPars.Length - 1
                    ' Fields are matched by their index in the split; an empty or non-numeric
                    ' field is skipped but still uses up its index.
                    If IsNumeric(sPars(i)) And sPars(i) <> "" Then
                        Select Case i
                            Case 0 : _Height = CInt(sPars(i))
                            Case 1 : _Baseline = CInt(sPars(i))
                            Case 2 : _MaxWidth = CInt(sPars(i))
                            Case 3
                                If CInt(sPars(i)) = 1 Then
                                    _OldLayout = True
                                Else
                                    _OldLayout = False
                                End If
                            Case 4 : _CommentLines = CInt(sPars(i))
                            Case 5 : _PrintDirection = CInt(sPars(i))
                            Case 6 : _FullLayout = CInt(sPars(i))
                            Case 7 : _CodeTagCount = CInt(sPars(i))
                        End Select

                    End If
                Next

                ' process comments
                Dim iLoop As Integer
                For iLoop = iLine To CommentLines
                    _Comment &= sLines(iLoop) & ControlChars.Lf
                    iLine += 1
                Next

                ' process chars
                For i = 32 To 127
                    ' The space glyph's rows are stepped over and not stored; each code from 33 to
                    ' 127 goes to Characters(i - 33), so index 0 holds "!" and index 94 holds code
                    ' 127.
                    If i = 32 Then
                        iLine += _Height
                    Else
                        Dim bDefined As Boolean = False
                        _AnsiFont.Characters(i - 33).Defined = True
                        Dim iLen As Integer = 0
                        Dim iHeight As Integer = _Height
                        _AnsiFont.Characters(i - 33).Initialize(_MaxWidth, _Height)
                        Dim iLinesFound As Integer = 0
                        Dim bIsEmpty As Boolean = False
                        For k As Integer = 1 To _Height
                            Dim sCurrentLine As String = sLines(iLine)
                            Dim sChar As String = ""

                            ' Each row ends in one end-mark character and the last row in two, so
                            ' " __ @@" keeps " __ "; leading spaces are kept.
                            If k = _Height Then
                                sCurrentLine = Left(sCurrentLine, sCurrentLine.Length - 2)
                            Else
                                sCurrentLine = Left(sCurrentLine, sCurrentLine.Length - 1)
                            End If

                            If sCurrentLine.Trim() <> "" Then
                                iLinesFound += 1
                            End If

                            If sCurrentLine <> "" Then
                                ' A row whose only non-blank character is the glyph's own code,
                                ' such as a lone "!" while reading code 33, marks the glyph as
                                ' possibly empty.
                                If sCurrentLine.Trim().Length = 1 AndAlso Asc(sCurrentLine.Trim()) = i Then
                                    bIsEmpty = True
                                End If
                                bDefined = True
                                If sCurrentLine.Length > iLen Then
                                    iLen = sCurrentLine.Length
                                End If
                                For j As Integer = 1 To sCurrentLine.Length
                                    sChar = Mid(sCurrentLine, j, 1)

                                    Dim sc As ScreenChar
                                    ' Hard blanks become ScreenChar(0); any other character keeps
                                    ' its code, passed with the values 7 and 0.
                                    If sChar = _HardBlank Then
                                        sc = New ScreenChar(0)
                                    Else
                                        sc = New ScreenChar(Asc(sChar), 7, 0, False, False)
                                    End If
                                    _AnsiFont.Characters(i - 33).CharData(k - 1)(j - 1).Clone(sc)
                                Next
                            End If
                            iLine += 1
                        Next

                        ' A glyph whose rows are all blank except one holding just its own
                        ' character ends up undefined, with zero height and width and cleared
                        ' CharData. A glyph whose rows are all empty strings also gets height 0
                        ' but keeps its grid.
                        If bIsEmpty And iLinesFound = 1 Then
                            bDefined = False
                            iLen = 0
                            iHeight = 0
                            _AnsiFont.Characters(i - 33).CharData.Clear()

                        Else
                            If bDefined = False Then
                                iHeight = 0
                            End If
                        End If

                        _AnsiFont.Characters(i - 33).Defined = bDefined
                        ' MaxWidth is the longest stored row, which can be less than the header's
                        ' MaxWidth used to size the grid.
                        _AnsiFont.Characters(i - 33).MaxHeight = iHeight
                        _AnsiFont.Characters(i - 33).MaxWidth = iLen
                    End If
                Next
                _AnsiFont.ReCalcSmushingPoints()
            End If
        Catch ex As Exception
            ' Any exception, such as a line index past the end of a truncated file, stops parsing
            ' here and leaves the glyphs read so far in AnsiFont.
            Console.WriteLine("Error Initializing Figlet Font. " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Unpacks the archive with the Windows Shell into a new temp folder and returns the text of a
    ''' file there that isFiglet accepts; GetFiles is not recursive, and when several files match,
    ''' the last one read wins. Returns "" when none matches.
    ''' </summary>
    Public Function UnZip(f As System.IO.FileInfo) As String
        Dim sRetval As String = ""
        Dim sZipName As String = f.FullName
        Dim objShell As New Shell32.Shell()
        Dim sTmpDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sTmpDir) 'Create non-existing directory.
        If f.Extension.ToUpper <> ".ZIP" Then
            'Has non-zip extension
            'We have to copy it to .ZIP extension in order for Shell to work on it.
            sZipName = Path.Combine(sTmpDir, f.Name + ".ZIP")
            f.CopyTo(sZipName)
        End If
        Dim objDestination As Shell32.Folder
        Dim objSource As Shell32.Folder
        objDestination = objShell.NameSpace(sTmpDir) ' "to folder"
        objSource = objShell.NameSpace(sZipName)
        objDestination.CopyHere(objSource.Items, 4) 'items, and no dialog
        Dim op As New DirectoryInfo(sTmpDir)
        For Each fi As FileInfo In op.GetFiles()
            ' When the archive was copied under a .ZIP name, that copy sits in the same folder, so
            ' it is excluded by path before the header test.
            If fi.FullName <> sZipName And Me.isFiglet(fi.FullName) Then

                Dim r As Byte() = ReadTextFile(fi)
                sRetval = BinFunctions.ByteArrayToString(r)

            End If
        Next
        ' The folder held only the copied archive and what it unpacked, all read by now.
        Directory.Delete(sTmpDir, True)
        Return sRetval
    End Function

    ''' <summary>
    ''' Reads the whole file in one Read call; a missing file or one of 20 bytes or fewer gives an
    ''' empty array, which the constructor's length test then turns away.
    ''' </summary>
    Public Function ReadTextFile(f As FileInfo) As Byte()
        Dim res As Byte()
        res = New Byte(-1) {}
        If f.Exists AndAlso f.Length > 20 Then
            Dim fs As System.IO.FileStream = f.OpenRead()
            res = New Byte(f.Length - 1) {}
            fs.Read(res, 0, f.Length)
            fs.Close()
        End If
        Return res
    End Function

    Public Function isFiglet(f As String) As Boolean
        Dim raFont As System.IO.FileInfo
        raFont = New System.IO.FileInfo(f)
        isFiglet = False
        ' Files that are missing, or 20 bytes or shorter, are rejected without being opened;
        ' otherwise the first five bytes must equal fixed values.
        If raFont.Exists AndAlso raFont.Length > 20 Then
            Dim fs As System.IO.FileStream = raFont.OpenRead()
            Dim res As Byte() = New Byte(4) {}
            fs.Read(res, 0, 5)
            fs.Close()
            fs.Dispose()
            If res(0) = 102 And res(1) = 108 And res(2) = 102 And res(3) = 50 And res(4) = 97 Then
                isFiglet = True
            End If
        End If
        raFont = Nothing
    End Function
End Class
