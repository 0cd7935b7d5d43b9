' Converts between numbers, hex and binary text, byte arrays and strings, with helpers for byte
' order, synchsafe integers, bit flags, 7-bit length encoding and gzip compression. The module
' keeps no fields, so its functions share no state. Several build on one another: ConvertHexToDec,
' FlipHex and ConvertHexToByteArray underpin the chunk-size and hex converters, and
' ConvertUnsignedInt16ToShort underpins the signed 16-bit readers. CompressByte and DecompressByte
' are a pair, because the decompressor reads the uncompressed length at an offset set by the
' layout CompressByte returns. GetBitCoding feeds EncodeLength to build 7-bit encoded lengths, and
' Convert7BitEncodedToInt32 reads them back.
Imports System.IO
Imports System.IO.Compression
Imports System.Text

Public Module BinFunctions
    'Returns Integer from Binary Number
    Public Function ConvertBinary2Integer(ByVal BinaryNumber As String) As Integer
        Dim lenBin As Integer : Dim intOutput As Integer : Dim Temp As Integer
        lenBin = BinaryNumber.Length
        intOutput = 0
        For Temp = 1 To lenBin
            ' Reads digits right to left, so Temp 1 is the last character with weight 1: "1011"
            ' gives 1 + 2 + 0 + 8 = 11. Each character goes through CInt, so a non-digit throws,
            ' and an empty string returns 0.
            intOutput = intOutput + CInt(Mid(BinaryNumber, lenBin - Temp + 1, 1)) * 2 ^ (Temp - 1)
        Next
        Return intOutput
    End Function
    'Returns 1 if True and 0 othervise
    Public Function ConvertBooleanToInteger(ByVal Bool As Boolean) As Integer
        Return If(Bool = True, 1, 0)
    End Function
    ''' <summary>
    ''' Returns the single byte of a one-element array. Any other length gives 0, and a Nothing
    ''' array also ends as 0 because the exception is swallowed and Value keeps its default.
    ''' </summary>
    Function ConvertByteArrayToByte(ByVal A1B() As Byte) As Byte
        Dim Value As Integer

        Try
            If A1B.Length <> 1 Then
                Return 0
            Else
                Value = A1B(0)
            End If
        Catch ex As Exception
        End Try

        Return CByte(Value)
    End Function

    ' Return the Hexadecimal representation of each byte 
    ' appended together.  The string will be twice as long 
    ' as the byte array.
    Public Function ConvertByteArrayToHex(ByVal dByte As Byte()) As String
        '89 50 4E 47 0D 0A 1A 0A
        ' Step through the array, converting each byte 
        ' (each number between 0 and 255) into hexadecimal 
        ' (a number between 0 and ff).
        Dim bHex As String = ""
        ' UBound of an empty array is -1, so the loop is skipped and an empty string comes back.
        For i As Integer = 0 To UBound(dByte)
            ' Convert the byte to string format.
            Dim s As String = "0" & Hex(dByte(i))
            ' Hex gives one uppercase digit for values under 16. Prefixing "0" and keeping the
            ' right two characters pads it, so {&H89, &H0A} becomes "890A".
            bHex &= Right(s, 2)
        Next

        Return bHex
    End Function
    ''' <summary>
    ''' Same layout as ConvertByteArrayToHex but with lowercase digits: {&amp;H89, &amp;H0A} gives
    ''' "890a".
    ''' </summary>
    Public Function ConvertByteArrayToHexString(ByVal dByte As Byte()) As String

        ' Step through the array, converting each byte
        ' into string format, adding it to a running string.
        Dim hex As New StringBuilder(dByte.Length * 2)
        Dim cur As Byte
        For Each cur In dByte
            ' The "x2" indicates that the string should 
            ' be formatted as a hex number.
            hex.AppendFormat("{0:x2}", cur)
        Next
        ' Return the concatenated string. The new string will
        ' be twice as long as the byte array.
        Return hex.ToString()

    End Function

    ''' <summary>
    ''' Little-endian: byte 0 is least significant, so {1, 2, 0, 0} gives 1 + 2*256 = 513. Any
    ''' length other than 4 returns 0, and a Nothing array also gives 0 because the exception is
    ''' caught.
    ''' </summary>
    Function ConvertByteArrayToInteger(ByVal A4B() As Byte) As UInteger
        Dim Value As Long = 0
        Try
            If A4B.Length <> 4 Then
                Return 0
            Else
                Value = A4B(0) + A4B(1) * &H100 + A4B(2) * 65536.0 + A4B(3) * 16777216.0
            End If
        Catch ex As Exception
        End Try

        Return Value
    End Function
    Function ConvertByteArrayToUInt16(ByVal A2B() As Byte) As UInt16
        Dim Value As Integer = 0
        Try
            ' UBound 1 means exactly two bytes. They are read little-endian, so {&H34, &H12} gives
            ' &H1234 = 4660.
            If UBound(A2B) <> 1 Then
                Return 0
            Else
                Value = A2B(0) + A2B(1) * &H100
            End If
        Catch ex As Exception
        End Try

        Return CUShort(Value)
    End Function
    Function ConvertByteArrayToShort(ByVal A2B() As Byte) As Short
        Dim Value1 As Short = 0
        Dim Value2 As Integer = 0
        Try
            If UBound(A2B) <> 1 Then
                Return 0
            Else
                ' Builds the same unsigned little-endian value as ConvertByteArrayToUInt16, then
                ' reinterprets it as signed, so {&HFF, &HFF} gives 65535 and then -1.
                Value2 = A2B(0) + A2B(1) * &H100
                Value1 = ConvertUnsignedInt16ToShort(Value2)
            End If
        Catch ex As Exception
        End Try

        Return Value1
    End Function
    Function ConvertByteArrayToString(ByVal ByteArray() As Byte, Optional ByVal enc As String = "ascii") As String
        ' The name is lowercased and stripped of hyphens and spaces, so "UTF-8" and "utf 8" both
        ' match "utf8". Unknown names fall back to ASCII, and "utf16" uses UnicodeEncoding, which
        ' is little-endian by default.
        Select Case Replace(Replace(LCase(enc), "-", ""), " ", "")
            Case "ascii"
                Return (New ASCIIEncoding()).GetString(ByteArray)
            Case "utf7"
                Return (New UTF7Encoding()).GetString(ByteArray)
            Case "utf8"
                Return (New UTF8Encoding()).GetString(ByteArray)
            Case "utf16"
                Return (New UnicodeEncoding()).GetString(ByteArray)
            Case "utf32"
                Return (New UTF32Encoding()).GetString(ByteArray)
            Case Else
                Return (New ASCIIEncoding()).GetString(ByteArray)
        End Select
    End Function
    ''' <summary>
    ''' A numb of 0 declares an upper bound of -1, which yields an empty array.
    ''' </summary>
    Function Create0ByteArray(ByVal numb As Integer) As Byte()
        Dim ByteArr(numb - 1) As Byte
        Dim i As Integer = 0
        For i = 0 To numb - 1
            ByteArr(i) = 0
        Next
        Return ByteArr
    End Function
    Function GetByteArraySection(ByVal dByte() As Byte, ByVal Start As Integer, ByVal Length As Integer) As Byte()
        Dim ByteOut() As Byte
        ' Clamps the section to the end of the source. With 10 bytes (UBound 9), Start 8 and
        ' Length 5, the end index 12 passes 9 by v = 3, so the output shrinks to 2 bytes holding
        ' source bytes 8 and 9. A Start past the end makes the size negative, and Math.Max turns
        ' that into an empty array.
        If UBound(dByte) >= Start + Length - 1 Then
            ReDim ByteOut(Length - 1)
        Else
            Dim v As Integer
            v = Start + Length - 1 - UBound(dByte)
            ReDim ByteOut(Math.Max(Length - v, 0) - 1)
            Length = ByteOut.Length
        End If
        ' The copy runs only when Start lies inside the source. A negative Start therefore returns
        ' a zero-filled array of the requested size.
        If Start >= 0 AndAlso Start <= UBound(dByte) Then
            Array.ConstrainedCopy(dByte, Start, ByteOut, 0, Length)
        End If
        Return ByteOut
    End Function
    ''' <summary>
    ''' The result holds all of bArr1 followed by all of bArr2. Either array may be empty, since the
    ''' sizes simply add.
    ''' </summary>
    Function MergeByteArrays(ByVal bArr1() As Byte, bArr2() As Byte) As Byte()
        Dim mArrOut() As Byte
        ReDim mArrOut(bArr1.Length + bArr2.Length - 1)
        Array.ConstrainedCopy(bArr1, 0, mArrOut, 0, bArr1.Length)
        Array.ConstrainedCopy(bArr2, 0, mArrOut, bArr1.Length, bArr2.Length)
        Return mArrOut
    End Function
    Function ToCommaDelimString(ByVal arr() As Object) As String
        ' Joins each element's ToString with commas and no spaces. An empty array gives an empty
        ' string, and a Nothing element throws.
        ToCommaDelimString = String.Join(",", arr.[Select](Function(itemID) itemID.ToString()).ToArray())
    End Function
    ''' <summary>
    ''' Turns pairs of hex digits into bytes in order, so "0A1B" gives {10, 27}. An odd-length
    ''' string returns Nothing, and a pair containing a non-hex character decodes to 0 through
    ''' ConvertHexToDec.
    ''' </summary>
    Function ConvertHexToByteArray(ByVal sHexStr As String) As Byte()
        ' V zaporedni dvojici prvih dveh simbolov.
        ' Izracuna njihovo decimalno vrednost in jo na ustrezno zapise v tabelo do konca
        If sHexStr.Length Mod 2 <> 0 Then Return Nothing
        ' The length is even here, so the "/" division is exact and the upper bound is half the
        ' length minus one.
        Dim ByteAr((sHexStr.Length / 2) - 1) As Byte
        Dim i As Integer
        If sHexStr.Length > 2 Then
            For i = 1 To sHexStr.Length - 1 Step 2
                ' i runs over the 1-based odd positions 1, 3, 5 and so on, so (i - 1) / 2 maps
                ' them to indexes 0, 1, 2.
                ByteAr((i - 1) / 2) = CByte(ConvertHexToDec(Mid(sHexStr, i, 2)))
            Next
        Else
            ByteAr(0) = CByte(ConvertHexToDec(sHexStr))
        End If
        Return ByteAr

    End Function
    Function ConvertHexToDec(ByVal strHex As String) As Long
        Dim Result As Long
        Dim Value As Long
        Result = 0 : Value = 0
        ' Walks from the last character, whose weight is 16^0, so "1F" gives 15 + 1*16 = 31.
        ' Digits are matched case-insensitively by their position in "0123456789ABCDEF".
        For Counter As Integer = strHex.Length To 1 Step -1
            Value = InStr("0123456789ABCDEF", UCase(Mid(strHex, Counter, 1))) - 1
            If Value < 0 Then
                ' Any character outside the hex digits makes the whole result 0. Setting Counter
                ' to 0 ends the loop after the next decrement.
                Result = 0 : Counter = 0
            Else
                Result = Result + Value * 16 ^ (CLng(strHex.Length) - CLng(Counter))
            End If
        Next
        Return Result
    End Function
    Function ConvertHexToSingle(ByVal hexValue As String) As Single
        Dim Counter As Integer = 0
        Dim byteArray(3) As Byte
        Try
            ' Each pair of hex digits fills the next byte, so the text is read most significant
            ' byte first. More than 8 digits, or an odd count, throws inside the Try, and the
            ' function returns Nothing, which is 0 as a Single.
            For i As Integer = 0 To hexValue.Length - 1 Step 2
                byteArray(Counter) = Byte.Parse(hexValue(i) & hexValue(i + 1), System.Globalization.NumberStyles.HexNumber)
                Counter = Counter + 1

            Next
            ' Reversing puts the last pair first, the order BitConverter expects on a
            ' little-endian host: "3F800000" becomes {0, 0, &H80, &H3F} and reads as 1.0.
            Array.Reverse(byteArray)
            Return BitConverter.ToSingle(byteArray, 0)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Needs exactly 8 hex digits; anything else returns Nothing, which is 0 as an Integer. The
    ''' pairs are stored least significant first, so "10000000" flips to "00000010" and decodes to
    ''' 16. ConvertDec2ChunkSize produces this layout.
    ''' </summary>
    Function ConvertChunkSize2Dec(ByVal HexStr As String) As Integer
        'Flips Hex Value and Converts it to Decimal Value
        If HexStr.Length <> 8 Then Return Nothing
        HexStr = FlipHex(HexStr)
        Return ConvertHexToDec(HexStr)
    End Function
    Function FlipHex(ByVal sHexStr As String) As String
        Dim FlipHexTemp As String = ""
        If sHexStr.Length Mod 2 <> 0 Then Return sHexStr
        ' Count steps back over the 1-based start of each pair, so "A1B2" becomes "B2A1". An odd
        ' length returns the input unchanged, and an empty string gives "".
        For Count As Integer = sHexStr.Length - 1 To 1 Step -2
            FlipHexTemp = FlipHexTemp & Mid(sHexStr, Count, 2)
        Next
        Return FlipHexTemp
    End Function
    Function ByteSwapLong(ByVal x As Integer) As Integer
        ' Moves each byte to the mirrored position: &H12345678 gives &H78000000 + &H560000 +
        ' &H3400 + &H12 = &H78563412. The top mask is a Long literal, so that term is shifted with
        ' no sign bits.
        Return ((x And &HFF) << 24) + ((x And &HFF00) << 8) + ((x And &HFF0000) >> 8) + ((x And &HFF000000L) >> 24)
    End Function
    Function ByteSwapWord(ByVal x As Short) As Short
        ' The swapped value lies in 0 to 65535 and is mapped back into the Short range. So &H1234
        ' gives &H3412, and &H00FF gives &HFF00, which is -256.
        Return ConvertUnsignedInt16ToShort(((x And &HFF) << 8) + ((x And &HFF00) >> 8))
    End Function
    Function SynchsafeToInt(ByVal synchsafe As Integer) As Integer
        ' Each byte holds 7 bits and its top bit is ignored. The shifts close the gaps, so
        ' &H00000201 gives 1 Or (&H200 >> 1) = 1 + 256 = 257.
        Return (synchsafe And &H7F) _
            Or ((synchsafe And &H7F00) >> 1) _
            Or ((synchsafe And &H7F0000) >> 2) _
            Or ((synchsafe And &H7F000000) >> 3)
    End Function
    Function SynchsafeToInt(ByVal synchsafe() As Byte) As Integer
        If synchsafe.Length <> 4 Then
            Return -1
        Else
            ' Decodes the same way from four bytes, with the first byte most significant: {0, 0,
            ' 2, 1} gives 2*128 + 1 = 257. Any length other than 4 returns -1.
            Return synchsafe(0) * 2 ^ 21 + synchsafe(1) * 2 ^ 14 + synchsafe(2) * 2 ^ 7 + synchsafe(3)
        End If
    End Function
    ''' <summary>
    ''' Inverse of SynchsafeToInt, so 257 splits into {0, 0, 2, 1}. Only 0 to 2^28 - 1 yields four
    ''' 7-bit groups. Larger values put more than 127 in the first byte, and from 2^29 upward, or
    ''' for negative values, CByte throws OverflowException.
    ''' </summary>
    Function InttoSynchsafe(ByVal val As Integer) As Byte()
        Dim span(3) As Byte
        span(0) = CByte(val \ &H200000)
        val = val Mod &H200000
        span(1) = CByte(val \ 16384)
        val = val Mod 16384
        span(2) = CByte(val \ &H80)
        val = val Mod &H80
        span(3) = CByte(val)
        Return span
    End Function
    Function ConvertDec2ChunkSize(ByVal intSize As Integer) As String
        'Converts Decimal to Hexadecimal value and flips Bytes (BE)
        Dim tmpVal As Integer
        If Not IsNumeric(intSize) Then
            tmpVal = 0
        ElseIf intSize < 0 Then
            tmpVal = 0
        Else
            tmpVal = 1
        End If
        ' Negative sizes give "00000000". Other values are written as 8 uppercase hex digits and
        ' flipped to least-significant-pair-first, so 16 gives "00000010" and then "10000000", the
        ' form ConvertChunkSize2Dec reads.
        Return IIf(tmpVal, FlipHex(Right("00000000" & Hex(intSize), 8)), "00000000")
    End Function
    Function ConvertInteger2Binary(ByVal IntNum As Integer) As String
        Dim RetVal As String
        RetVal = ""
        ' The first digit is emitted before the loop so that 0 still gives "0". For 11, the digits
        ' 1, 1, 0, 1 are prepended in turn to form "1011".
        RetVal = CStr(IntNum Mod 2) & RetVal
        IntNum = IntNum \ 2
        Do Until IntNum = 0
            RetVal = CStr(IntNum Mod 2) & RetVal
            IntNum = IntNum \ 2
        Loop
        Return RetVal
    End Function
    Function ConvertIntegerToBoolean(ByVal Inte As Integer) As Boolean
        Return IIf(Inte = 0, False, True)
    End Function
    Function ConvertIntegerToBooleanRev(ByVal Inte As Integer) As Boolean
        ' Inverted mapping: 0 gives True, and any other value gives False.
        Return IIf(Inte = 0, True, False)
    End Function
    Function ConvertUnsignedInt16ToShort(ByVal Value As Integer) As Short  'Convert Unsigned Int16 to short
        Dim MaxUInt16 As Integer
        Dim MaxInt16 As Integer
        MaxUInt16 = &H10000
        MaxInt16 = &H7FFF
        ' Error 6 raises the runtime Overflow error for values outside 0 to 65535.
        If Value < 0 OrElse Value >= MaxUInt16 Then Error 6 'is Value is outside the range of ushort
        ' Values above 32767 wrap by 65536, so 32768 gives -32768 and 65535 gives -1.
        Return IIf(Value <= MaxInt16, Value, Value - MaxUInt16)
    End Function

    ''' <summary>
    ''' Applies the same wrapping with no range check, so 40000 gives -25536 and negative inputs
    ''' pass through unchanged.
    ''' </summary>
    Function ConvertUnsignedInt16ToSigned(ByVal Value As Double) As Double
        Dim MaxUInt16 As Integer
        Dim MaxInt16 As Integer
        MaxUInt16 = &H10000
        MaxInt16 = &H7FFF
        Return IIf(Value <= MaxInt16, Value, Value - MaxUInt16)
    End Function
    Function ConvertSingleToHex(ByVal SngValue As Single) As String
        Dim Temp As String
        Dim ValueByte() As Byte
        Dim i As Integer
        Temp = ""
        ValueByte = System.BitConverter.GetBytes(SngValue)
        ' Walking the BitConverter bytes from the highest index gives the most significant byte
        ' first on a little-endian host. So 1.0 becomes "3F800000", the form ConvertHexToSingle
        ' reads back.
        For i = ValueByte.GetUpperBound(0) To 0 Step -1
            If Hex(ValueByte(i)).Length = 1 Then
                Temp = Temp & "0"
            End If
            Temp = Temp & Hex(ValueByte(i))
        Next
        Return Temp
    End Function
    Function ConvertSignedIntegerToByteArrayLE(ByVal IntValue As Integer) As Byte()
        Return BitConverter.GetBytes(IntValue)
    End Function
    Function ConvertSignedIntegerToByteArray(ByVal IntValue As Integer) As Byte()
        Return ConvertSignedIntegerToByteArrayLE(IntValue)
    End Function
    Function ConvertSignedIntegerToByteArrayBE(ByVal IntValue As Integer) As Byte()
        Dim Temp As String
        Dim ValueByte() As Byte
        Dim i As Integer
        Temp = ""
        ValueByte = System.BitConverter.GetBytes(IntValue)
        For i = ValueByte.GetUpperBound(0) To 0 Step -1
            If Hex(ValueByte(i)).Length = 1 Then
                Temp = Temp & "0"
            End If
            Temp = Temp & Hex(ValueByte(i))
        Next
        Return ConvertHexToByteArray(FlipHex(Temp))
    End Function
    Function ConvertSignedIntegerToByteArrayRev(ByVal IntValue As Integer) As Byte()
        Return ConvertSignedIntegerToByteArrayBE(IntValue)
    End Function
    Function ConvertSingleToByteArrayLE(ByVal SngValue As Single) As Byte()
        Return BitConverter.GetBytes(SngValue)
    End Function
    Function ConvertSingleToByteArray(ByVal SngValue As Single) As Byte()
        Return ConvertSingleToByteArrayLE(SngValue)
    End Function
    Function ConvertSingleToByteArrayBE(ByVal SngValue As Single) As Byte()
        Return ConvertHexToByteArray(FlipHex(ConvertSingleToHex(SngValue)))
    End Function
    Function ConvertSingleToByteArrayRev(ByVal SngValue As Single) As Byte()
        Return ConvertSingleToByteArrayBE(SngValue)
    End Function
    Function ConvertDoubleToByteArrayLE(ByVal DblValue As Double) As Byte()
        Return BitConverter.GetBytes(DblValue)
    End Function
    Function ConvertDoubleToByteArray(ByVal DblValue As Double) As Byte()
        Return ConvertDoubleToByteArrayLE(DblValue)
    End Function
    Function ConvertDoubleToByteArrayBE(ByVal DblValue As Double) As Byte()
        Dim Temp As String
        Dim ValueByte() As Byte
        Dim i As Integer
        Temp = ""
        ValueByte = System.BitConverter.GetBytes(DblValue)
        For i = ValueByte.GetUpperBound(0) To 0 Step -1
            If Hex(ValueByte(i)).Length = 1 Then
                Temp = Temp & "0"
            End If
            Temp = Temp & Hex(ValueByte(i))
        Next
        Return ConvertHexToByteArray(FlipHex(Temp))
    End Function
    Function ConvertDoubleToByteArrayRev(ByVal DblValue As Double) As Byte()
        Return ConvertDoubleToByteArrayBE(DblValue)
    End Function
    Function ConvertIntegerToHex(ByVal IntValue As Integer) As String
        Dim Temp As String
        Dim ValueByte() As Byte
        Dim i As Integer
        Temp = ""
        ValueByte = System.BitConverter.GetBytes(IntValue)
        ' Same byte walk as ConvertSingleToHex, applied to an Integer, giving eight digits: 255
        ' becomes "000000FF" on a little-endian host.
        For i = ValueByte.GetUpperBound(0) To 0 Step -1
            If Hex(ValueByte(i)).Length = 1 Then
                Temp = Temp & "0"
            End If
            Temp = Temp & Hex(ValueByte(i))
        Next
        Return Temp
    End Function
    Function ConvertIntegerToByteBE(ByVal IntValue As UInteger) As Byte()
        Dim ValueByte() As Byte
        ReDim ValueByte(3)
        Dim bte() As Byte = BitConverter.GetBytes(IntValue)
        Dim counter As Integer = 0
        ' Copies the BitConverter bytes in reverse, so on a little-endian host &H01020304 becomes
        ' {1, 2, 3, 4}.
        For i = bte.GetUpperBound(0) To 0 Step -1
            ValueByte(counter) = bte(i)
            counter = counter + 1
        Next

        Return ValueByte
    End Function
    Function ConvertDWordToByteBE(ByVal IntValue As UInteger) As Byte()
        Return ConvertIntegerToByteBE(IntValue)
    End Function
    Function ConvertIntegerToByteLE(ByVal IntValue As UInteger) As Byte()
        Return BitConverter.GetBytes(IntValue)
    End Function
    Function ConvertDWordToByteLE(ByVal IntValue As UInteger) As Byte()
        Return BitConverter.GetBytes(IntValue)
    End Function
    Function ConvertWordToByteBE(ByVal IntValue As UInt16) As Byte()
        Dim ValueByte() As Byte
        ReDim ValueByte(1)
        Dim bte() As Byte = BitConverter.GetBytes(IntValue)
        Dim counter As Integer = 0
        ' Two-byte version of the same reversal: &H1234 becomes {&H12, &H34} on a little-endian
        ' host.
        For i = bte.GetUpperBound(0) To 0 Step -1
            ValueByte(counter) = bte(i)
            counter = counter + 1
        Next
        Return ValueByte
    End Function
    Function ConvertWordToByteLE(ByVal IntValue As UInt16) As Byte()
        Return BitConverter.GetBytes(IntValue)
    End Function

    Function ConvertStringToHex(ByVal sStr As String) As String
        Dim sHex As String = ""
        For i As Integer = 1 To sStr.Length
            ' Asc gives the character code, which is padded to two hex digits: "AB" gives "4142".
            sHex &= Right("0" & Hex(Asc(Mid(sStr, i, 1))), 2)
        Next
        Return sHex
    End Function
    Function StringToHex(ByVal sStr As String, Optional ByVal sep As String = "") As String
        Dim sHex As String = ""
        For i As Integer = 1 To sStr.Length
            sHex &= Right("0" & Hex(Asc(Mid(sStr, i, 1))), 2)
            ' The separator goes only between pairs, so "AB" with "-" gives "41-42" with no
            ' trailing separator.
            If i < sStr.Length Then sHex &= sep
        Next
        Return sHex
    End Function


    Function StringMerge1DimArrays(ByVal bArr1() As String, bArr2() As String) As String()
        Dim mArrOut() As String
        ReDim mArrOut(bArr1.Length + bArr2.Length - 1)
        Array.ConstrainedCopy(bArr1, 0, mArrOut, 0, bArr1.Length)
        Array.ConstrainedCopy(bArr2, 0, mArrOut, bArr1.Length, bArr2.Length)
        Return mArrOut
    End Function
    Function StringMerge2DimArrays(ByVal bArr1(,) As String, bArr2(,) As String) As Object
        Dim mArrOut(,) As String
        ' Both arrays need the same row upper bound; otherwise Error 6 raises a runtime error.
        If UBound(bArr1, 1) <> UBound(bArr2, 1) Then
            Error 6
        Else
            ' The columns of bArr2 follow those of bArr1. Merging a 2x3 and a 2x2 array gives
            ' upper bounds (1, 2 + 1 + 1), which is five columns, and bArr2 column 0 lands at
            ' column 3.
            ReDim mArrOut(UBound(bArr1, 1), UBound(bArr1, 2) + UBound(bArr2, 2) + 1)
            For c1 As Integer = 0 To UBound(mArrOut, 1)
                ' One pass up to the wider column bound fills both halves. Once c2 passes the
                ' narrower array's bound, that array's columns are skipped.
                For c2 As Integer = 0 To Larger(UBound(bArr1, 2), UBound(bArr2, 2))
                    If c2 <= UBound(bArr1, 2) Then
                        mArrOut(c1, c2) = bArr1(c1, c2)
                    End If
                    If c2 <= UBound(bArr2, 2) Then
                        mArrOut(c1, c2 + UBound(bArr1, 2) + 1) = bArr2(c1, c2)
                    End If
                Next
            Next

            Return mArrOut
        End If
    End Function
    Function Smaller(ByVal val1 As Long, ByVal val2 As Long) As Long
        Return IIf(val1 < val2, val1, val2)
    End Function

    Function Larger(ByVal val1 As Long, ByVal val2 As Long) As Long
        Return IIf(val1 > val2, val1, val2)
    End Function


    'function used to convert a string to a byte array
    Function ConvertStringToByteArray(ByVal str As String, Optional ByVal enc As String = "ascii") As Byte()
        Select Case Replace(Replace(LCase(enc), "-", ""), " ", "")
            Case "ascii"
                Return (New ASCIIEncoding()).GetBytes(str)
            Case "utf7"
                Return (New UTF7Encoding()).GetBytes(str)
            Case "utf8"
                Return (New UTF8Encoding()).GetBytes(str)
            Case "utf16"
                Return (New UnicodeEncoding()).GetBytes(str)
            Case "utf32"
                Return (New UTF32Encoding()).GetBytes(str)
            Case Else
                Return (New ASCIIEncoding()).GetBytes(str)
        End Select
    End Function
    Function ConvertStringToBoolean(ByVal Str As String) As Boolean
        Dim Result As Integer
        ' Compares case-insensitively against "True": "TRUE" gives True, while "1", "yes" or an
        ' empty string give False.
        Result = StrComp(Str, "True", vbTextCompare)
        Return IIf(Result = 0, True, False)
    End Function
    Function HiWord(ByVal lparam As Long) As Long
        ' Integer division by 65536 drops the low word, and the mask keeps 16 bits: &H12345678
        ' gives &H1234.
        Return (lparam \ (2 ^ 16) And &HFFFF&)
    End Function
    Function LoWord(ByVal lparam As Long) As Long
        ' &HFFFF& is a Long literal, so &H12345678 gives &H5678.
        Return (lparam And &HFFFF&)
    End Function
    Function MakeLong(ByVal LoWord As Long, ByVal HiWord As Long) As Long

        ' Only the low word is masked; HiWord is multiplied by 65536 as given. So (&H5678, &H1234)
        ' gives &H12345678.
        Return ((LoWord And &HFFFF&) Or ((HiWord * &H10000&)))

    End Function
    Function isHex(ByVal sChar As String) As Boolean

        Dim Temp As String = ""
        Dim Result As Boolean = True

        If sChar.Length = 0 Then Return False

        ' Each character, once upper-cased, must fall in codes 48-57 ("0"-"9") or 65-70 ("A"-"F").
        ' So "1f" is True and "G1" is False.
        For i As Integer = 0 To sChar.Length - 1
            Temp = sChar.ToUpper.Substring(i, 1)
            If (Asc(Temp) < 48 Or Asc(Temp) > 57) And (Asc(Temp) < 65 Or Asc(Temp) > 70) Then Result = False
        Next
        Return Result

    End Function

    ''' <summary>
    ''' Returns a single zero byte. The overload below returns numb zero bytes, as Create0ByteArray
    ''' does.
    ''' </summary>
    Function NullByteArray() As Byte()
        Dim temp(0) As Byte
        temp(0) = &H0
        Return temp
    End Function

    Function NullByteArray(ByVal numb As Integer) As Byte()
        Dim bte(numb - 1) As Byte
        For i = 0 To numb - 1
            bte(i) = 0
        Next
        Return bte
    End Function

    'updates a byte array with values from another byte array
    Public Sub UpdateByteArray(ByRef bte() As Byte, ByVal upd() As Byte, ByVal off As Long)
        ' All-or-nothing: with 10 bytes, 4 update bytes and off 7, 7 + 4 = 11 exceeds 10, so
        ' nothing is written. WriteBytesToByteArray instead writes what fits.
        If bte.Length < off + upd.Length Then Exit Sub
        For i As Long = 0 To upd.Length - 1
            bte(off + i) = upd(i)
        Next
    End Sub
    Sub ClearBit(ByRef MyByte As Byte, ByVal MyBit As Byte)
        Dim y As Short
        MyByte = CByte(MyByte And 255)
        ' MyBit counts from 1: bit 1 has value 1 and bit 8 has value 128, so ClearBit on &HFF with
        ' MyBit 8 leaves &H7F.
        y = CShort(2 ^ (MyBit - 1))
        MyByte = CByte(MyByte And Not y)
    End Sub
    Function ExamineBit(ByVal MyByte As Byte, ByVal MyBit As Byte) As Boolean
        Dim y As Short
        MyByte = CByte(MyByte And 255)
        y = CShort(2 ^ (MyBit - 1))
        ' With the same 1-based numbering, &H04 with MyBit 3 gives True.
        Return (MyByte And y) > 0
    End Function
    Sub SetBit(ByRef MyByte As Byte, ByVal MyBit As Byte)
        Dim y As Short
        MyByte = CByte(MyByte And 255)
        y = CShort(2 ^ (MyBit - 1))
        ' SetBit on 0 with MyBit 3 gives 4.
        MyByte = CByte(MyByte Or y)
    End Sub
    Sub ToggleBit(ByRef MyByte As Byte, ByVal MyBit As Byte)
        Dim y As Short
        MyByte = CByte(MyByte And 255)
        y = CShort(2 ^ (MyBit - 1))
        ' XOR flips the bit, so two calls with the same MyBit restore the byte.
        MyByte = CByte(MyByte Xor y)
    End Sub

    Function ByteArrayToString(ByVal ByteArray() As Byte) As String
        Dim Temp As String = ""
        For i As Integer = 0 To ByteArray.Length - 1
            ' Zero bytes are skipped rather than ending the string, so {&H41, 0, &H42} gives "AB".
            Temp += IIf(ByteArray(i) = &H0, "", Chr(ByteArray(i)))
        Next
        Return Temp
    End Function
    Function HexStringToString(ByVal sHexStr As String) As String
        ' V zaporedni dvojici prvih dveh simbolov. Izracuna njihovo decimalno vrednost 
        ' in jo na ustrezno zapise v tabelo do konca
        Dim sTemp As String = ""
        If sHexStr.Length Mod 2 <> 0 Then Return Nothing

        If sHexStr.Length > 2 Then
            For i As Integer = 1 To sHexStr.Length - 1 Step 2
                ' Each hex pair becomes one character through ChrW, so "4142" gives "AB". An odd
                ' length returns Nothing, and a pair with a non-hex character becomes character 0.
                sTemp &= ChrW(ConvertHexToDec(Mid(sHexStr, i, 2)))
            Next
        Else
            sTemp &= ChrW(ConvertHexToDec((sHexStr)))
        End If
        Return sTemp
    End Function
    Function StringToByteArray(ByVal iStr As String) As Byte()
        Dim Temp As Integer
        Dim oStr() As Byte = {&H0}

        ' An empty string returns a one-byte array holding 0, not an empty array.
        If iStr.Length > 0 Then
            ReDim oStr(iStr.Length - 1)

            For Temp = 1 To iStr.Length
                ' Each character's Asc code is stored as one byte, so "AB" gives {65, 66}.
                oStr(Temp - 1) = CByte(Asc(Mid$(iStr, Temp, 1)))
            Next
        End If
        Return oStr
    End Function

    'get 4 digit hex representation of a number
    Public Function UniHex(ByVal iNum As Integer) As String
        ' Pads to four hex digits and keeps only the last four, so 255 gives "00FF" and &H12345
        ' gives "2345".
        Return Right("0000" & Decimal2BaseN(iNum, 16), 4)
    End Function

    'get values in other base
    Public Function Decimal2BaseN(ByVal value As Integer, ByVal outBase As Integer) As String
        Dim work As Integer = value
        ' digit has no As clause and so is an Object, which lets it hold a letter for digits of 10
        ' and above.
        Dim N As Integer = outBase, digit
        Dim t As String = ""

        ' Do ... Loop While runs at least once, so 0 gives "0". Digits come out least significant
        ' first: 255 in base 16 gives 15 ("F"), then 15 ("F"), then work is 0, and StrReverse
        ' gives "FF".
        Do
            digit = work Mod N
            work = Math.Floor(work / N)
            ' if the base is over 10, then you'll need to get
            ' a character value for the digit..
            If (digit >= 10) Then
                digit = CStr(Chr(AscW("A") + (digit - 10)))
            End If
            ' note how this isn't complicated to reverse at all..
            t = t & CStr(digit)
        Loop While (work <> 0)
        Return (StrReverse(t))
    End Function

    Public Function DecompressByte(ByVal byteCompressed() As Byte) As Byte()
        ' Any exception in these steps makes the function return Nothing.
        Try
            Dim ms As New MemoryStream(byteCompressed)
            Dim zipStream As New GZipStream(ms, CompressionMode.Decompress)
            Dim buffer() As Byte = New Byte(3) {}
            ' The uncompressed size is read at Length - 5 rather than from the last four bytes, to
            ' match CompressByte, whose output ends with one extra zero byte after the gzip
            ' trailer. The gzip size field is little-endian, which is how BitConverter reads it on
            ' a little-endian host.
            ms.Position = ms.Length - 5
            ms.Read(buffer, 0, 4)
            Dim iUncompLen As Integer = BitConverter.ToInt32(buffer, 0)
            ' Rewind so the GZipStream starts decoding from the gzip header.
            ms.Position = 0

            Dim byteUncomp() As Byte
            ReDim byteUncomp(iUncompLen - 1)
            BinFileReader.ProperRead(zipStream, byteUncomp, 0, iUncompLen)
            zipStream.Dispose()
            ms.Dispose()
            Return byteUncomp

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function CompressByte(ByVal byteSource() As Byte) As Byte()
        Dim ms As New MemoryStream
        ' leaveOpen True keeps ms usable after the GZipStream is disposed. Disposing writes the
        ' final block and the trailer, so ms must only be read after that Dispose call.
        Dim strmCompress As New Compression.GZipStream(ms, CompressionMode.Compress, True)
        strmCompress.Write(byteSource, 0, byteSource.Length)
        strmCompress.Dispose()
        ms.Position = 0
        ' The upper bound is ms.Length, so the array has one more element than the stream. That
        ' last byte stays 0, and DecompressByte's Length - 5 offset depends on it.
        Dim byteCompressed(CInt(ms.Length)) As Byte
        ms.Read(byteCompressed, 0, byteCompressed.Length)
        ms.Dispose()
        Return byteCompressed
    End Function

    ''' <summary>
    ''' Each Read asks for up to 100 bytes at the current offset, never more than the room left in
    ''' buffer. Stops when Read returns 0, at the end of the stream or once buffer is full.
    ''' </summary>
    Public Function ReadAllBytesFromStream(ByVal stream As Stream, ByRef buffer() As Byte) As Integer
        ' iTotalRead rises in step with iOffset. The buffer is never resized, so any input beyond
        ' its length stays unread in the stream.
        Dim iOffset As Integer = 0
        Dim bytesRead As Integer
        Dim iTotalRead As Integer = 0
        Do
            bytesRead = stream.Read(buffer, iOffset, Math.Min(100, buffer.Length - iOffset))
            If bytesRead = 0 Then Exit Do
            iOffset += bytesRead
            iTotalRead += bytesRead
        Loop
        ReadAllBytesFromStream = iTotalRead
    End Function
    Public Sub WriteBytesToByteArray(ByRef bte() As Byte, ByVal wbte() As Byte, ByVal pos As Long)
        For i As Long = 0 To wbte.Length - 1
            ' Writes byte by byte and stops at the end of bte, so unlike UpdateByteArray it writes
            ' a partly fitting wbte up to the end: with 10 bytes, pos 7 and 4 bytes, positions 7
            ' to 9 get the first three.
            If bte.Length - 1 < pos + i Then Exit For
            bte(pos + i) = wbte(i)
        Next
    End Sub

    ''' <summary>
    ''' Chains GetBitCoding and EncodeLength into a fresh, zeroed four-byte array. Only lengths 0 to
    ''' 2^28 - 1 fit: a set bit at index 28 or above maps past the fourth byte, and EncodeLength
    ''' then throws IndexOutOfRangeException.
    ''' </summary>
    Public Function ConvertInt64To7BitEncoded(ByVal length As Long) As Byte()
        Dim bitArr As List(Of Int32) = GetBitCoding(length)
        Dim encoded(3) As Byte
        Return EncodeLength(bitArr, encoded)
    End Function

    Public Function GetBitCoding(ByVal size As Long) As List(Of Int32)
        ' Gives 64 entries, one per bit, in BitConverter byte order with the lowest bit first in
        ' each byte. On a little-endian host, 5 starts 1, 0, 1, 0 and the rest are 0.
        Dim bytes() As Byte = BitConverter.GetBytes(size)
        Dim bitArr As New List(Of Int32)
        Dim bitSet() As Byte = {1, 2, 4, 8, 16, 32, 64, 128}
        For Each b As Byte In bytes
            For Each bit As Byte In bitSet
                If (b And bit) = bit Then
                    bitArr.Add(1)
                Else
                    bitArr.Add(0)
                End If
            Next
        Next
        Return bitArr
    End Function

    Public Function EncodeLength(ByVal bits As List(Of Int32), ByVal lengthBytes() As Byte) As Byte()

        Dim arrIdx As Int32 = 0
        Dim bitIdx As Int32 = 0

        ' Groups the bits seven at a time, with the lowest group going into lengthBytes(0) and
        ' each byte's top bit left clear. Bits are ORed in, so lengthBytes must start zeroed. For
        ' 300 the groups are 44 and 2, giving {44, 2, 0, 0}.
        For Each bit As Int32 In bits
            If bit = 1 Then
                Dim bitval As Byte = 0
                Select Case bitIdx
                    Case 0 : bitval = 1
                    Case 1 : bitval = 2
                    Case 2 : bitval = 4
                    Case 3 : bitval = 8
                    Case 4 : bitval = 16
                    Case 5 : bitval = 32
                    Case 6 : bitval = 64
                End Select
                lengthBytes(arrIdx) = lengthBytes(arrIdx) Or bitval
            End If

            ' Moving arrIdx past the array does no harm while only zero bits remain, since only a
            ' 1 bit writes.
            If bitIdx = 6 Then
                bitIdx = 0
                arrIdx += 1
            Else
                bitIdx += 1
            End If
        Next

        ' Reversing puts the most significant group first, {0, 0, 2, 44} for 300, which is the
        ' order Convert7BitEncodedToInt32 reads.
        Array.Reverse(lengthBytes)
        Return lengthBytes

    End Function
    Public Function Convert7BitEncodedToInt32(ByVal data() As Byte) As Int32
        If data Is Nothing Then
            Throw New ArgumentNullException("data")
        End If
        If data.Length <> 4 Then
            Throw New ArgumentException("Array length must be 4", "data")
        End If
        Dim ret As UInt32 = 0
        Dim i As Int32 = 0
        ' Reads four 7-bit groups, most significant first: {0, 0, 2, 44} gives (2 << 7) + 44 =
        ' 300. The largest result is 2^28 - 1, so the CInt conversion cannot overflow.
        While i < 4
            Dim b As Byte = data(i)
            If (b > 127) Then
                Throw New ArgumentException("Byte value exceeds 127.")
            End If
            ret = ret << 7
            ret = ret + b
            i += 1
        End While
        Return CInt(ret)
    End Function

    Function Int64ToHexBE(ByVal Number As Int64) As String
        ' Replace strips the dashes BitConverter.ToString puts between bytes, so "12-34" becomes
        ' "1234".
        Return BitConverter.ToString(BitConverter.GetBytes(Number)).Replace("-", "")
    End Function
    Function Int64ToHexLE(ByVal Number As Int64) As String
        ' Reverse here is the LINQ extension, so a reversed copy is built and materialized by
        ' ToArray, leaving the GetBytes result unchanged.
        Return BitConverter.ToString(BitConverter.GetBytes(Number).Reverse.ToArray).Replace("-", "")
    End Function
    Function Int32ToHexBE(ByVal Number As Int32) As String
        Return BitConverter.ToString(BitConverter.GetBytes(Number)).Replace("-", "")
    End Function
    Function Int32ToHexLE(ByVal Number As Int32) As String
        Return BitConverter.ToString(BitConverter.GetBytes(Number).Reverse.ToArray).Replace("-", "")
    End Function
    Function Int16ToHexBE(ByVal Number As Int16) As String
        Return BitConverter.ToString(BitConverter.GetBytes(Number)).Replace("-", "")
    End Function
    Function Int16ToHexLE(ByVal Number As Int16) As String
        Return BitConverter.ToString(BitConverter.GetBytes(Number).Reverse.ToArray).Replace("-", "")
    End Function

    Function Int64ToBEBytes(ByVal Number As Int64) As Byte()
        Return BitConverter.GetBytes(Number)
    End Function
    Function Int64ToLEBytes(ByVal Number As Int64) As Byte()
        Return BitConverter.GetBytes(Number).Reverse.ToArray
    End Function
    Function Int32ToBEBytes(ByVal Number As Int32) As Byte()
        Return BitConverter.GetBytes(Number)
    End Function
    Function Int32ToLEBytes(ByVal Number As Int32) As Byte()
        Return BitConverter.GetBytes(Number).Reverse.ToArray
    End Function
    Function Int16ToBEBytes(ByVal Number As Int16) As Byte()
        Return BitConverter.GetBytes(Number)
    End Function
    Function Int16ToLEBytes(ByVal Number As Int16) As Byte()
        Return BitConverter.GetBytes(Number).Reverse.ToArray
    End Function
End Module
