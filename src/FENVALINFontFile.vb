''' <summary>
''' Loads every font from a TheDraw fonts file into an AnsiFonts collection and reports the outcome.
''' ImportFENVALIN opens the file with a BinFileReader, checks the header and calls ReadFonts.
''' ReadFonts reads one font through ReadFont, settles name clashes against fonts with FontExists
''' and a dialog, then calls itself while another font marker follows. The reader oBin, the offset
''' base lFontOff and the block size iBlockSize are shared across these calls, so ReadFont must
''' start with the reader just past a font's marker. The import counters and name lists persist
''' through the recursion and become one summary message box at the end.
''' </summary>
Public Class FENVALINFontFile
    '====================================================================================================
    ' Purpose:	TheDraw Font Editor Class
    '
    ' Written:	March 2003
    '====================================================================================================
    ' Notes:    This class file was written for the TDFontEd font editor program.
    '
    Public FENVALINList As AnsiFonts = Nothing
    Public DefaultFontIndex As Byte = 0

    ''' <summary>
    ''' Default path used by Initialize and ImportFENVALIN when they are given an empty file name.
    ''' </summary>
    Public Property FontFileName As String = ""

    ''' <summary>
    ''' Collection built by the current import; ImportFENVALIN replaces it with a new one on each
    ''' call, so clash checks only see fonts from the same file.
    ''' </summary>
    Private fonts As AnsiFonts = Nothing
    ''' <summary>
    ''' Base position added to each character offset that ReadFont reads; it starts at 233 for the
    ''' first font and grows by iBlockSize + 213 for each following font.
    ''' </summary>
    Private lFontOff As Long = 0
    ''' <summary>
    ''' Byte length of the current font's character data; ReadFont reads it, and it is used both to
    ''' skip past that data and to advance lFontOff.
    ''' </summary>
    Private iBlockSize As Integer = 0
    ''' <summary>
    ''' One reader whose current position links ImportFENVALIN, ReadFonts and ReadFont; each step
    ''' continues where the previous one stopped.
    ''' </summary>
    Private oBin As BinFileReader

    'collect import message
    Friend numadded As Integer = 0
    Friend numskipped As Integer = 0
    Friend numover As Integer = 0
    Friend numdupes As Integer = 0
    Friend numrenamed As Integer = 0
    ''' <summary>
    ''' Counts fonts handled in the running import; zero marks the start of a run, which is when the
    ''' other counters and name lists are cleared, and it is set back to zero once the summary is
    ''' shown.
    ''' </summary>
    Friend numprocessed As Integer = 0
    Friend loadmessage As String = ""
    Friend bLoadFinished As Boolean = False
    Friend sImportSkipped As String = ""
    Friend sImportDupes As String = ""
    Friend sImportOver As String = ""
    Friend sImportRenamed As String = ""
    Friend sImportAdded As String = ""
    ''' <summary>
    ''' Set when the user picks Abort in the clash dialog; it stops further fonts from being read
    ''' and is cleared after the summary.
    ''' </summary>
    Friend bImportAbort As Boolean = False

    Public Sub New(Optional ByVal sFile As String = "")
        _FontFileName = sFile
    End Sub

    ''' <summary>
    ''' Returns the index of the first font whose name matches ignoring case, or -1. This searches
    ''' fonts, which stays Nothing until ImportFENVALIN has run.
    ''' </summary>
    Public Function FontExists(ByVal sFontName As String) As Integer
        Dim FindFontNumber As Integer = -1

        If Me.fonts.Count > 0 Then
            For i As Integer = 0 To Me.fonts.Count - 1
                ' Both sides are lowered, so 'Block' and 'BLOCK' count as the same name; the loop
                ' stops at the first hit.
                If Me.fonts(i).Name.ToLower = sFontName.ToLower Then
                    FindFontNumber = i
                    Exit For
                End If
            Next
        End If

        Return FindFontNumber
    End Function

    Public Sub Initialize(Optional ByVal sFile As String = "")
        If sFile = "" Then
            sFile = FontFileName
        End If

        ' Stores the returned collection, which is empty when the file cannot be read or is not a
        ' fonts file.
        FENVALINList = ImportFENVALIN(sFile)
    End Sub


    Public Function ImportFENVALIN(Optional ByVal sFile As String = "") As AnsiFonts
        If sFile = "" Then
            sFile = FontFileName
        End If

        'initialize font collection
        fonts = New AnsiFonts

        Dim isFailure As Boolean = True
        oBin = New BinFileReader(sFile)

        ' ReadFile(-1) must succeed before any bytes are read; on failure an empty collection
        ' comes back after a message box.
        If oBin.ReadFile(-1) = False Then
            MsgBox("Unable to Read File '" & sFile & "'", MsgBoxStyle.OkOnly, "IO Exception")
            Return fonts
        Else
            lFontOff = 233
            iBlockSize = 0

            ' The header is a length byte that must be 19, an 18-byte text tag and five bytes
            ' compared as hex; all three must match, or the import stops with the 'not a TheDraw
            ' Fonts File' message.
            Dim bSize As Byte = oBin.ReadByte
            If bSize = 19 Then
                Dim FENVALINTag As String = BinFunctions.ByteArrayToString(oBin.ReadBytes(18))
                If FENVALINTag = "TheDraw FONTS file" AndAlso BinFunctions.ConvertByteArrayToHex(oBin.ReadBytes(5)) = "1A55AA00FF" Then
                    isFailure = False

                    ReadFonts()

                    ' Put back to the starting values so a later call on this instance begins from
                    ' the same base.
                    lFontOff = 233
                    iBlockSize = 0
                End If
            End If

            If isFailure = True Then
                MsgBox(sFile & " is not a TheDraw Fonts File.", MsgBoxStyle.OkOnly, "Invalid Source File Format")
            End If

        End If

        Return fonts
    End Function

    Public Sub ReadFonts()
        ' The font is read first, from the position left by the header check or by the previous
        ' call's marker test.
        Dim nFont As AnsiFont = Me.ReadFont

        ' Counters and name lists are cleared only on the first call of a run; recursive calls
        ' keep adding to them.
        If numprocessed = 0 Then
            numadded = 0
            numskipped = 0
            numover = 0
            numdupes = 0
            numrenamed = 0

            sImportSkipped = ""
            sImportDupes = ""
            sImportOver = ""
            sImportRenamed = ""
            sImportAdded = ""
        End If

        'see if font name exists
        Dim nFind As Integer = Me.FontExists(nFont.Name)

        ' Starts as 'a' on each call, so every name clash opens the dialog.
        Dim nReplaceMode As String = "a"

        'dialogresult for modal dialog
        Dim nModalResult As DialogResult
        numprocessed += 1

        If nFind <> -1 Then
            Select Case nReplaceMode
                Case "d", "s", "o", "r"
                    'dont even go through modal dialog
                    Exit Select
                Case "a"
                    Dim ynDupe As ModalMessage
                    ynDupe = New ModalMessage("A Font with the title '" & nFont.Name & "' already exists " & _
                                                 "in the collection." & vbCrLf & "What would you like to do now?", _
                                                 "Font Exists", ModalMessage.eButtonPanel.Duplicate, _
                                                 ModalMessage.eIcon.Info)
                    nModalResult = ynDupe.ShowDialog
                    ynDupe.Dispose()

                    ' Yes overwrites, No skips, Ignore adds a second font with the same name,
                    ' Retry renames and Abort stops the import; any other result leaves the mode
                    ' at 'a', so the font is neither stored nor counted anywhere but numprocessed.
                    Select Case nModalResult
                        Case DialogResult.Yes
                            nReplaceMode = "o"
                        Case DialogResult.No
                            nReplaceMode = "s"
                        Case DialogResult.Ignore
                            nReplaceMode = "d"
                        Case DialogResult.Retry
                            nReplaceMode = "r"
                        Case DialogResult.Abort
                            bImportAbort = True
                    End Select

            End Select

            If bImportAbort = False Then
                Select Case nReplaceMode
                    Case "d"    'dupes
                        Me.sImportDupes = Me.sImportDupes & " - " & nFont.Name & vbCrLf
                        Me.fonts.Add(nFont)
                        numdupes += 1
                    Case "o"    'overwrite
                        Me.sImportOver = Me.sImportOver & " - " & nFont.Name & vbCrLf
                        ' The clashing font is replaced at the index FontExists returned, so it
                        ' keeps its place in the collection.
                        Me.fonts(nFind) = nFont
                        numover += 1
                    Case "s"    'skip
                        Me.sImportSkipped = Me.sImportSkipped & " - " & nFont.Name & vbCrLf
                        numskipped += 1
                    Case "r"    'auto-rename
                        Dim sNewName As String = nFont.Name
                        ' The base is cut to 11 characters so base plus a one-digit suffix fits in
                        ' 12; 'ABCDEFGHIJKLM' becomes 'ABCDEFGHIJK' and the first try is
                        ' 'ABCDEFGHIJK2'.
                        If sNewName.Length > 11 Then
                            sNewName = Left(sNewName, 11)
                        End If
                        Dim nCount As Integer = 2
                        Dim sAppend As String = sNewName & nCount.ToString
                        Dim bDone As Boolean = False
                        Dim bFailed As Boolean = False

                        While Not bDone
                            Dim nTest As Integer = Me.FontExists(sAppend)
                            If nTest = -1 Then
                                'no match.. rename nFont to R_Name+x
                                bDone = True
                            Else
                                'match found.. increment
                                nCount += 1
                                ' When the counter reaches a value starting with 1 and ending with
                                ' 0 (10, 100, 110 and so on) and base plus digits would pass 12
                                ' characters, the base loses its last character; with an
                                ' 11-character base, reaching 10 gives 'ABCDEFGHIJ10'. An emptied
                                ' base ends the search and the font is reported as skipped.
                                If Left(nCount.ToString, 1) = "1" And _
                                    Right(nCount.ToString, 1) = "0" Then
                                    If sNewName.Length + nCount.ToString.Length > 12 Then
                                        sNewName = Left(sNewName, sNewName.Length - 1)
                                        If sNewName.Length = 0 Then
                                            bDone = True
                                            bFailed = True
                                        End If
                                    End If
                                End If
                                sAppend = sNewName & nCount.ToString
                            End If
                        End While

                        If Not bFailed Then
                            Me.sImportRenamed = Me.sImportRenamed & " - " & nFont.Name & " -> " & sAppend & vbCrLf
                            nFont.Name = sAppend
                            Me.fonts.Add(nFont)
                            numrenamed += 1
                        Else
                            Me.sImportSkipped = Me.sImportSkipped & " - " & nFont.Name & vbCrLf
                            numskipped += 1
                        End If
                End Select
            End If
        Else
            'add simply
            Me.fonts.Add(nFont)
            Me.sImportAdded = sImportAdded & " - " & nFont.Name & vbCrLf
            numadded += 1
        End If

        If Me.bImportAbort = False Then
            'see if ready for next font
            If oBin.EOF = False Then
                ' After each font a 4-byte marker is tested; only this hex pattern goes on to
                ' another font, and anything else or end of file finishes the run.
                Dim bTest() As Byte = oBin.ReadBytes(4)
                If BinFunctions.ConvertByteArrayToHex(bTest) = "55AA00FF" Then
                    'advance offset for next font import
                    lFontOff = lFontOff + iBlockSize + 212 + 1
                    ' Recurses once per following font, so call depth grows with the font count;
                    ' lFontOff was advanced first, e.g. from 233 with a 1000-byte block to 233 +
                    ' 1000 + 213 = 1446.
                    ReadFonts()
                Else
                    bLoadFinished = True
                End If
            Else
                bLoadFinished = True
            End If
        Else
            bLoadFinished = True
        End If

        ' Only the innermost call sees bLoadFinished set, builds the summary and resets the run
        ' state; the outer calls then find the flag already cleared and just return.
        If bLoadFinished Then
            If Me.bImportAbort Then
                loadmessage = "Font Import Aborted (" & numprocessed & ")!" & vbCrLf & vbCrLf
            Else
                loadmessage = "Font Import Finished (" & numprocessed & ")!" & vbCrLf & vbCrLf
            End If
            ' Sections go in a fixed order: skipped, renamed, overwritten, duplicates, added; each
            ' appears only when its count is above zero.
            If numskipped > 0 Then
                loadmessage = loadmessage & "Skipped Fonts (" & numskipped & ")" & vbCrLf & sImportSkipped
            End If
            If numrenamed > 0 Then
                loadmessage = loadmessage & "Auto-Renamed (" & numrenamed & ")" & vbCrLf & sImportRenamed
            End If
            If numover > 0 Then
                loadmessage = loadmessage & "Overwritten (" & numover & ")" & vbCrLf & sImportOver
            End If
            If numdupes > 0 Then
                loadmessage = loadmessage & "Duplicates (" & numdupes & ")" & vbCrLf & sImportDupes
            End If
            If numadded > 0 Then
                loadmessage = loadmessage & "Fresh Added (" & numadded & ")" & vbCrLf & sImportAdded
            End If

            bLoadFinished = False
            Me.bImportAbort = False
            numprocessed = 0

            MsgBox(loadmessage, MsgBoxStyle.OkOnly, "Fonts Loaded")
            loadmessage = ""
        End If
    End Sub

    Public Function ReadFont() As AnsiFont
        Dim i As Integer
        Dim bSpacing As Byte
        Dim bLen As Byte
        Dim bFontType As Byte
        Dim lStart As Long
        Dim lOff(0 To 93) As Long
        Dim lHeadEnd As Long
        Dim lBlockEnd As Long
        Dim lDataOff As Long
        Dim tFontType As eAnsiFontTypes

        ' The reader sits just past the 4-byte marker, so the block start is four bytes back, and
        ' lHeadEnd lies 213 bytes after that start.
        lStart = oBin.CurrentPosition - 4 ' start of block
        lBlockEnd = lStart + 212  ' ending of block
        lHeadEnd = lBlockEnd + 1 ' end of Font Header block
        lDataOff = 0

        'read font name
        bLen = oBin.ReadByte
        ' The name is a length byte followed by that many ASCII bytes; the rest of the name area
        ' is passed over with Seek(12 - bLen + 4), e.g. 11 for a 5-character name.
        Dim sFontName As String = BinFunctions.ConvertByteArrayToString(oBin.ReadBytes(bLen), "ascii")
        Dim stBlock As Integer = 12 - bLen + 4
        oBin.Seek(stBlock)

        'read font type & letterspacing
        bFontType = oBin.ReadByte
        bSpacing = BinFunctions.Larger(oBin.ReadByte() - 1, 0)
        tFontType = eAnsiFontTypes.AnsiFont
        ' Only the Color type yields an AnsiFont; every other type byte, Outline included, gives
        ' an ASCII font.
        If bFontType <> eFontType.Color Then
            tFontType = eAnsiFontTypes.AsciiFont
        End If

        Dim nAFont As New AnsiFont(sFontName, "", tFontType)

        If bFontType = eFontType.Outline Then
            ' For outline fonts, entry 15 of the current outline style map is set to 32 before any
            ' character byte is translated through that map below.
            Globals.oOutMaps(Globals.oSett.DefaultOutlineStyle)(15) = 32
        End If

        Dim iChar As Integer = 0
        Dim lReadBeginChar As Long = 0
        ' The word after the type bytes gives the size of the character data that follows the
        ' 94-entry offset table.
        iBlockSize = oBin.ReadWord

        lDataOff = lHeadEnd + iBlockSize
        Dim tChar As Long

        ' read offsets
        iChar = 0
        ' 94 word offsets follow, one per character slot; 65535 leaves the slot undefined with
        ' lOff at 0, and any other value is an offset from lFontOff.
        Do
            tChar = oBin.ReadWord()
            If tChar <> 65535 Then
                lOff(iChar) = tChar
                nAFont.Characters(iChar).Defined = True
            End If
            iChar = iChar + 1
            If iChar >= 94 Then Exit Do
        Loop

        ' save position for continue next
        lReadBeginChar = oBin.CurrentPosition()

        ' begin reading
        iChar = 0
        ' Each defined slot is decoded by jumping to its own offset, so the order of characters in
        ' the data does not matter.
        Do
            If nAFont.Characters(iChar).Defined = True Then
                Dim nStopReading As Boolean
                Dim bFore, bAttr As Byte
                Dim ReadY, ReadA As Byte
                Dim bChar As Byte
                Dim iBlock() As ScreenChar
                Dim bMaxWidth, bMaxHeight As Byte

                ' seek start of character data
                oBin.SetPosition(lFontOff + lOff(iChar))

                ' Width and height bytes open each character; width is capped at 30 and height
                ' kept between 1 and 12 before the cell grid is allocated.
                bMaxWidth = oBin.ReadByte
                If bMaxWidth > 30 Then bMaxWidth = 30   ' temp fix for chars that cant be understood
                bMaxHeight = oBin.ReadByte

                If bMaxHeight > 12 Then bMaxHeight = 12  ' temp fix for chars that cant be unstood
                If bMaxHeight = 0 Then bMaxHeight = 1

                nAFont.Characters(iChar).MaxWidth = bMaxWidth
                nAFont.Characters(iChar).MaxHeight = bMaxHeight
                nAFont.Characters(iChar).CharData = New ArrayList(bMaxHeight)
                ' LetterSpacing is set on the whole font again for each defined character, always
                ' to the same value.
                nAFont.LetterSpacing = bSpacing

                'define screen block size.
                For i = 0 To bMaxHeight - 1
                    ' Each row is a fresh array filled with default ScreenChar cells, so positions
                    ' the data never writes are not Nothing.
                    ReDim iBlock(0 To bMaxWidth - 1)
                    nAFont.Characters(iChar).CharData.Add(iBlock)
                    For j As Integer = 0 To bMaxWidth - 1
                        nAFont.Characters(iChar).CharData(i)(j) = New ScreenChar
                    Next
                Next

                'read screenblock character data.
                bChar = 0   ' readile i/o character data
                ReadY = 0   ' read Y
                ReadA = 0   ' read A
                Dim bRowIndex As Byte = 1 ' progression of rows
                nStopReading = False    ' if true exit reading of character
                ' Non-color fonts never read an attribute, so their cells keep foreground 7 and
                ' background 0.
                bFore = 7
                bAttr = 0 ' initialize read y,a
                Dim bColIndex As Byte = 1

                Do Until nStopReading = True
                    ' Data is a stream of cells in which byte 13 starts the next row and byte 0
                    ' ends the character; a row break past the current height adds another blank
                    ' row.
                    bChar = oBin.ReadByte

                    'detect end of line
                    While bChar = 13
                        bRowIndex += 1

                        'check if we need to increase defined size
                        If bRowIndex > nAFont.Characters(iChar).MaxHeight Then
                            ' Growing the height here lets a character have more rows than its
                            ' header declared, though cells past row 12 are still dropped by the
                            ' check below.
                            nAFont.Characters(iChar).CharData.Capacity += 1
                            nAFont.Characters(iChar).MaxHeight += 1
                            bMaxHeight += 1
                            ReDim iBlock(0 To bMaxWidth - 1)
                            nAFont.Characters(iChar).CharData.Add(iBlock)
                            For j As Integer = 0 To bMaxWidth - 1
                                nAFont.Characters(iChar).CharData(bMaxHeight - 1)(j) = New ScreenChar
                            Next
                        End If
                        bColIndex = 1
                        bChar = oBin.ReadByte
                    End While


                    ' detect end of data
                    If bChar = 0 Then nStopReading = True

                    ' if bytes still not written, continue reading
                    If nStopReading = False Then
                        ReadY = bChar
                        ' if fonttype is at default a-font
                        If bFontType = eFontType.Color Then
                            ' Color fonts follow each character byte with an attribute byte; 31
                            ' (hex 1F) gives background 1 and foreground 15.
                            bAttr = oBin.ReadByte
                            ReadA = CByte(Math.Floor(bAttr / 16)) 'Background 
                            bFore = bAttr Mod 16 ' Foreground
                        End If

                        ' Outline fonts store bytes 64 to 79 as indexes into the current outline
                        ' style map; byte 70 is looked up at index 6.
                        If bFontType = eFontType.Outline AndAlso (ReadY >= 64 And ReadY <= 79) Then
                            ReadY = Globals.oOutMaps(Globals.oSett.DefaultOutlineStyle)(ReadY - 64)
                        End If

                        'lets ensure anything past the MaxWidth is padded with blanks
                        'or else we'll see color blocks all over the place
                        If ReadY = 38 AndAlso bColIndex = bMaxWidth Then
                            ReadY = 32
                        End If

                        'trap to trunc defined character size
                        If bColIndex <= 30 And bRowIndex <= 12 Then
                            If bRowIndex <= bMaxHeight Then
                                If bColIndex <= bMaxWidth Then
                                    nAFont.Characters(iChar).CharData(bRowIndex - 1)(bColIndex - 1) = New ScreenChar(ReadY, bFore, ReadA, False, False)
                                End If
                            End If
                        End If
                        bColIndex += 1

                    End If

                Loop

            End If

            iChar = iChar + 1
            If iChar >= 94 Then Exit Do
        Loop

        'SET READER POSITION TO END OF LAST FONT PROCESSED
        oBin.SetPosition(lReadBeginChar + iBlockSize)

        Return nAFont
    End Function

End Class
