'
' Graphical FENVALIN Editor for Total Annihilation
' Binary File Reader Class (for reading the fenvalin files) - (Similar to textstream in file system)
' ------------------------------------------------------
''' <summary>
''' Holds the whole loaded file in m_Data. Every read starts at m_CurrentPosition and moves it
''' forward, and m_EOF equals the number of bytes loaded, not the size on disk.
''' </summary>
Public Class BinFileReader

    Private m_FileName As String = ""
    Private m_Size As Int64 = 0
    Private m_Length As Int64 = 0
    Private m_CurrentPosition As Int64 = 0
    Private M_SavePos As Int64 = 0
    Private m_Data() As Byte
    Private m_EOF As Int64 = 0
    Private m_BookMarks As Hashtable = New Hashtable

    Public Delegate Sub FileRead(ByRef Reader As BinFileReader)

    Public Event evFileRead As FileRead

    ''' <summary>
    ''' Only the name and size are recorded here; nothing is loaded until ReadFile. m_EOF stays 0
    ''' until then, so SetPosition refuses every position.
    ''' </summary>
    Sub New(Optional ByVal File As String = "")
        m_FileName = File
        GetFileSize()
        m_EOF = 0
        m_Length = 0
        m_CurrentPosition = 0
        M_SavePos = 0
        m_BookMarks = New Hashtable
        m_Data = Nothing
    End Sub

#Region " Bookmarks Functions "

    ''' <summary>
    ''' Adds a bookmark at the current reader position
    ''' </summary>
    ''' <param name="sNote">Description for the bookmark</param>
    ''' <remarks></remarks>
    Public Sub AddBookMark(Optional ByVal sNote As String = "Bookmark")
        ' Bookmarks are keyed by position. A second note at the same position is appended with "|"
        ' rather than added, because Hashtable.Add throws on a duplicate key.
        If m_BookMarks.ContainsKey(m_CurrentPosition) Then
            m_BookMarks.Item(m_CurrentPosition) &= "|" & sNote
        Else
            m_BookMarks.Add(m_CurrentPosition, sNote)
        End If
    End Sub

    ''' <summary>
    ''' Return the bookmarks hashTable that contains the positions 
    ''' as Key and Descriptions as value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property BookMarks() As Hashtable
        Get
            Return m_BookMarks
        End Get
    End Property

#End Region

#Region " Flags "

    ''' <summary>
    ''' Returns the end of file status
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property EOF() As Boolean
        Get
            ' True only when the position equals m_EOF exactly. Seek clamps to m_EOF, so reads
            ' cannot move past it.
            Return CBool(IIf(m_CurrentPosition = m_EOF, True, False))
        End Get
    End Property

#End Region

#Region " Get Info functions "

    ''' <summary>
    ''' Gets the current read position
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CurrentPosition() As Int64
        Get
            Return m_CurrentPosition
        End Get
    End Property

    ''' <summary>
    ''' Gets the length in bytes of the loaded data ()
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Length() As Int64
        Get
            Return m_Length
        End Get
    End Property

#End Region

#Region " Properties "

    Public Property FileName() As String
        Get
            Return m_FileName
        End Get
        Set(ByVal Value As String)
            m_FileName = Value
            GetFileSize()
        End Set
    End Property
    Public ReadOnly Property FileSize() As Int64
        Get
            Return m_Size
        End Get
    End Property
#End Region

#Region " File Functions "

    ''' <summary>
    ''' Reads the file and sets the EOF property as True if EOF
    ''' has been reached. You can then use SetPosition to set a new 
    ''' position and get different data
    ''' </summary>
    ''' <param name="numbytes">how many bytes to read</param>
    ''' <returns>Returns the new currentPosition</returns>
    ''' <remarks></remarks>
    Public Function ReadFile(Optional ByVal numbytes As Int64 = -1) As Boolean
        ' Refreshes m_Size so that changes to the file since construction or since setting
        ' FileName are seen.
        GetFileSize()
        Dim aResult As Boolean = True

        Dim iFileSize As Int64 = m_Size
        If iFileSize > 0 Then
            Dim fiFile As New IO.FileInfo(m_FileName)
            ' Arrays are indexed by Int32, so the size goes through CInt.
            Dim iReadBytes As Int32 = CInt(iFileSize)
            ' A limit of zero or less, or one not below the file size, loads the whole file. For a
            ' 100-byte file, 40 loads 40 bytes, and -1 or 500 loads 100.
            If numbytes > 0 And numbytes < iReadBytes Then iReadBytes = CInt(numbytes)
            ' The buffer is resized before the open is tried, so earlier data is gone even if the
            ' open fails.
            ReDim m_Data(iReadBytes - 1)
            Dim stmRead As IO.FileStream = Nothing
            Try
                stmRead = fiFile.OpenRead
            Catch ex As IO.IOException
                aResult = False
            End Try
            If aResult = True Then
                stmRead.Read(m_Data, 0, iReadBytes)
                stmRead.Close()
                stmRead.Dispose()
                fiFile = Nothing
                ' Length and end of data come from the buffer, so a partial load limits every
                ' later read.
                m_Length = m_Data.Length
                m_EOF = m_Length
                m_CurrentPosition = 0

                ' Raised after position and length are set, so handlers can start reading at 0
                ' straight away.
                RaiseEvent evFileRead(Me)
            End If
            Return aResult
        Else
            ' An empty or missing file returns False before the buffer is touched.
            Return False
        End If
    End Function

    ''' <summary>
    ''' Accepts 0 to m_EOF - 1 and returns False without moving otherwise. The end position itself
    ''' is only reached through Seek or reads.
    ''' </summary>
    Public Function SetPosition(ByVal pos As Int64) As Boolean
        If pos < 0 Then Return False
        If pos >= m_EOF Then Return False
        m_CurrentPosition = pos
        Return True
    End Function

    ''' <summary>
    ''' There is only one slot, so a second SavePosition overwrites the first.
    ''' </summary>
    Public Sub SavePosition()
        M_SavePos = m_CurrentPosition
    End Sub
    Public Sub RestorePosition()
        m_CurrentPosition = M_SavePos
    End Sub


    ''' <summary>
    ''' Seek the current position ahead of behind ('negative' value).
    ''' </summary>
    ''' <param name="numbytes"></param>
    ''' <returns>The new position to start reading from</returns>
    ''' <remarks></remarks>
    Public Function Seek(Optional ByVal numbytes As Int64 = 1) As Int64
        ' The result is clamped to 0..m_EOF. With 10 bytes loaded and the position at 8, Seek(5)
        ' gives 10 and Seek(-20) gives 0.
        m_CurrentPosition += numbytes
        If m_CurrentPosition > m_EOF Then
            m_CurrentPosition = m_EOF
        ElseIf m_CurrentPosition < 0 Then
            m_CurrentPosition = 0
        End If
        Return m_CurrentPosition
    End Function

#End Region

#Region " Single Read functions (Chars/Words/Bytes/etc.. ) "

    ''' <summary>
    ''' Reads a byte from the current read position
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadByte() As Byte
        ' Moves forward first, then indexes the byte just passed. At the end the position cannot
        ' move, so the index is the last byte again.
        Return m_Data(CInt(Seek() - 1))
    End Function

    ''' <summary>
    ''' Reads one char/byte from the current read position
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadChar() As Char
        ' Chr maps values above 127 through the system ANSI code page.
        Return Chr(ReadByte())
    End Function

    ''' <summary>
    ''' Reads a number of bytes from the current read position
    ''' (returns the data as string, in ASCII encoding)
    ''' </summary>
    ''' <param name="numchars"></param>
    ''' <returns>string formated in ASCII (byte encoding)</returns>
    ''' <remarks></remarks>
    Public Function ReadChars(ByVal numchars As Integer) As String
        Dim sChars As String = ""
        For cntx As Integer = 1 To numchars
            sChars &= CStr(ReadChar())
        Next cntx
        Return sChars
    End Function

    ''' <summary>
    ''' Reads a series of bytes (unsigned right now)
    ''' </summary>
    ''' <param name="numbytes">Number of bytes to read in loop</param>
    ''' <returns>Series of bytes</returns>
    ''' <remarks></remarks>
    Public Function ReadBytes(ByVal numbytes As Integer) As Byte()
        Dim cnt As Integer = 0
        Dim b() As Byte = Nothing
        ReDim b(numbytes - 1)

        ' Stops at the end of data and trims the array to what was read. With 2 bytes left,
        ' ReadBytes(4) returns 2 bytes, and callers that convert a fixed width with BitConverter
        ' then get an ArgumentException.
        Do While m_CurrentPosition < m_EOF And cnt < numbytes
            b(cnt) = ReadByte()
            cnt += 1
        Loop
        If cnt < numbytes Then ReDim Preserve b(cnt - 1)
        Return b
    End Function

    ''' <summary>
    ''' Reads 4 bytes sequence
    ''' </summary>
    ''' <returns>a integer representing the bytes sequence</returns>
    ''' <remarks></remarks>
    Public Function ReadSignedInt32LE() As Int32
        ' just read 4 bytes
        Dim b32bytes() As Byte = ReadBytes(4)
        ' just a little endian version of the BE function
        Return BitConverter.ToInt32(b32bytes, 0)
    End Function

    Public Function ReadSignedInt32BE() As Int32
        ' just read 4 bytes
        Dim b32bytes() As Byte = ReadBytes(4)
        Return BitConverter.ToInt32(BinFunctions.ConvertHexToByteArray(BinFunctions.FlipHex(BinFunctions.ConvertByteArrayToHex(b32bytes))), 0)
    End Function

    ''' <summary>
    ''' Reads an unsigned 2 bytes sequence
    ''' </summary>
    ''' <returns>a single integer(16 bit unsigned integer)</returns>
    ''' <remarks></remarks>
    Public Function ReadWordRev() As UInt16
        ' The first byte is the high byte. Bytes 0x12, 0x34 give 0x1234 (4660); multiplying by 256
        ' widens to Integer.
        Dim bHigh As Byte = ReadByte()
        Dim bLow As Byte = ReadByte()
        Return CUShort((bHigh * 256) + bLow)
    End Function


#End Region

#Region " Double Read functions (Floats/Singles) "

    Public Function ReadSingle() As Single
        ' ReadFloat32 already holds a Single value, so narrowing loses nothing.
        Return CSng(ReadFloat32())
    End Function
    Public Function ReadDouble() As Double
        Return ReadFloat64()
    End Function
    Public Function ReadSingleRev() As Single
        Return CSng(ReadFloat32Rev())
    End Function
    Public Function ReadDoubleRev() As Double
        Return ReadFloat64Rev()
    End Function
    Public Function ReadFloat32Rev() As Double
        Dim b32bytes() As Byte = ReadBytes(4)
        Return BitConverter.ToSingle(BinFunctions.ConvertHexToByteArray(BinFunctions.FlipHex(BinFunctions.ConvertByteArrayToHex(b32bytes))), 0)
    End Function

    Public Function ReadFloat64Rev() As Double
        Dim b64bytes() As Byte = ReadBytes(8)
        Return BitConverter.ToDouble(BinFunctions.ConvertHexToByteArray(BinFunctions.FlipHex(BinFunctions.ConvertByteArrayToHex(b64bytes))), 0)

    End Function

    Public Function ReadFixFlippedSingle() As Double
        ' Reads out a flipped single where the '8' and '16' byte groups are flipped: 12341234 -> 34121234
        Dim b32bytes() As Byte = ReadBytes(4)
        Dim s32, s32b As String
        s32 = BinFunctions.ConvertByteArrayToHex(b32bytes)
        ' Swaps the first two hex pairs and keeps the rest: "11223344" becomes "22113344".
        s32b = s32.Substring(2, 2) & s32.Substring(0, 2) & s32.Substring(4, 4)
        Return BinFunctions.ConvertHexToSingle(s32b)
    End Function

    ''' <summary>
    ''' Reads 4 bytes sequence into a double
    ''' </summary>
    ''' <returns>a float value</returns>
    ''' <remarks></remarks>
    Public Function ReadFloat32() As Double
        Dim b32bytes() As Byte = ReadBytes(4)
        ' BitConverter uses the machine's byte order, which is little endian on x86 and x64.
        Return BitConverter.ToSingle(b32bytes, 0)
    End Function

    ''' <summary>
    ''' Reads a 8 bytes sequence into a double
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadFloat64() As Double
        Dim b64bytes() As Byte = ReadBytes(8)
        Return BitConverter.ToDouble(b64bytes, 0)
    End Function

#End Region

    ''' <summary>
    ''' Reads bytes from the current data into the byte() array provided
    ''' </summary>
    ''' <param name="bte">byte() array to read in</param>
    ''' <param name="startpos">start position</param>
    ''' <param name="numbytes">number of bytes to read</param>
    ''' <remarks>ByRef, so no need to return the array</remarks>
    Public Sub ReadIntoByteArray(ByRef bte() As Byte, ByVal startpos As Int64, ByVal numbytes As Int64)
        ' startpos indexes the destination array; the source is always the current read position.
        ' startpos 4 with numbytes 3 fills bte(4) to bte(6).
        Dim endPos As Int64 = startpos + numbytes
        While startpos < endPos
            bte(CInt(startpos)) = ReadByte()
            startpos += 1
        End While
    End Sub

    ''' <summary>
    ''' Reads bytes from the current data into the char() array provided
    ''' </summary>
    ''' <param name="bte">char() array to read in</param>
    ''' <param name="startpos">start position</param>
    ''' <param name="numbytes">number of bytes to read</param>
    ''' <remarks>ByRef, so no need to return the array</remarks>
    Public Sub ReadIntoCharArray(ByRef bte() As Char, ByVal startpos As Int64, ByVal numbytes As Int64)
        ' Same indexing as ReadIntoByteArray; each byte becomes one Char through Chr.
        Dim endPos As Int64 = startpos + numbytes
        While startpos < endPos
            bte(CInt(startpos)) = ReadChar()
            startpos += 1
        End While
    End Sub

#Region " Int/UInt functions "
    ''' <summary>
    ''' Reads an unsigned Integer (32 bit)
    ''' </summary>
    ''' <returns>The new UInt32 integer</returns>
    ''' <remarks></remarks>
    Public Function ReadDWord() As UInt32
        ' VB evaluates operands left to right, so the first byte read is the least significant.
        ' Bytes 01 02 00 00 give 513.
        Return CUInt(ReadByte() + (ReadByte() * 256) + (ReadByte() * 65536) + (ReadByte() * 16777216L))
    End Function
    Public Function ReadDWordLE() As UInt32
        Return ReadDWord()
    End Function

    ''' <summary>
    ''' Reads an Unsigned Integer with inversed order (32 bit)
    ''' </summary>
    ''' <returns>The flipped UInt32 integer</returns>
    ''' <remarks></remarks>
    Public Function ReadDWordRev() As UInt32
        ' The first byte read is the most significant. Bytes 00 00 02 01 give 513.
        Return CUInt((ReadByte() * 16777216L) + (ReadByte() * 65536) + (ReadByte() * 256) + ReadByte())
    End Function
    Public Function ReadDWordBE() As UInt32
        Return ReadDWordRev()
    End Function

    ''' <summary>
    ''' Read a doubleword (4 byte) using the first 7 bits of each byte
    ''' </summary>
    ''' <returns>The flipped UInt32 integer</returns>
    ''' <remarks></remarks>
    Public Function ReadDWordRevProtected() As UInt32
        ' Weights are powers of 128 (2097152 = 128^3, 16384 = 128^2) with no masking. Bytes 00 00
        ' 01 05 give 133.
        Return CUInt(ReadByte() * 2097152 + ReadByte() * 16384 + ReadByte() * 128 + ReadByte())
    End Function

    ''' <summary>
    ''' Read an unsigned Integer (16 bit)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadWord() As UInt16
        Return CUShort(ReadByte() + (ReadByte() * 256))
    End Function

    Public Function ReadWordProtected() As UInt16
        ' Low byte first, and the second byte is weighted by 128. Bytes 05 01 give 133.
        Return CUShort(ReadByte() + (ReadByte() * 128))
    End Function

    ''' <summary>
    ''' Read an unsigned Integer with inversed order
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadWordRevProtected() As UInt16
        ' The first byte read is weighted by 128. Bytes 01 05 give 133.
        Return CUShort((ReadByte() * 128) + ReadByte())
    End Function

    ''' <summary/>
    ''' Asynchronous IO not supported
    Public Shared Function ProperRead(ByVal input As System.IO.Stream, ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
        ' Repeats Read until count bytes have arrived and throws IOException if the stream ends
        ' first. The loop body runs once even for count 0, where Read returns 0 and it throws.
        Dim alreadyRead As Integer = 0
        Do
            Dim justNowRead As Integer = input.Read(buffer, offset + alreadyRead, count - alreadyRead)
            If justNowRead = 0 Then Throw New IO.IOException("ran out of data")
            alreadyRead += justNowRead
        Loop While alreadyRead < count
        Return alreadyRead
    End Function

    Public Shared Function CopyStream(ByVal input As System.IO.Stream, ByVal output As System.IO.Stream, ByVal maxBytes As Int64) As Int64
        Dim mTotalRead As Int64 = 0
        ' The VB upper bound is inclusive, so the buffer has 4097 bytes.
        Dim buffer() As Byte = New Byte(4096) {}
        Dim mRead As Int32
        Dim mWriteCount As Int32
        Do
            mRead = input.Read(buffer, 0, buffer.Length)
            If mRead = 0 Then Exit Do
            ' maxBytes -1 means no limit. Otherwise the chunk that crosses the limit is cut: with
            ' maxBytes 5000, 4097 bytes are written and then 903. Input may be read beyond what is
            ' written.
            mWriteCount = If((maxBytes = -1) OrElse (mTotalRead + mRead <= maxBytes), mRead, CInt(maxBytes - mTotalRead))
            output.Write(buffer, 0, mWriteCount)
            mTotalRead += mWriteCount
        Loop While mWriteCount = mRead
        Return mTotalRead
    End Function

    Public Shared Function CopyStream(ByVal input As System.IO.Stream, ByVal output As System.IO.Stream) As Int64
        Return CopyStream(input, output, -1)
    End Function

    Public Shared Sub WriteUInt16(ByVal stream As System.IO.Stream, ByVal word As UInt16)
        ' Writes low byte first, the same order ReadWord and ReadUInt16 expect.
        stream.WriteByte(CByte(word And 255))
        stream.WriteByte(CByte(word >> 8))
    End Sub

    Public Shared Sub WriteUInt24(ByVal stream As System.IO.Stream, ByVal uint24 As Int32)
        stream.WriteByte(CByte(uint24 And 255))
        ' In VB, >> binds tighter than And, so each byte is shifted and then masked.
        stream.WriteByte(CByte(uint24 >> 8 And 255))
        stream.WriteByte(CByte(uint24 >> 16 And 255))
    End Sub

    Public Shared Sub WriteUInt32(ByVal stream As System.IO.Stream, ByVal uint32 As UInt32)
        stream.WriteByte(CByte(uint32 And 255))
        stream.WriteByte(CByte(uint32 >> 8 And 255))
        stream.WriteByte(CByte(uint32 >> 16 And 255))
        stream.WriteByte(CByte(uint32 >> 24 And 255))
    End Sub

    Public Function ReadUInt16() As Int32
        ' Low byte first: bytes 0x34, 0x12 give 0x1234.
        Dim mReadByte As Int32 = If(EOF, -1, ReadByte())
        If mReadByte = -1 Then
            Return -1
        End If
        Dim mReadHigh As Int32 = If(EOF, -1, ReadByte())
        If mReadHigh = -1 Then
            Return -1 'massive data inconsistency
        End If
        Return mReadByte + (mReadHigh << 8)
    End Function

    Public Function ReadUInt24() As Int32
        Dim mReadByte As Int32 = If(EOF, -1, ReadByte())
        If mReadByte = -1 Then
            Return -1
        End If
        Dim mReadMid As Int32 = If(EOF, -1, ReadByte())
        If mReadMid = -1 Then
            Return -1 'massive data inconsistency
        End If
        Dim mReadLast As Int32 = If(EOF, -1, ReadByte())
        If mReadLast = -1 Then
            Return -1 'massive data inconsistency
        End If
        Return mReadByte + (mReadMid << 8) + (mReadLast << 16)
    End Function

    Public Function ReadUInt32() As Int64
        Dim mReadFirst As Int32 = If(EOF, -1, ReadByte())
        If mReadFirst = -1 Then
            Return -1
        End If
        Dim mReadSecond As Int32 = If(EOF, -1, ReadByte())
        If mReadSecond = -1 Then
            Return -1 'massive data inconsistency
        End If
        Dim mReadThird As Int32 = If(EOF, -1, ReadByte())
        If mReadThird = -1 Then
            Return -1 'massive data inconsistency
        End If
        Dim mReadLast As Int32 = If(EOF, -1, ReadByte())
        If mReadLast = -1 Then
            Return -1 'massive data inconsistency
        End If
        Return mReadFirst + (mReadSecond << 8) + (mReadThird << 16) + (CLng(mReadLast) << 24)
    End Function
#End Region

#Region " String Functions "

    ''' <summary>
    ''' Reads exactly len bytes, one character each, with no terminator handling.
    ''' </summary>
    Public Function ReadFixLenString(ByVal len As Integer) As String
        Dim tmpStr As String = ""
        For cntx As Integer = 1 To len
            tmpStr &= CStr(Chr(ReadByte()))
        Next cntx
        Return tmpStr
    End Function

    Public Function ReadString(Optional ByVal I As Int64 = -1) As String
        ' ANSI and Unicode encoded string recognition
        Dim finishedToMarker As Boolean
        Dim stopSearch As Boolean

        Dim s As String = ""
        Dim sofar As Integer = 0
        Dim cur, nxt, highByteFirst, ncr As Byte
        highByteFirst = 0
        cur = 0
        ' The first byte picks the encoding: zero means single-byte characters, and nonzero means
        ' two more header bytes followed by byte pairs. In single-byte mode the leading zero is
        ' consumed and not returned.
        nxt = ReadByte()
        sofar += 1
        Dim twoByteChars As Boolean = False
        stopSearch = False
        finishedToMarker = False
        ' Determine if string should be recognized with a marker or with the length of the string (default)
        If I = -1 Then
            ' -1 for NO length specified assume marker ASCII-NULL
            finishedToMarker = True
        Else
            ' Minus 1 offset, as we have 1 Char already in anyways
            I = I - 1
        End If

        ' Check if first character in the string is a NULL char
        If nxt = 0 Then
            ' NULL char first: read the string as single byte chars
            twoByteChars = False
        Else
            ' Read the byte order mark before going on
            nxt = ReadByte()
            sofar += 1
            nxt = ReadByte()
            sofar += 1

            ' Read the string as two byte chars
            twoByteChars = True
            ' Together with the first byte, the three header bytes count against I. With I = 7,
            ' three header bytes and two pairs are read, giving two characters.
            I = I - 2
            ' highByteFirst is nonzero when the third header byte is 254, and that makes the first byte of
            ' each pair the high byte.
            highByteFirst = CByte(IIf(nxt = 254, True, False))
        End If

        ' Start reading the string
        Do Until stopSearch Or EOF Or ((Not finishedToMarker) And I <= 0)
            ' Read first Char
            nxt = ReadByte()
            sofar += 1

            cur = nxt
            ' Reduce decoded string Char length with one
            I = I - 1

            ' If Unicode encoding is used read Second Char
            If twoByteChars Then
                ncr = ReadByte()
                sofar += 1
                ' cur is zero only when both bytes of the pair are zero, which is the two-byte end
                ' marker.
                cur = cur Or ncr
                I = I - 1

                ' The byte order mark decides which of the 2 bytes is the high byte
                If (Not finishedToMarker) Or (finishedToMarker And (Not cur = 0)) Then
                    s += IIf(highByteFirst <> 0, ChrW(nxt * 256 + ncr), ChrW(nxt + (ncr * 256)))
                End If
            Else
                ' Ascii character reading the string without knowing the 
                ' length MARKER necessary
                If (Not finishedToMarker) Or (finishedToMarker And (Not cur = 0)) Then s += Chr(nxt)
            End If

            ' MARKER reached - stop
            If finishedToMarker And cur = 0 Then
                ' The marker itself is consumed but not added to the string.
                stopSearch = True
            End If
            ' Length of character reached stop reading
            If (Not finishedToMarker) And (I = 0) Then
                ' Single-byte example: I = 5 over bytes 00 41 42 43 44 consumes all five and
                ' returns "ABCD".
                stopSearch = True
            End If
        Loop

        ' return read string
        Return s
    End Function

#End Region

    ''' <summary>
    ''' An empty name or a missing file gives 0. If FileInfo throws, m_Size keeps its previous
    ''' value.
    ''' </summary>
    Private Sub GetFileSize()
        If Not m_FileName = "" Then
            Try
                Dim f As IO.FileInfo = New IO.FileInfo(m_FileName)
                If f.Exists Then
                    m_Size = f.Length
                Else
                    m_Size = 0
                End If
                f = Nothing
            Catch ex As Exception

            End Try
        Else
            m_Size = 0
        End If
    End Sub

End Class
