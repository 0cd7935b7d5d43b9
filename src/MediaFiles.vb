''' <summary>
''' Builds the preview screen and writes it out. Screen, LinesUsed, MaxY and the colour globals are
''' shared state: DetermineImageHeight sets LinesUsed and MaxY, ScreenFromFont sizes and fills
''' Screen from MaxY, and the bitmap and export routines read Screen up to LinesUsed.
''' </summary>
Public Module MediaFiles

#Region "Media Output"
    ''' <summary>
    ''' Measures the preview in pixels, with cw by ch cells wrapped at width iw. As a side effect it
    ''' sets LinesUsed and MaxY in character rows, so it must run before ScreenFromFont, which sizes
    ''' the screen from MaxY.
    ''' </summary>
    Public Function DetermineImageHeight(ByVal Fnt As FENVALINFont, ByVal cw As Integer, _
                                         ByVal ch As Integer, ByVal iw As Integer) As Integer
        Dim DetHeight As Integer = 0
        Dim xc As Integer
        Dim prevh As Integer = 0
        Dim LineHeight As Integer = 0
        Dim lEndsAt As Integer = 0
        Dim bIsOK As Boolean
        Dim objChar As chardef
        Dim i As Integer

        ''Determine count of loops (positions 0-93 if 'F' or length of string if 'P')
        i = 0
        lEndsAt = 0
        bIsOK = True
        objChar = Nothing

        ' Full preview walks font positions 0-93. Text preview walks DefaultPreviewText from 1
        ' because Mid is 1-based.
        If Globals.oSett.DefaultPreview = "f" Then  'full fenvalin preview
            i = 0
            lEndsAt = 93
        Else    'user text preview
            i = 1
            lEndsAt = Globals.oSett.DefaultPreviewText.Length
        End If

        Globals.LinesUsed = 0

        ''Main loop
        For Y As Integer = i To lEndsAt

            ''First make sure it's ok to grab the character def from the font
            If Globals.oSett.DefaultPreview = "f" Then
                ' In full preview an Offset of 65535 marks a position the font does not define. It
                ' is skipped and takes no room.
                If Fnt.Chars(Y).Offset <> 65535 Then
                    bIsOK = True
                Else
                    bIsOK = False
                End If
            Else
                bIsOK = True
            End If

            If bIsOK Then
                ''now grab the character def
                If Globals.oSett.DefaultPreview = "f" Then
                    objChar = Fnt.Chars(Y)
                Else
                    xc = Asc(Mid(Globals.oSett.DefaultPreviewText, Y, 1))
                    ' A space draws nothing but advances Tabs plus 3 cells. With Tabs 1 and cw 8
                    ' that is 32 pixels.
                    If xc = 32 Then
                        ''space char
                        If (prevh + (Fnt.Tabs * cw) + (3 * cw)) > (iw - cw) Then
                            ''if the next char and this plus the tab width is less than
                            ''the total image width, then add this line to the current
                            ''height and start a new line, otherwise just add the
                            ''character spacing to the line length.
                            ''here NOW we changed it to the tab width plus 3 spaces
                            DetHeight += (LineHeight + 1) * ch
                            ' Each finished line adds its tallest glyph plus one blank row. This
                            ' matches upperc advancing by lineh and then 1 in ScreenFromFont.
                            LinesUsed += (LineHeight + 1)
                            prevh = 0
                            LineHeight = 0
                        End If
                        prevh += (Fnt.Tabs * cw) + (3 * cw)
                        bIsOK = False
                    Else
                        ''convert the ASC of the preview values to index of the 
                        ''character definitions
                        objChar = Fnt.Chars(xc - 33)
                        If objChar Is Nothing Then
                            If (xc >= 97 And xc <= 122) Then
                                ''try the uppercase value of this character
                                If Not Fnt.Chars(xc - 65) Is Nothing Then
                                    objChar = Fnt.Chars(xc - 65)
                                End If
                            ElseIf (xc >= 65 And xc <= 90) Then
                                ' Uppercase falls back to the lowercase glyph. 'A' (65) minus 1 is
                                ' 64, the index 'a' (97) gets from 97 minus 33.
                                If Not Fnt.Chars(xc - 1) Is Nothing Then
                                    objChar = Fnt.Chars(xc - 1)
                                End If
                            End If
                        End If
                    End If
                End If

                ''Finally, measure the character
                If bIsOK Then
                    ' The first glyph on a line sets LineHeight, and the check below keeps the
                    ' tallest.
                    If LineHeight = 0 Then
                        LineHeight = objChar.ActualHeight
                    End If
                    ' One cell stays free at the right edge, because a glyph wraps if its spacing
                    ' and width would pass iw minus cw. With iw 640 and cw 8, a line may reach 632
                    ' pixels.
                    If prevh + (Fnt.Tabs * cw) + (objChar.MaxWidth * cw) > iw - cw Then
                        ''if the next char and this plus the tab width is less than
                        ''the total image width, then add this line to the current
                        ''height and start a new line, otherwise just add the
                        ''character spacing to the line length.
                        DetHeight += (LineHeight + 1) * ch
                        LinesUsed += (LineHeight + 1)
                        prevh = 0
                        LineHeight = 0
                    End If
                    If LineHeight < objChar.ActualHeight Then
                        LineHeight = objChar.ActualHeight
                    End If
                    prevh += (Fnt.Tabs * cw) + (objChar.MaxWidth * cw)
                End If
            End If
        Next

        ''now save the DetHeight and return it
        DetHeight += (LineHeight * ch)

        ' The last line adds no blank row in pixels, but it gets 8 extra character rows of margin.
        ' A single 10-row line gives LinesUsed 18.
        LinesUsed += (LineHeight + 8)
        MaxY = LinesUsed

        ' 100 pixels of slack are added below the last line.
        Return DetHeight + 100
    End Function
    ''' <summary>
    ''' Renders Screen rows minY to LinesUsed into an 8-bit indexed bitmap using the AnsiColorsARGBM
    ''' palette. Each cell is 8 pixels wide and 16 rows tall, or 8 rows with bSmallFnt. With
    ''' nocolors every cell is drawn as index 7 on index 0.
    ''' </summary>
    Public Function ScreenToBitmap(Optional ByVal bSmallFnt As Boolean = False, _
                                   Optional ByVal nocolors As Boolean = False) As Bitmap
        ''Populate the entire table of palette indices in the array first and
        ''then create the bitmap from it all at once using BitmapSource.Create,
        ''which is much faster than locking the bitmap in memory and writing
        ''pixels one at a time.

        Dim bTemp As Byte                   ''Temporary value byte
        Dim iCharHeight As Integer          ''How tall each character is
        Dim iChar As Byte                   ''Character from the DOS font - its codepoint
        Dim bCharLine As Byte               ''Byte that contains individual bits for the line of a character
        Dim actFnt As Ansifntdef            ''The Ansi font we are going to use to draw the text
        Dim bBackColor As Integer           ''Temp storage for the background color

        Dim x As Integer                    ''Bitmap char Width
        Dim cX As Integer                   ''For() For X coordinate within font; ScreenChar X coordinate
        Dim cY As Integer                   ''For() loop through bits in Y Coordinate; ScreenChar Y coordinate
        Dim cBitY As Integer                ''For() loop for bits in Character within Y 
        Dim cBitX As Integer                ''For() loop for bit X coordinate

        Dim imageW As Integer
        Dim imageH As Integer
        Dim PxFmt As System.Windows.Media.PixelFormat
        Dim PxBuff() As Byte
        Dim oPal As System.Windows.Media.Imaging.BitmapPalette
        Dim cnt As Integer

        ''set defaults
        bTemp = 0
        x = 0
        cY = 0
        cX = 0
        iChar = 0
        bCharLine = 0
        iCharHeight = 0
        bBackColor = 0
        Dim iForeColor As Integer = 0
        cnt = 0

        If bSmallFnt Then
            x = 8
            iCharHeight = 8
            actFnt = Globals.DosFnt80x50
        Else
            x = 8
            iCharHeight = 16
            actFnt = Globals.DosFnt80x25
        End If

        ''***************************************************************************
        '' Set up the bitmap -- Here we create the bitmap to the appropriate size
        ''                      in accord with the number of lines used.  Also we set
        ''                      the pixel format (PxFmt) to Indexed8, which gives
        ''                      us a 256 color palette coupled with 1 byte of data
        ''                      for each pixel, 8 bits.
        ''***************************************************************************
        imageW = (Globals.maxX * x)
        ' The loops write (maxX - minX + 1) cells of 8 pixels per pixel row over (LinesUsed - minY
        ' + 1) text rows. That matches imageW and imageH only when minX and minY are 1.
        imageH = Globals.LinesUsed * iCharHeight
        ScreenToBitmap = Nothing

        PxFmt = System.Windows.Media.PixelFormats.Indexed8
        ' ReDim takes an upper bound, so the buffer is one byte longer than imageW*imageH.
        ReDim PxBuff(imageH * imageW)

        ''We also set up the palette colors which we use with our indexed bytes
        oPal = New System.Windows.Media.Imaging.BitmapPalette(Globals.AnsiColorsARGBM)

        ' -- For each screen line, each pixel row of a character and each screen
        ' --    character, look up the bits of the character in the DOS font and
        ' --    write the foreground color index for each set bit and the
        ' --    background color index for each bit that is not set.

        iForeColor = 7
        For cY = Globals.minY To Globals.LinesUsed
            For cBitY = 0 To iCharHeight - 1   ''loop through the appropriate # of bits per char (8 for 8x8, etc)

                For cX = Globals.minX To Globals.maxX   ''loop through each screen character 1-maxX
                    iChar = Globals.Screen(cX, cY).DosChar
                    ' FntBits holds two hex digits per pixel row, so row cBitY starts at character
                    ' cBitY*2+1. Row 3 reads characters 7 and 8.
                    bCharLine = BinFunctions.ConvertHexToDec(Mid(actFnt.FntBits(iChar), (cBitY * 2) + 1, 2))

                    ' Bold is 0 or 8, so the sum is a palette index from 0 to 15. ForeColor 4 with
                    ' Bold 8 gives 12.
                    iForeColor = Globals.Screen(cX, cY).ForeColor + Globals.Screen(cX, cY).Bold
                    bBackColor = Globals.Screen(cX, cY).BackColor

                    For cBitX = 0 To x - 1   ''loop through each bit in the 8 byte font definition where 1 = FG and 0 = BG
                        If BinFunctions.ExamineBit(bCharLine, cBitX + 1) Then   ''FG
                            ''Foreground Color
                            If nocolors Then
                                bTemp = 7
                            Else
                                bTemp = iForeColor
                            End If
                        Else    ''BG
                            If nocolors Then
                                bTemp = 0
                            Else
                                bTemp = bBackColor
                            End If
                        End If
                        PxBuff(cnt) = bTemp
                        cnt += 1
                    Next    ''bit x loop end
                Next    ''screenchar x loop end
            Next    ''bit y loop end
        Next    ''screenchar y loop end

        Try
            ''now create the BitmapSource with the appropriate byte buffer
            Dim bm1 As System.Windows.Media.Imaging.BitmapSource
            Dim bmp As System.Windows.Media.Imaging.BmpBitmapEncoder
            ' Indexed8 stores one byte per pixel and the buffer is filled row by row, so the
            ' stride equals imageW. For example, 80 columns give 640 pixels and a 640-byte stride.
            bm1 = System.Windows.Media.Imaging.BitmapSource.Create(imageW, imageH, _
                                                                   96.0, 96.0, _
                                                                   PxFmt, oPal, _
                                                                   PxBuff, imageW)

            ''encode it as an output stream into a memory object
            bmp = New System.Windows.Media.Imaging.BmpBitmapEncoder()
            bmp.Frames.Add(System.Windows.Media.Imaging.BitmapFrame.Create(bm1))
            ' The stream is left open because an Image read with Image.FromStream needs its stream
            ' open for the image's lifetime.
            Dim oMs As New System.IO.MemoryStream()
            bmp.Save(oMs)
            ''Create a bitmap object and have it acquire the memory stream
            ''as its source
            Return CType(Image.FromStream(oMs), Bitmap)
        Catch ex As Exception   ''If something went wrong create a placeholder bitmap
            ' Any failure while creating or encoding returns a 100 by 100 placeholder instead of
            ' raising an exception.
            Return New Bitmap(100, 100, 100, System.Drawing.Imaging.PixelFormat.Format8bppIndexed, New IntPtr(0))
        End Try
    End Function
    ''' <summary>
    ''' Returns a new grid with bounds 0 to iWidth and 0 to iHeight. Cells inside both grids are
    ''' copied from aArr and cells beyond its bounds get a new ScreenChar. Indices below minX and
    ''' minY are left unset.
    ''' </summary>
    Public Function ResizeScreen(ByVal aArr As ScreenChar(,), ByVal iWidth As Integer, ByVal iHeight As Integer) As ScreenChar(,)
        Dim Result(iWidth, iHeight) As ScreenChar
        For x As Integer = Globals.minX To iWidth
            For y As Integer = Globals.minY To iHeight
                If x <= UBound(aArr, 1) And y <= UBound(aArr, 2) Then
                    Result(x, y) = aArr(x, y)
                Else
                    Result(x, y) = New ScreenChar()
                End If
            Next
        Next
        Return Result
    End Function
    ''' <summary>
    ''' Clears Screen to MaxY rows and draws the whole font or the preview text into it. It marks
    ''' which characters in lstChars were drawn (in the full preview only) and, for colour fonts,
    ''' which of the 16 colours are used in lstCols.
    ''' </summary>
    Public Sub ScreenFromFont(ByVal fnt As FENVALINFont)
        ''do some cleanup first -- let's start with a blank screen
        If Globals.oSett.DefaultForeColor > 7 Then
            ' A default above 7 is split into a base colour plus Bold 8, so 14 becomes ForeColor 6
            ' with Bold 8. The exporters add the two back together.
            Globals.ForeColor = Globals.oSett.DefaultForeColor - 8
            Globals.Bold = 8
        Else
            Globals.ForeColor = Globals.oSett.DefaultForeColor
            Globals.Bold = 0
        End If
        Globals.BackColor = Globals.oSett.DefaultBackColor
        Globals.LineWrap = True
        Globals.Blink = False
        Globals.Reversed = False
        ReDim Globals.Screen(Globals.maxX, Globals.MaxY)

        For X As Integer = Globals.minX To Globals.maxX
            For Y As Integer = Globals.minY To Globals.MaxY
                Globals.Screen(X, Y) = New ScreenChar()
            Next
        Next

        ' nextc and upperc are the 1-based column and row, in cells, where the next glyph starts.
        ' lineh is the tallest glyph height on the current line.
        Dim lineh As Integer = 1
        Dim nextc As Integer = 1
        Dim upperc As Integer = 1
        Dim xc As Integer
        Dim CharDef As chardef = Nothing
        Dim i As Integer = 0
        Dim TheEnd As Integer = 0
        Dim bDraw As Boolean = True
        Dim CharNum As Byte = 0

        Globals.XPos = Globals.minX
        Globals.YPos = Globals.minY
        If fnt.Type = eFontType.Outline Then
            If Globals.oSett.DefaultHideCtrlChrs Then
                ' Outline codes &H40-&H4F are looked up at index CharNum - &H40, so entry &HF
                ' serves code &H4F. It is set here from the hide setting before any drawing.
                Globals.oOutMaps(Globals.oSett.DefaultOutlineStyle)(&HF) = &H20
            Else
                Globals.oOutMaps(Globals.oSett.DefaultOutlineStyle)(&HF) = &HF7
            End If
        End If

        Erase Globals.aColUsage
        ' Holds a count per palette index 0-15. It is filled while drawing colour fonts and read
        ' at the end to tick lstCols.
        ReDim Globals.aColUsage(0 To 15)

        ''Determine count of loops (positions 0-93 if 'F' or length of string if 'P')
        If Globals.oSett.DefaultPreview = "f" Then  'full fenvalin preview
            i = 0
            TheEnd = 93
        Else    'user text preview
            i = 1
            TheEnd = Globals.oSett.DefaultPreviewText.Length
        End If

        For Y As Integer = i To TheEnd
            ''First make sure it's ok to grab the character def from the font
            If Globals.oSett.DefaultPreview = "f" Then
                If fnt.Chars(Y).Offset <> 65535 Then
                    bDraw = True
                Else
                    bDraw = False
                End If
            Else
                bDraw = True
            End If

            If bDraw Then
                ''Mark the character as used (yellow) without triggering the check handler
                ' Only the full preview shows the list, and only there is Y a character index.
                If Globals.oSett.DefaultPreview = "f" Then
                    Globals.bSuppressCheckChange = True
                    Globals.oMain.lstChars(Y).Checked = True
                    Globals.oMain.lstChars(Y).ForeColor = Color.FromArgb(255, 255, 0)
                    Globals.bSuppressCheckChange = False
                End If

                ''now grab the character def
                If Globals.oSett.DefaultPreview = "f" Then
                    CharDef = fnt.Chars(Y)
                Else
                    xc = Asc(Mid(Globals.oSett.DefaultPreviewText, Y, 1))
                    If xc = 32 Then
                        ''space char
                        If nextc + fnt.Tabs + 3 > (Globals.maxX - 1) Then
                            ''if the next char and this plus the tab width is less than
                            ''the total image width, then add this line to the current
                            ''height and start a new line, otherwise just add the
                            ''character spacing to the line length.
                            If nextc > (Globals.maxX - 1) Then
                                nextc += 1
                                CharNum = 255
                                ' The loop leaves upperc at upperc + lineh, the same as the Else
                                ' branch.
                                For ycx As Long = upperc To upperc + lineh
                                    upperc = CInt(ycx)
                                    SetChar(CharNum)
                                Next ycx
                            Else
                                upperc += lineh
                            End If
                            ' The extra row is the blank gap between text lines that
                            ' DetermineImageHeight also counts.
                            upperc += 1
                            nextc = 1
                            lineh = 1
                        End If
                        ' A space advances Tabs + 3 cells and writes nothing.
                        nextc += fnt.Tabs + 3
                        bDraw = False
                    Else
                        ''convert the ASC of the preview values to index of the 
                        ''character definitions
                        CharDef = fnt.Chars(xc - 33)
                        If CharDef Is Nothing Then
                            If (xc >= 97 And xc <= 122) Then
                                ''try the uppercase value of this character
                                If Not fnt.Chars(xc - 65) Is Nothing Then
                                    CharDef = fnt.Chars(xc - 65)
                                End If
                            ElseIf (xc >= 65 And xc <= 90) Then
                                If Not fnt.Chars(xc - 1) Is Nothing Then
                                    CharDef = fnt.Chars(xc - 1)
                                End If
                            End If
                        End If
                    End If
                End If

                ''Finally, draw the character
                If bDraw Then
                    ' Uses the same right-margin rule as DetermineImageHeight, measured in cells
                    ' instead of pixels.
                    If nextc + fnt.Tabs + CharDef.MaxWidth > (Globals.maxX - 1) Then
                        ''if the next char and this plus the tab width is less than
                        ''the total image width, then add this line to the current
                        ''height and start a new line, otherwise just add the
                        ''character spacing to the line length.
                        If nextc > (Globals.maxX - 1) Then
                            nextc += 1
                            CharNum = 255
                            For ycx As Long = upperc To upperc + lineh
                                upperc = CInt(ycx)
                                SetChar(CharNum)
                            Next ycx
                        Else
                            upperc += lineh
                        End If
                        upperc += 1
                        nextc = 1
                        lineh = 1
                    End If
                    If lineh < CharDef.ActualHeight Then
                        ''track the tallest character on this line
                        lineh = CharDef.ActualHeight
                    End If
                    ''now once we have the proper character definition we'll draw
                    ''it at this location.
                    For cy As Integer = 1 To CharDef.ActualHeight
                        For cx As Integer = 1 To CharDef.MaxWidth
                            ' A row of glyph data ends at the first missing cell or Character 0.
                            ' The rest of that screen row is left unchanged.
                            If CharDef.CharData(cx, cy) Is Nothing Then
                                Exit For
                            End If
                            If CharDef.CharData(cx, cy).Character = 0 Then
                                Exit For
                            End If
                            ' Fonts other than Color keep the default colours set at the top.
                            If fnt.Type = eFontType.Color Then
                                ForeColor = CInt(CharDef.CharData(cx, cy).ForeColor)
                                BackColor = CInt(CharDef.CharData(cx, cy).BackColor)
                                ' A space shows no foreground and a full block (219) hides the
                                ' background, so neither counts toward colour usage.
                                If CharDef.CharData(cx, cy).Character <> 32 Then
                                    aColUsage(ForeColor) += 1
                                End If
                                If CharDef.CharData(cx, cy).Character <> 219 Then
                                    aColUsage(BackColor) += 1
                                End If
                                ' Colours 8-15 are stored as a base colour plus Bold 8, the form
                                ' the exporters read back.
                                If ForeColor > 7 Then
                                    ForeColor -= 8
                                    Bold = 8
                                Else
                                    Bold = 0
                                End If
                            End If
                            ' Glyph cell (1,1) lands on screen cell (nextc, upperc).
                            XPos = nextc + cx - 1
                            YPos = upperc + cy - 1
                            CharNum = CharDef.CharData(cx, cy).Character
                            If fnt.Type = eFontType.Outline AndAlso _
                               (CharNum >= &H40 And CharNum <= &H4F) Then
                                CharNum = CByte(oOutMaps(oSett.DefaultOutlineStyle)(CharNum - &H40))
                            End If
                            ''if we are on the top line of a outline character
                            ''and we are NOT showing the control characters, then
                            ''check for every & and on the last cell,
                            ''if the NEXT cell is not empty, then put a blank space in this cell
                            ''instead of the & character.
                            If CharNum = &H26 And oSett.DefaultHideCtrlChrs Then
                                If cx = CharDef.MaxWidth Then
                                    CharNum = &H20
                                ElseIf CharDef.CharData(cx + 1, cy) Is Nothing Then
                                    CharNum = &H20
                                ElseIf CharDef.CharData(cx + 1, cy).Character = 0 Then
                                    CharNum = &H20
                                End If
                            End If
                            ' SetChar drops cells outside the screen, so glyphs past maxX or MaxY
                            ' are clipped.
                            SetChar(CharNum)
                        Next
                    Next
                    ' The next glyph starts MaxWidth cells on, plus Tabs cells of spacing.
                    nextc += fnt.Tabs + CharDef.MaxWidth
                End If
            Else
                Globals.bSuppressCheckChange = True
                Globals.oMain.lstChars(Y).Checked = False
                Globals.oMain.lstChars(Y).ForeColor = Color.FromArgb(172, 172, 172)
                Globals.bSuppressCheckChange = False
            End If
        Next
        Globals.bSuppressCheckChange = True
        For cx As Integer = 0 To 15
            If aColUsage(cx) > 0 Then
                Globals.oMain.lstCols(cx).Checked = True
                Globals.oMain.lstCols(cx).Image = My.Resources.CheckMark
                Globals.oMain.lstCols(cx).ImageAlign = ContentAlignment.MiddleCenter
            Else
                Globals.oMain.lstCols(cx).Checked = False
                Globals.oMain.lstCols(cx).Image = Nothing
            End If
        Next
        Globals.bSuppressCheckChange = False

    End Sub
    ''' <summary>
    ''' Returns Screen rows minY to LinesUsed as plain text with CR LF after each row and no colour
    ''' codes.
    ''' </summary>
    Public Function ANSIScreenToASCIIByteArray() As Byte()
        Dim Outb() As Byte
        ' LenLast is the index of the last byte written. It starts at -1 and is incremented before
        ' each write.
        Dim LenLast As Integer = -1
        ' 82 bytes per row is 80 characters plus CR LF, so the buffer holds rows of up to 80
        ' columns.
        ReDim Outb((82 * LinesUsed))

        Dim LenLastLine As Long = 0
        Globals.XPos = 1
        Globals.YPos = 1
        Globals.ForeColor = 7
        Globals.BackColor = 0
        For y As Integer = minY To LinesUsed
            For x As Integer = minX To Globals.maxX
                If (Screen(x, y).DosChar <> 32) Then
                    LenLastLine = LenLast
                End If
                ' When the last column is blank, the write position goes back to just after the
                ' last non-space character, dropping trailing spaces.
                If (x = Globals.maxX) And (Screen(x, y).DosChar = 32) Then
                    LenLast = CInt(LenLastLine + 1)
                    Exit For
                End If
                ''if there's nothing left in the array to read then
                ''exit, if it's reached the end of the line (255) then write a space
                If Screen(x, y).DosChar = 0 Then Exit For
                If Screen(x, y).DosChar <> 255 Then
                    LenLast += 1
                    Outb(LenLast) = Screen(x, y).DosChar
                Else
                    LenLast += 1
                    Outb(LenLast) = &H20
                End If
            Next
            LenLast += 1
            Outb(LenLast) = &HD
            LenLast += 1
            Outb(LenLast) = &HA
            LenLastLine = LenLast
            ' This is true only when y is a multiple of 100, so messages are pumped every 100
            ' rows.
            If (y / 100) = CInt(y / 100) Then
                System.Windows.Forms.Application.DoEvents()
            End If
        Next
        ' Trims to LenLast + 1 bytes, the length actually written.
        ReDim Preserve Outb(LenLast)
        ''now return the byte array
        ANSIScreenToASCIIByteArray = Outb
    End Function
    ''' <summary>
    ''' Writes the current character and colour globals at XPos, YPos. Positions outside minX..maxX
    ''' and minY..MaxY are ignored.
    ''' </summary>
    Public Sub SetChar(ByVal byteChar As Byte)
        If XPos >= minX And XPos <= Globals.maxX And YPos >= minY And YPos <= Globals.MaxY Then
            ''set the character
            Screen(XPos, YPos).DosChar = byteChar
            ''set the color and attributes
            Screen(XPos, YPos).ForeColor = ForeColor
            Screen(XPos, YPos).BackColor = BackColor
            Screen(XPos, YPos).Bold = Bold
            Screen(XPos, YPos).Blink = Blink
            Screen(XPos, YPos).Reversed = Reversed
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Writes the screen with PCB colour codes. Each code is 4 bytes: two fixed bytes, then the
    ''' background and the foreground as one hex digit each. A code is written at the start and
    ''' wherever the colour changes.
    ''' </summary>
    Public Function OutputPCB(ByVal sOutFile As String) As String()
        Dim Output() As Byte
        Dim x As Integer
        ' The worst case per cell is a 4-byte code plus the character. Each row adds CR LF, and
        ' the opening code needs 4 more bytes.
        ReDim Output((LinesUsed * maxX * 5) + (LinesUsed * 2) + 4)
        Dim LenLastLine As Long = 0
        Dim LenLast As Long = 0

        Globals.XPos = Globals.minX
        Globals.YPos = minY
        ' ForeColor and BackColor are reused to hold the last colour written, so an export
        ' overwrites the drawing colours.
        Globals.ForeColor = 7
        Globals.BackColor = 0

        Output(LenLast) = &H40
        Output(LenLast + 1) = &H58
        ' Each colour must be 0-15 to fit in one hex digit. BackColor 1 with ForeColor 14 gives
        ' the digits 1 and E.
        Output(LenLast + 2) = CByte(Asc(Hex(BackColor)))
        Output(LenLast + 3) = CByte(Asc(Hex(ForeColor).ToUpper))
        LenLast += 4
        LenLastLine = LenLast

        For y As Integer = minY To LinesUsed
            For x = minX To Globals.maxX
                ' When the last column is blank, the position rewinds to just after the last
                ' non-space character, dropping the trailing spaces and their colour codes. The
                ' colour is then unknown, so the next character written sets it again.
                If (x = Globals.maxX) And (Screen(x, y).DosChar = 32) Then
                    LenLast = LenLastLine
                    ForeColor = -1
                    Exit For
                End If
                ' Characters 0, 13 and 255 end the row, and nothing after them on that row is
                ' written.
                If (Screen(x, y).DosChar <> 0) And (Screen(x, y).DosChar <> 13) And Screen(x, y).DosChar <> 255 Then
                    ' Bold is folded into the foreground so bright colours compare as 8-15.
                    If (Screen(x, y).ForeColor + Screen(x, y).Bold) <> ForeColor Or _
                       Screen(x, y).BackColor <> BackColor Then
                        ''Write a color change code
                        ForeColor = Screen(x, y).ForeColor + Screen(x, y).Bold
                        BackColor = Screen(x, y).BackColor
                        Output(LenLast) = &H40
                        Output(LenLast + 1) = &H58
                        Output(LenLast + 2) = CByte(Asc(Hex(BackColor)))
                        Output(LenLast + 3) = CByte(Asc(Hex(ForeColor).ToUpper))
                        LenLast += 4
                    End If
                    Output(LenLast) = Screen(x, y).DosChar
                    LenLast += 1
                    If (Screen(x, y).DosChar <> 32) Then
                        LenLastLine = LenLast
                    End If
                Else
                    Exit For
                End If
            Next
            Output(LenLast) = &HD
            Output(LenLast + 1) = &HA
            LenLast += 2
            LenLastLine = LenLast
            ' Pumps messages once per row so the window keeps responding during long exports.
            System.Windows.Forms.Application.DoEvents()
        Next
        ' LenLast is the next free index here, so the last byte is at LenLast - 1.
        ReDim Preserve Output(CInt(LenLast - 1))
        ''now write the byte array to the file
        Return FileSystem.WriteFile(sOutFile, Output, Globals.bForceOverwrite, Globals.OutputFileExists, False, True, False, 0, 100, 1, 1)
    End Function
    ''' <summary>
    ''' Uses the same row rules as OutputPCB, but a colour change is a 3-byte code: two fixed bytes
    ''' and one attribute byte.
    ''' </summary>
    Public Function OutputAVT(ByVal sOutFile As String) As String()
        Dim Output() As Byte
        Dim x As Integer
        ' The worst case per cell is a 3-byte code plus the character.
        ReDim Output((LinesUsed * maxX * 4) + (LinesUsed * 2) + 4)
        Dim LenLastLine As Long = 0
        Dim LenLast As Long = 0
        Globals.XPos = Globals.minX
        Globals.YPos = minY
        Globals.ForeColor = 7
        Globals.BackColor = 0
        For y As Integer = minY To LinesUsed
            For x = minX To Globals.maxX
                If (x = Globals.maxX) And (Screen(x, y).DosChar = 32) Then
                    LenLast = LenLastLine
                    ForeColor = -1
                    Exit For
                End If
                If (Screen(x, y).DosChar <> 0) And (Screen(x, y).DosChar <> 13) And Screen(x, y).DosChar <> 255 Then
                    If (Screen(x, y).ForeColor + Screen(x, y).Bold) <> ForeColor Or _
                        Screen(x, y).BackColor <> BackColor Then
                        ''Write a color change code
                        ForeColor = Screen(x, y).ForeColor + Screen(x, y).Bold
                        BackColor = Screen(x, y).BackColor
                        Output(LenLast) = &H16
                        Output(LenLast + 1) = &H1
                        ' The background goes in the high nibble and the foreground with bold in
                        ' the low nibble. BackColor 1 with ForeColor 14 gives 30 (&H1E).
                        Output(LenLast + 2) = CByte((BackColor * 16) + ForeColor)
                        LenLast += 3
                    End If
                    Output(LenLast) = Screen(x, y).DosChar
                    LenLast += 1
                    If (Screen(x, y).DosChar <> 32) Then
                        LenLastLine = LenLast
                    End If
                Else
                    Exit For
                End If
            Next
            Output(LenLast) = &HD
            Output(LenLast + 1) = &HA
            LenLast += 2
            LenLastLine = LenLast
            System.Windows.Forms.Application.DoEvents()
        Next
        ReDim Preserve Output(CInt(LenLast - 1))
        ''now write the byte array to the file
        Return FileSystem.WriteFile(sOutFile, Output, Globals.bForceOverwrite, Globals.OutputFileExists, False, True, False, 0, 100, 1, 1)
    End Function
    ''' <summary>
    ''' Uses the same row rules as OutputPCB, but colour changes are written as escape sequences.
    ''' Foreground, bold and background are compared separately.
    ''' </summary>
    Public Function OutputWC2(ByVal sOutFile As String) As String()
        ' The worst case per cell is a 10-byte colour sequence plus the character.
        Dim Output((LinesUsed * maxX * 11) + (LinesUsed * 2) + 4) As Byte
        Dim x As Integer
        Dim LenLastLine As Long = 0
        Dim LenLast As Long = 0
        ' fgnormal and bgnormal hold one two-byte code per colour 0-7, so ForeColor without Bold
        ' and BackColor must both be 0-7 here.
        Dim fgnormal As Object() = New Object(7) {New Byte(1) {51, 48}, _
                                                 New Byte(1) {51, 52}, _
                                                 New Byte(1) {51, 50}, _
                                                 New Byte(1) {51, 54}, _
                                                 New Byte(1) {51, 49}, _
                                                 New Byte(1) {51, 53}, _
                                                 New Byte(1) {51, 51}, _
                                                 New Byte(1) {51, 55}}
        Dim bgnormal As Object() = New Object(7) {New Byte(1) {52, 48}, _
                                                New Byte(1) {52, 52}, _
                                                New Byte(1) {52, 50}, _
                                                New Byte(1) {52, 54}, _
                                                New Byte(1) {52, 49}, _
                                                New Byte(1) {52, 53}, _
                                                New Byte(1) {52, 51}, _
                                                New Byte(1) {52, 55}}
        ' attrcolors is written whole when the colour is 7 on 0. attrtemplate is a template with the
        ' bold flag at index 2, the foreground at 4-5 and the background at 7-8.
        Dim attrcolors As Byte() = New Byte(8) {27, 91, 48, 59, 48, 59, 52, 48, 109}
        Dim attrtemplate As Byte() = New Byte(9) {27, 91, 0, 59, 0, 0, 59, 0, 0, 109}
        Globals.XPos = Globals.minX
        Globals.YPos = Globals.minY
        Globals.ForeColor = 7
        Globals.BackColor = 0
        Globals.Bold = 0
        For y As Integer = minY To LinesUsed
            For x = minX To Globals.maxX
                If (x = Globals.maxX) And (Screen(x, y).DosChar = 32) Then
                    LenLast = LenLastLine
                    ForeColor = -1
                    Exit For
                End If
                If (Screen(x, y).DosChar <> 0) And (Screen(x, y).DosChar <> 13) And Screen(x, y).DosChar <> 255 Then
                    If (Screen(x, y).ForeColor <> ForeColor) Or (Screen(x, y).BackColor <> BackColor) Or _
                        (Screen(x, y).Bold <> Bold) Then

                        ForeColor = Screen(x, y).ForeColor
                        Bold = Screen(x, y).Bold
                        BackColor = Screen(x, y).BackColor
                        If (ForeColor + Bold = &H7) And (BackColor = &H0) Then
                            BinFunctions.WriteBytesToByteArray(Output, attrcolors, LenLast)
                            LenLast += (attrcolors.Length)
                        Else
                            ' The template is cloned so it stays unchanged for later cells.
                            Dim newColors As Byte() = CType(attrtemplate.Clone(), Byte())
                            newColors(2) = CType(IIf(Bold = 8, 49, 48), Byte)
                            BinFunctions.WriteBytesToByteArray(newColors, CType(fgnormal(ForeColor), Byte()), 4)
                            BinFunctions.WriteBytesToByteArray(newColors, CType(bgnormal(BackColor), Byte()), 7)
                            BinFunctions.WriteBytesToByteArray(Output, newColors, LenLast)
                            LenLast += (attrtemplate.Length)
                        End If
                    End If
                    Output(LenLast) = Screen(x, y).DosChar
                    LenLast += 1
                    If (Screen(x, y).DosChar <> 32) Then
                        LenLastLine = LenLast
                    End If
                Else
                    Exit For
                End If
            Next
            Output(LenLast) = &HD
            Output(LenLast + 1) = &HA
            LenLast += 2
            LenLastLine = LenLast
            System.Windows.Forms.Application.DoEvents()
        Next
        ReDim Preserve Output(CInt(LenLast - 1))
        ''now write the byte array to the file
        Return FileSystem.WriteFile(sOutFile, Output, Globals.bForceOverwrite, Globals.OutputFileExists, False, True, False, 0, 100, 1, 1)
    End Function
    ''' <summary>
    ''' Shares OutputPCB's format, so any change there also changes this output.
    ''' </summary>
    Public Function OutputWC3(ByVal sOutFile As String) As String()
        ''This is basically the same as the PCBoard type, so
        Return OutputPCB(sOutFile)
    End Function
    ''' <summary>
    ''' Writes a fixed grid of two bytes per cell, character then attribute, for every column of
    ''' every row, with no line breaks.
    ''' </summary>
    Public Function OutputBin(ByVal sOutFile As String) As String()
        ''A bin file looks a lot like a CLR file, so we just dump the
        ''character and attribute bytes
        Dim Output() As Byte
        Dim x, y As Integer
        Dim cnt As Integer = 0
        Dim PointData As Integer = 0
        Dim atEOL As Boolean = False

        Globals.XPos = Globals.minX
        Globals.YPos = Globals.minY
        Globals.ForeColor = 7
        Globals.BackColor = 0

        ' Exactly LinesUsed * maxX * 2 bytes, which matches the loops only when minX and minY are
        ' 1.
        ReDim Output(0 To (LinesUsed * ((Globals.maxX) * 2)) - 1)
        For y = minY To LinesUsed
            For x = minX To Globals.maxX
                If Screen(x, y).DosChar <> 0 Then
                    If Screen(x, y).DosChar = 255 Then
                        atEOL = True
                    End If
                Else
                    atEOL = True
                End If
                ' After a 0 or 255 on a row, the remaining cells become character 0 in the default
                ' colours. atEOL resets for each row.
                If atEOL Then
                    ForeColor = DefForeColor
                    BackColor = DefBackColor
                    PointData = 0
                Else
                    ForeColor = Screen(x, y).ForeColor + Screen(x, y).Bold
                    BackColor = Screen(x, y).BackColor
                    PointData = Screen(x, y).DosChar
                End If
                Output(cnt) = CType(PointData, Byte)
                cnt += 1
                ' The background and foreground hex digits form the attribute, so BackColor 1 with
                ' ForeColor 14 gives "1E", which is 30. Each must be 0-15.
                Output(cnt) = CByte(Convert.ToInt32(Hex(BackColor) & Hex(ForeColor), 16))
                cnt += 1
            Next
            atEOL = False
            System.Windows.Forms.Application.DoEvents()
        Next
        Return FileSystem.WriteFile(sOutFile, Output, Globals.bForceOverwrite, Globals.OutputFileExists, False, True, False, 0, 100, 1, 1)
    End Function
    ''' <summary>
    ''' Writes the screen as ANSI text. Colour changes become escape sequences, 0 cells become
    ''' spaces, and a row ends at 255 or at the last column.
    ''' </summary>
    Public Function OutputANS(ByVal sOutFile As String) As String()
        ' The buffer starts at 1001 bytes and grows by 1000 whenever fewer than 20 remain. That
        ' 20-byte margin must cover everything one cell can emit before the next check.
        Dim Output(1000) As Byte
        Dim x, y As Integer
        Dim cnt As Integer = 0
        Dim AttrByte As Integer = 0
        Dim atEOL As Boolean = False

        Globals.XPos = Globals.minX
        Globals.YPos = Globals.minY
        Globals.ForeColor = 7
        Globals.BackColor = 0
        Globals.Bold = 0
        Globals.Reversed = False
        For y = minY To LinesUsed
            ' One fixed escape sequence comes before the first row.
            If y = minY Then
                Output(cnt) = &H1B
                cnt += 1
                Output(cnt) = &H5B
                cnt += 1
                Output(cnt) = &H32
                cnt += 1
                Output(cnt) = &H32
                cnt += 1
                Output(cnt) = &H35
                cnt += 1
                Output(cnt) = &H44
                cnt += 1
            End If
            atEOL = False
            For x = minX To Globals.maxX
                If Screen(x, y).DosChar = 255 Then
                    Exit For
                Else
                    AttrByte = 0
                    ' AttrByte bits are 2 for a foreground change, 4 for bold and 8 for
                    ' background. The value 14 forces a full colour code at the start of every row
                    ' after the first.
                    If x = minX And y > minY Then
                        AttrByte = (AttrByte Or 14)
                    Else
                        If Screen(x, y).ForeColor <> ForeColor Then AttrByte = (AttrByte Or 2)
                        If Screen(x, y).Bold <> Bold Then AttrByte = (AttrByte Or 4)
                        If Screen(x, y).BackColor <> BackColor Then AttrByte = (AttrByte Or 8)
                    End If
                End If
                If AttrByte <> 0 Then
                    ForeColor = Screen(x, y).ForeColor
                    Bold = Screen(x, y).Bold
                    BackColor = Screen(x, y).BackColor
                    ' A value above 9 means the background changed along with the foreground or
                    ' bold, so all three are written. For example, 2 Or 8 gives 10. Exactly 8
                    ' writes only the background, and 2, 4 or 6 write bold and foreground.
                    If AttrByte > 9 Then
                        Output(cnt) = &H1B
                        cnt += 1
                        Output(cnt) = &H5B
                        cnt += 1
                        Output(cnt) = CByte(IIf(Bold <> 0, &H31, &H30))
                        cnt += 1
                        Output(cnt) = &H3B
                        cnt += 1
                        ' Each AnsiForeColors and AnsiBackColors entry is read as its first and
                        ' last character, so entries must be two characters long.
                        Output(cnt) = CByte(Asc(Left(AnsiForeColors(ForeColor), 1)))
                        cnt += 1
                        Output(cnt) = CByte(Asc(Right(AnsiForeColors(ForeColor), 1)))
                        cnt += 1
                        Output(cnt) = &H3B
                        cnt += 1
                        Output(cnt) = CByte(Asc(Left(AnsiBackColors(BackColor), 1)))
                        cnt += 1
                        Output(cnt) = CByte(Asc(Right(AnsiBackColors(BackColor), 1)))
                        cnt += 1
                        Output(cnt) = &H6D
                        cnt += 1
                    ElseIf AttrByte = 8 Then
                        Output(cnt) = &H1B
                        cnt += 1
                        Output(cnt) = &H5B
                        cnt += 1
                        Output(cnt) = CByte(Asc(Left(AnsiBackColors(BackColor), 1)))
                        cnt += 1
                        Output(cnt) = CByte(Asc(Right(AnsiBackColors(BackColor), 1)))
                        cnt += 1
                        Output(cnt) = &H6D
                        cnt += 1
                    Else
                        Output(cnt) = &H1B
                        cnt += 1
                        Output(cnt) = &H5B
                        cnt += 1
                        Output(cnt) = CByte(IIf(Bold <> 0, &H31, &H30))
                        cnt += 1
                        Output(cnt) = &H3B
                        cnt += 1
                        Output(cnt) = CByte(Asc(Left(AnsiForeColors(ForeColor), 1)))
                        cnt += 1
                        Output(cnt) = CByte(Asc(Right(AnsiForeColors(ForeColor), 1)))
                        cnt += 1
                        Output(cnt) = &H6D
                        cnt += 1
                    End If
                End If
                If Screen(x, y).DosChar <> 0 Then

                    If Screen(x, y).DosChar = 32 Then
                        Dim spaces As Integer = NumSpaces(x, y)
                        If spaces > Globals.maxX Then
                            ''write an ANSI code for moving forward that
                            ''number of characters
                            Output(cnt) = &H1B
                            cnt += 1
                            Output(cnt) = &H5B
                            cnt += 1
                            For sx As Integer = 1 To spaces.ToString.Length
                                Output(cnt) = CByte(Asc(Mid(spaces.ToString, sx, 1)))
                                cnt += 1
                            Next
                            Output(cnt) = &H43
                            cnt += 1
                            ''And adjust the current position to where we moved
                            x += (spaces - 1)
                        Else
                            Output(cnt) = Screen(x, y).DosChar
                            cnt += 1
                        End If
                    Else
                        Output(cnt) = Screen(x, y).DosChar
                        cnt += 1
                    End If
                Else
                    ' 0 cells are written as spaces so later cells keep their column.
                    Output(cnt) = &H20
                    cnt += 1
                End If
                If x >= Globals.maxX Then
                    ''do a save cursor position if so
                    Output(cnt) = &H1B
                    cnt += 1
                    Output(cnt) = &H5B
                    cnt += 1
                    Output(cnt) = &H73
                    cnt += 1
                    atEOL = True
                End If
                If cnt > (UBound(Output, 1) - 20) Then
                    ReDim Preserve Output(0 To (UBound(Output, 1) + 1000))
                End If
            Next
            Output(cnt) = &HD
            cnt += 1
            Output(cnt) = &HA
            cnt += 1
            ' Rows that reached the last column get a restore-cursor sequence after CR LF, pairing
            ' with the save written at that column.
            If atEOL Then
                Output(cnt) = &H1B
                cnt += 1
                Output(cnt) = &H5B
                cnt += 1
                Output(cnt) = &H75
                cnt += 1
            End If
            If cnt > (UBound(Output, 1) - 20) Then
                ReDim Preserve Output(0 To (UBound(Output, 1) + 1000))
            End If
        Next
        ' cnt is the next free index, so the output is cnt bytes long.
        ReDim Preserve Output(cnt - 1)
        Return FileSystem.WriteFile(sOutFile, Output, Globals.bForceOverwrite, Globals.OutputFileExists, False, True, False, 0, 100, 1, 1)
    End Function
    ''' <summary>
    ''' Counts the run of spaces on row yOffset starting at xOffset, up to maxX. The start cell is
    ''' counted without being checked, so the result is at least 1. With spaces at columns 78-80 and
    ''' maxX 80, starting at 78 gives 3.
    ''' </summary>
    Public Function NumSpaces(ByVal xOffset As Integer, ByVal yOffset As Integer) As Integer
        Dim retval As Integer = 1
        Dim eoa As Boolean = False
        Dim curOffset As Integer = xOffset

        Do Until eoa
            If (maxX >= curOffset + 1) Then
                curOffset += 1
                If Screen(curOffset, yOffset).DosChar = 32 Then
                    retval += 1
                Else
                    eoa = True
                End If
            Else
                eoa = True
            End If
        Loop
        Return retval
    End Function
#End Region

End Module
