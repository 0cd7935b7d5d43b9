' Reads and writes a binary font collection format and merges fonts into the shared Fonts list.
' ReadFonts walks the stream in oBin, calling ReadFont for each 213-byte header and its character
' block, and queues each result on MainForm.AddFontQueue. AddFont places a font into Fonts,
' settles title clashes by the configured or user-chosen action, and records each outcome in the
' module counters and lists. Once ReadFonts has set bLoadFinished, LoadFinished turns those
' records into a summary, and InitMessage clears them before a new import. PrepareFontOutput
' produces the same layout that ReadFont parses.
#Region " Imports "

Imports System.Threading

#End Region ' Imports

Public Module FontFile
#Region " Declarations "

#End Region ' Declarations

#Region " Globals "
    ''' <summary>
    ''' Per-import tallies, one for each AddFont outcome plus numprocessed for every call. AddFont
    ''' raises them with Interlocked.Increment, LoadFinished reports them and InitMessage sets them
    ''' back to zero.
    ''' </summary>
    Friend numadded As Integer = 0
    Friend numskipped As Integer = 0
    Friend numover As Integer = 0
    Friend numdupes As Integer = 0
    Friend numrenamed As Integer = 0
    Friend numprocessed As Integer = 0
    ''' <summary>
    ''' Summary text built by LoadFinished. It is only ever appended to, so InitMessage has to clear
    ''' it between imports.
    ''' </summary>
    Friend loadmessage As String = ""
    ''' <summary>
    ''' ReadFonts sets this when the stream holds no further font or the import was aborted.
    ''' LoadFinished does nothing until it is True, and then clears it.
    ''' </summary>
    Friend bLoadFinished As Boolean = False

#End Region ' Globals

#Region " Functions "

    ''' <summary>
    ''' Linear search that compares trimmed, lower-cased titles, so ' Big ' matches 'big'. Returns
    ''' the index of the first match, or -1 when there is no match or Fonts is empty.
    ''' </summary>
    Public Function FontExists(ByVal sFontName As String) As Integer
        Dim itemp As Integer = -1
        If Fonts.Count > 0 Then
            For loopc As Integer = 0 To Fonts.Count - 1
                If Fonts(loopc).Title.Trim.ToLower = sFontName.Trim.ToLower Then
                    itemp = loopc
                    Exit For
                End If
            Next
        End If
        Return itemp
    End Function

    ''' <summary>
    ''' Each list holds one ' - title' line per font, and LoadFinished prints it under the matching
    ''' heading.
    ''' </summary>
    Friend sImportSkipped As String = ""
    Friend sImportDupes As String = ""
    Friend sImportOver As String = ""
    Friend sImportRenamed As String = ""
    Friend sImportAdded As String = ""
    ''' <summary>
    ''' Set when the user picks Abort in AddFont's duplicate prompt. ReadFonts then stops after the
    ''' current font, and only LoadFinished clears the flag.
    ''' </summary>
    Friend bImportAbort As Boolean = False

    ''' <summary>
    ''' Leaves bImportAbort and bLoadFinished alone, because LoadFinished resets those.
    ''' </summary>
    Public Sub InitMessage()
        numprocessed = 0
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

        loadmessage = ""
    End Sub
    ''' <summary>
    ''' The title is cleaned before the lookup and before storage, so a title that differs only by
    ''' control characters or outer spaces counts as existing. oSett.DefaultExists picks the clash
    ''' action: d adds a duplicate, o replaces the existing entry at its index, s skips, r adds
    ''' under a new numbered title, and a asks the user each time.
    ''' </summary>
    Public Sub AddFont(ByVal newfont As FENVALINFont)
        'handles default action options
        newfont.Title = Cleantitle(newfont.Title)
        Dim iTemp As Integer = FontExists(newfont.Title)
        Dim sAct As String = oSett.DefaultExists
        Dim MyResponse As DialogResult
        Threading.Interlocked.Increment(numprocessed)

        If iTemp <> -1 Then
            'file already exists, lets handle the default action now.
            Select Case sAct
                Case "d", "s", "o", "r"
                    'do nothing
                Case "a"
                    Dim ModalMsg As New ModalMessage("A Font with the title '" & newfont.Title & "' already exists in the collection." & vbCrLf & "What would you like to do now?", "Font Exists", ModalMessage.eButtonPanel.Duplicate, ModalMessage.eIcon.Question)
                    MyResponse = ModalMsg.ShowDialog
                    ModalMsg.Dispose()
                    ' Yes, No, Ignore and Retry map to overwrite, skip, duplicate and rename.
                    ' Abort sets bImportAbort, so this font is left out. Any other result leaves
                    ' sAct as 'a', which matches no case below, so the font is counted only in
                    ' numprocessed.
                    Select Case MyResponse
                        Case Windows.Forms.DialogResult.Yes
                            sAct = "o"
                        Case Windows.Forms.DialogResult.No
                            sAct = "s"
                        Case Windows.Forms.DialogResult.Ignore
                            sAct = "d"
                        Case Windows.Forms.DialogResult.Retry
                            sAct = "r"
                        Case Windows.Forms.DialogResult.Abort
                            bImportAbort = True
                    End Select
            End Select
            If bImportAbort = False Then
                Select Case sAct
                    Case "d"
                        sImportDupes &= " - " & newfont.Title & vbCrLf
                        Fonts.Add(newfont)
                        Threading.Interlocked.Increment(numdupes)
                    Case "o"
                        sImportOver &= " - " & newfont.Title & vbCrLf
                        Fonts(iTemp) = newfont
                        Threading.Interlocked.Increment(numover)
                    Case "s"
                        sImportSkipped &= " - " & newfont.Title & vbCrLf
                        Threading.Interlocked.Increment(numskipped)
                    Case "r"
                        'auto-rename
                        Dim sBaseName As String = newfont.Title
                        ' A base of 12 or more is cut to 11, so base plus "2" is 12 characters.
                        If sBaseName.Length > 11 Then
                            sBaseName = Left(sBaseName, 11)
                        End If
                        ' Suffixes start at 2 and rise until FontExists finds no match. For
                        ' example, with 'Logo' present and 'Logo2' taken, the new title is
                        ' 'Logo3'.
                        Dim iSuffix As Integer = 2
                        Dim sname As String = sBaseName & iSuffix.ToString
                        Dim finished As Boolean = False
                        Dim skip As Boolean = False
                        While finished = False
                            Dim iFound As Integer = FontExists(sname)
                            If iFound = -1 Then
                                finished = True
                            Else
                                Threading.Interlocked.Increment(iSuffix)
                                ' When the suffix gains a digit (it starts with 1 and ends with 0,
                                ' as 10 does) and the name would pass 12 characters, one letter is
                                ' dropped from the base. With an 11-letter base, suffixes 2 to 9
                                ' give 12 characters; 10 would give 13, so the base shrinks to 10
                                ' letters and the next try is that base plus '10'.
                                If Left(iSuffix.ToString, 1) = "1" And Right(iSuffix.ToString, 1) = "0" Then
                                    If sBaseName.Length + iSuffix.ToString.Length > 12 Then
                                        'too long, need to chop off another letter and try again.
                                        sBaseName = Left(sBaseName, sBaseName.Length - 1)
                                        ' If the base runs out of letters, the font is recorded as
                                        ' skipped instead of renamed.
                                        If sBaseName.Length = 0 Then
                                            finished = True
                                            skip = True
                                        End If
                                    End If
                                End If
                                sname = sBaseName & iSuffix.ToString
                            End If
                        End While
                        If skip = False Then
                            ' The log keeps the cleaned original title next to the new one.
                            sImportRenamed &= " - " & newfont.Title & " -> " & sname & vbCrLf
                            newfont.Title = sname
                            Fonts.Add(newfont)
                            Threading.Interlocked.Increment(numrenamed)
                        Else
                            sImportSkipped &= " - " & newfont.Title & vbCrLf
                            Threading.Interlocked.Increment(numskipped)
                        End If
                End Select
            End If
        Else
            'add the template to config
            Fonts.Add(newfont)
            sImportAdded &= " - " & newfont.Title & vbCrLf
            Threading.Interlocked.Increment(numadded)
        End If

    End Sub

    ''' <summary>
    ''' Removes every character with a code from 0 to 31, tabs and line breaks included, and then
    ''' trims outer whitespace. For example, 'Big' &amp; vbTab &amp; 'Font ' becomes 'BigFont'.
    ''' </summary>
    Public Function Cleantitle(ByVal sString As String) As String
        Dim stemp As String = sString
        For loopc As Integer = 0 To 31
            stemp = stemp.Replace(Chr(loopc), "")
        Next
        stemp = stemp.Trim
        Return stemp
    End Function

    ''' <summary>
    ''' Acts only after ReadFonts has set bLoadFinished. The summary is built when bShowMsg is set
    ''' or the import was aborted, with sections in the order skipped, renamed, overwritten,
    ''' duplicates, added, each only when its count is above zero. It is shown only when bShowMsg is
    ''' True; otherwise it stays in loadmessage.
    ''' </summary>
    Public Sub LoadFinished(ByVal bShowMsg As Boolean)
        If bLoadFinished Then
            If bShowMsg Or bImportAbort Then
                If bImportAbort Then
                    loadmessage &= "Font Import Aborted (" & numprocessed & ")!" & vbCrLf & vbCrLf
                Else
                    loadmessage &= "Font Import Finished (" & numprocessed & ")!" & vbCrLf & vbCrLf
                End If
                If numskipped > 0 Then
                    loadmessage &= "Skipped Fonts (" & numskipped & ")" & vbCrLf & sImportSkipped
                End If

                If numrenamed > 0 Then
                    loadmessage &= "Auto-Renamed (" & numrenamed & ")" & vbCrLf & sImportRenamed
                End If

                If numover > 0 Then
                    loadmessage &= "Overwritten (" & numover & ")" & vbCrLf & sImportOver
                End If

                If numdupes > 0 Then
                    loadmessage &= "Duplicates (" & numdupes & ")" & vbCrLf & sImportDupes
                End If

                If numadded > 0 Then
                    loadmessage &= "Fresh Added (" & numadded & ")" & vbCrLf & sImportAdded
                End If
            End If

            ' Clearing both flags here means a second call does nothing until ReadFonts finishes
            ' again, and the next import starts without the abort flag.
            bLoadFinished = False
            bImportAbort = False
            If bShowMsg Then
                Dim msgres As New ModalMessage(loadmessage, "Fonts Loaded", ModalMessage.eButtonPanel.OkOnly, ModalMessage.eIcon.Info)
                msgres.ShowDialog()
                msgres.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Expects oBin to sit just past the four marker bytes of the first font, and lFontOff to hold
    ''' the start of that font's character data. Each font is queued rather than added directly.
    ''' When bImportAbort is set, the loop ends after the font just read.
    ''' </summary>
    Public Sub ReadFonts()
        Dim bMore As Boolean = True
        While bMore
            bMore = False
            Dim newfont As FENVALINFont = ReadFont()
            MainForm.AddFontQueue.Enqueue(newfont)
            If bImportAbort = False Then
                If oBin.EOF = False Then
                    ' A following 55 AA 00 FF marker, the same bytes PrepareFontOutput writes at
                    ' the head, means another font follows. The four bytes are consumed here,
                    ' which is why ReadFont takes its header start as the current position minus
                    ' 4.
                    If BinFunctions.ConvertByteArrayToHex(oBin.ReadBytes(4)) = "55AA00FF" Then
                        ' Moves lFontOff past this font's data (iBlockSize bytes, set by ReadFont)
                        ' and the next 213-byte header, onto the next font's character data.
                        lFontOff = lFontOff + (iBlockSize + 212 + 1)
                        bMore = True
                    Else
                        bLoadFinished = True
                    End If
                Else
                    bLoadFinished = True
                End If
            Else
                bLoadFinished = True
            End If
        End While
    End Sub


    ''' <summary>
    ''' Parses one header and its character block and leaves oBin at the end of the block. Header
    ''' offsets are: 4 name length, 5 to 20 name, 21 type, 22 tabs plus one, 23 block size word, and
    ''' 25 to 212 the 94 character offset words.
    ''' </summary>
    Public Function ReadFont() As FENVALINFont
        Dim bSize As Byte
        Dim sName As String = ""
        Dim bTabs As Byte
        Dim bFontType As Byte
        Dim lTemp As Long

        Dim lChar As Integer
        Dim inext As Integer
        Dim lHdrStart As Long = oBin.CurrentPosition - 4

        'read header
        bSize = oBin.ReadByte()
        ' Names longer than the 16-byte field are cut to 16 bytes.
        If bSize > 16 Then
            bSize = 16
        End If
        sName = BinFunctions.ConvertByteArrayToString(oBin.ReadBytes(bSize), "ascii")
        ' Skips the unused rest of the name field so the type byte at header offset 21 is read
        ' next; a 5-byte name skips 11 bytes.
        inext = 12 - bSize + 4
        oBin.Seek(inext)

        bFontType = oBin.ReadByte
        ' The stored tabs count is one higher than the real value; a stored 0 is held at 0 rather
        ' than going negative.
        bTabs = CByte(BinFunctions.Larger(oBin.ReadByte - 1, 0L))


        Dim newfont As New FENVALINFont(sName, CInt(bTabs), CType(bFontType, eFontType))
        newfont.HdrStart = lHdrStart
        newfont.HdrEnd = lHdrStart + 212
        ' The header spans 213 bytes, so character data begins at HdrStart + 213.
        newfont.DataStart = newfont.HdrEnd + 1
        lChar = 0
        lTemp = 0

        iBlockSize = oBin.ReadWord

        newfont.DataEnd = newfont.DataStart + iBlockSize

        ' One offset for each printable character from '!' (code 33) to '~' (code 126); &HFFFF
        ' marks an undefined character.
        For lChar = 0 To 93
            newfont.Chars(lChar).Offset = oBin.ReadWord
        Next

        ' lTemp is the start of the character block, used at the end to jump past it.
        lTemp = oBin.CurrentPosition

        For lChar = 0 To 93
            If newfont.Chars(lChar).Offset <> &HFFFF Then
                ' Offsets count from lFontOff, the start of this font's character data.
                oBin.SetPosition(lFontOff + newfont.Chars(lChar).Offset)
                Dim bW As Byte = oBin.ReadByte
                ' Width and height are capped at the 30 by 12 cell grid.
                If bW > 30 Then
                    bW = 30
                End If
                Dim bH As Byte = oBin.ReadByte
                If bH > 12 Then
                    bH = 12
                End If
                newfont.Chars(lChar) = New chardef(Chr(lChar + 33), newfont.Chars(lChar).Offset, bW, bH)

                Dim bChar As Byte = 0
                Dim bHex As Byte = 0
                Dim bAttr As Byte = 0
                Dim bPosY As Byte = 1
                Dim finished As Boolean = False
                Dim bColor As Byte = 7
                Dim bBack As Byte = 0
                Dim bSeg As Byte = 1
                ' &H0D starts a new row and resets the column, 0 ends the character, and any other
                ' byte is a cell. In color fonts each cell is followed by an attribute byte: the
                ' high nibble is the background and the low nibble the foreground, so &H4E gives
                ' background 4 and foreground 14. Cells of non-color fonts stay 7 on 0.
                While finished = False
                    bChar = oBin.ReadByte
                    While bChar = &HD
                        bPosY += CByte(1)
                        bSeg = 1
                        bChar = oBin.ReadByte
                    End While
                    If bChar = 0 Then
                        finished = True
                    End If
                    If finished = False Then
                        bHex = bChar
                        If bFontType = eFontType.Color Then
                            bAttr = oBin.ReadByte
                            bBack = CByte(Math.Floor(bAttr / 16))
                            bColor = CByte(bAttr Mod 16)
                        End If
                        ' Cells beyond 30 columns or 12 rows are still read from the stream but
                        ' are not stored.
                        If bSeg <= 30 And bPosY <= 12 Then
                            newfont.Chars(lChar).CharData(bSeg, bPosY) = New CharDataChar(bHex, CType(bColor, eColor), CType(bBack, eColor))
                        End If
                        bSeg += CByte(1)
                    End If
                End While
                ' bPosY ends as the number of rows read; when that differs from the declared
                ' height and fits the grid, it becomes ActualHeight.
                If bPosY <> bH And bPosY <= 12 Then
                    newfont.Chars(lChar).ActualHeight = bPosY
                End If

                newfont.Chars(lChar).ResizeData()
            Else
                newfont.Chars(lChar).CharData = Nothing
            End If

        Next

        ' Jumps past the whole character block, however far the per-character reads went.
        oBin.SetPosition(lTemp + iBlockSize)
        Return newfont
    End Function


    ''' <summary>
    ''' Writes a font in the layout ReadFont parses: a 213-byte header followed by the character
    ''' block. The block is built as a hex string with two digits per byte. lPos counts its bytes,
    ''' so it gives each character's start offset and ends as the block size.
    ''' </summary>
    Public Function PrepareFontOutput(ByVal fnt As FENVALINFont) As Byte()

        'construct char definition map
        Dim iCharMap(93) As Integer
        Dim lChar As Integer
        Dim sCharData As String
        Dim lPos As Integer
        Dim lseg As Integer
        Dim lrow As Integer

        For lChar = 0 To 93
            iCharMap(lChar) = &HFFFF
        Next
        lPos = 0
        sCharData = ""

        For lChar = 0 To 93
            ' The iCharMap check skips characters already mapped as aliases further down, so
            ' characters that shared one offset when read still share a single definition.
            If fnt.Chars(lChar).Offset <> &HFFFF And iCharMap(lChar) = &HFFFF Then
                iCharMap(lChar) = lPos
                'char data def - w/h
                sCharData &= Right("0" & Hex(fnt.Chars(lChar).MaxWidth).ToUpper, 2)
                sCharData &= Right("0" & Hex(fnt.Chars(lChar).MaxHeight).ToUpper, 2)
                lPos += 2
                ' Each row stops at the first empty or zero cell. 0D goes between rows but not
                ' after the last, and 00 ends the character, matching what ReadFont expects.
                For lrow = 1 To fnt.Chars(lChar).ActualHeight
                    For lseg = 1 To fnt.Chars(lChar).MaxWidth
                        If fnt.Chars(lChar).CharData(lseg, lrow) Is Nothing Then
                            lseg = fnt.Chars(lChar).MaxWidth + 1
                        Else
                            If fnt.Chars(lChar).CharData(lseg, lrow).Character = 0 Then
                                lseg = fnt.Chars(lChar).MaxWidth + 1
                            Else
                                sCharData &= Right("00" & Hex(fnt.Chars(lChar).CharData(lseg, lrow).Character).ToUpper, 2)
                                lPos += 1
                                If fnt.Type = PellaVik.eFontType.Color Then
                                    ' Background then foreground, one hex digit each, make the
                                    ' attribute byte; background 4 and foreground 14 give '4E'.
                                    sCharData &= Hex(CInt(fnt.Chars(lChar).CharData(lseg, lrow).BackColor)).ToUpper
                                    sCharData &= Hex(CInt(fnt.Chars(lChar).CharData(lseg, lrow).ForeColor)).ToUpper
                                    lPos += 1
                                End If
                            End If
                        End If
                    Next
                    If lrow <> fnt.Chars(lChar).ActualHeight Then
                        sCharData &= "0D"
                        lPos += 1
                    End If
                Next
                sCharData &= "00"
                lPos += 1
                If lChar < 93 Then
                    ' Later characters with the same stored Offset point to this definition
                    ' instead of being written again.
                    For leftC As Integer = lChar + 1 To 93
                        If fnt.Chars(lChar).Offset = fnt.Chars(leftC).Offset Then
                            iCharMap(leftC) = iCharMap(lChar)
                        End If
                    Next
                End If
            End If
        Next
        'make final byte array from both parts of file.
        'chardefs
        Dim bChars As Byte() = BinFunctions.ConvertHexToByteArray(sCharData)
        'fontheader
        Dim bHeadData(212) As Byte
        ' The marker that ReadFonts looks for between fonts.
        bHeadData(0) = &H55
        bHeadData(1) = &HAA
        bHeadData(2) = &H0
        bHeadData(3) = &HFF
        bHeadData(4) = CByte(fnt.Title.Length)
        BinFunctions.UpdateByteArray(bHeadData, BinFunctions.ConvertStringToByteArray(fnt.Title, "ascii"), 5)
        bHeadData(21) = CByte(fnt.Type)
        ' Tabs are stored plus one, which ReadFont undoes.
        bHeadData(22) = CByte(fnt.Tabs + 1)
        BinFunctions.UpdateByteArray(bHeadData, BinFunctions.ConvertWordToByteLE(CUShort(lPos)), 23)

        For lChar = 0 To 93
            ' Undefined characters keep &HFFFF. Each word goes at 25 plus twice the index, so the
            ' last one fills bytes 211 and 212.
            BinFunctions.UpdateByteArray(bHeadData, BinFunctions.ConvertWordToByteLE(CUShort(iCharMap(lChar))), 25 + (lChar * 2))
        Next

        Return BinFunctions.MergeByteArrays(bHeadData, bChars)

    End Function

#End Region ' Functions

End Module
