Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.IO.Compression
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Runtime.Serialization.Formatters.Binary


''' <summary>
''' Shared helpers for writing output files and for saving and loading font collections; the two
''' collection savers report progress through the shared counter oMain.procedCount.
''' </summary>
Public Module FileSystem

    ''' <summary>
    ''' Carries one font through the save pipelines: Index keeps the font's position in the input
    ''' list, Item holds the font itself where the consumer still has to serialize it, and
    ''' compressed holds the bytes that end up in the file.
    ''' </summary>
    Public Structure TDFXItem
        Public Index As Integer
        Public Item As FENVALINFont
        Public compressed() As Byte
    End Structure

    ''' <summary>Save to file
    ''' </summary>
    ''' <param name="OutFileName">Name of the file to Write to.</param>
    ''' <param name="sStr">String to write to file. Length = (Len(sStr) - 1)</param>
    ''' <param name="bForceOverwrite">Force overwrite if file exists.</param>
    Public Function WriteFile(ByVal OutFileName As String, ByVal sStr As Object, Optional ByVal bForceOverwrite As Boolean = False, Optional ByVal iOutExists As Integer = 0,
                              Optional ByVal bNoMsg As Boolean = False, Optional ByVal isBinary As Boolean = False, Optional ByVal bCreateThumbs As Boolean = False,
                              Optional ByVal iThumbsResOpt As Integer = 0, Optional ByVal iThumbsScale As Integer = 100, Optional ByVal iThumbsWidth As Integer = 1,
                              Optional ByVal iThumbsHeight As Integer = 1) As String()

        ' The result has three elements. Element 0 is a status code: "0" for a new file, "1" to
        ' "7" for the existing-file handling chosen below, and "-4" for a failure. Element 1 is
        ' the path actually written, empty when the output is skipped. Element 2 is a message for
        ' the log. Despite its name, bSkip = True lets the write step run.
        Dim dirPath As String = ""
        Dim bSkip As Boolean = True
        Dim rVal(2) As String
        Dim fName1, fName2, fExt, newFname As String
        Dim fCounter As Integer = 1
        Dim fDir As String = ""

        fName1 = ""
        fName2 = ""
        fExt = ""
        newFname = ""
        fCounter = 1

        ' GetDirectoryName yields an empty string for a bare file name, so no folder is created
        ' and the file goes to the working directory.
        dirPath = IO.Path.GetDirectoryName(OutFileName)
        If Directory.Exists(dirPath) = False AndAlso dirPath <> "" Then
            Directory.CreateDirectory(dirPath)
        End If


        If File.Exists(OutFileName) = True Then
            ' bForceOverwrite takes precedence over the iOutExists setting.
            If bForceOverwrite = True Then
                Try
                    File.Delete(OutFileName)
                    bSkip = True
                    rVal(0) = "1"
                    rVal(1) = OutFileName
                    rVal(2) = "  - Force Overwrite enabled. " & vbCrLf & "  - Existing Output file overwritten."
                Catch ex1 As Exception
                    bSkip = False
                    rVal(0) = "-4"
                    rVal(1) = OutFileName
                    rVal(2) = "  - Unable to Delete Existing Output File '" & OutFileName & "'." & vbCrLf & "  - File Skipped."
                End Try
            Else
                ' iOutExists selects the program setting: 0 overwrites, 1 skips, 3 asks the user,
                ' 2 renames the new output and 4 renames the existing file.
                Select Case iOutExists
                    Case 0
                        Try
                            File.Delete(OutFileName)
                            bSkip = True
                            rVal(0) = "2"
                            rVal(1) = OutFileName
                            rVal(2) = "  - Program Setting 'Overwrite Existing Output Files'." & vbCrLf & "  - Existing Output file overwritten."
                        Catch ex1 As Exception
                            bSkip = False
                            rVal(0) = "-4"
                            rVal(1) = OutFileName
                            rVal(2) = "  - Unable to Delete Existing Output File '" & OutFileName & "'." & vbCrLf & "  - File Skipped."
                        End Try
                    Case 1
                        bSkip = False
                        rVal(0) = "3"
                        rVal(1) = ""
                        rVal(2) = "  - Program Setting 'Skip Existing Output Files'." & vbCrLf & "  - Output '" & OutFileName & "' Skipped."
                    Case 3
                        ' MsgBox blocks the calling thread until the user answers, so this mode
                        ' needs a thread that can show UI.
                        If MsgBox("Output File: " & OutFileName & " already exists." & vbCrLf & "Do you want to overwrite it?",
                                  MsgBoxStyle.YesNo, "File Exists") = MsgBoxResult.Yes Then
                            File.Delete(OutFileName)
                            bSkip = True
                            rVal(0) = "4"
                            rVal(1) = OutFileName
                            rVal(2) = "  - Manual Decision 'Overwrite Existing Output File'." & vbCrLf & "  - Existing Output file overwritten."
                        Else
                            bSkip = False
                            rVal(0) = "5"
                            rVal(1) = ""
                            rVal(2) = "  - Manual Decision 'Skip Existing Output File'." & vbCrLf & "  - Output '" & OutFileName & "' Skipped."
                        End If
                    Case Else
                        ' fName1 rebuilds the file name with its extension and fName2 strips the
                        ' extension again. For example, "C:\out\font.png" gives fName2 "font" and
                        ' fExt ".png".
                        fName1 = Path.GetFileNameWithoutExtension(OutFileName) & Path.GetExtension(OutFileName)
                        fDir = Path.GetDirectoryName(OutFileName)

                        fExt = Path.GetExtension(OutFileName)
                        fName2 = Left(fName1, Len(fName1) - Len(fExt))
                        fCounter = 1

                        newFname = OutFileName
                        ' The counter is incremented before first use, so the first candidate is
                        ' "(2)". If font.png and font(2).png both exist, the loop stops at
                        ' font(3).png. Both rename modes share this search.
                        Do While File.Exists(newFname)
                            fCounter += 1
                            newFname = Path.Combine(fDir, fName2 & "(" & fCounter & ")" & fExt)
                        Loop

                        If iOutExists = 2 Then
                            rVal(0) = "6"
                            rVal(1) = newFname
                            rVal(2) = "  - Program Setting 'Auto-Rename New Output Files'." & vbCrLf & "  - Original Output file name: '" & OutFileName & "'."
                            ' In mode 2 the new data goes to the free name and the existing file
                            ' stays untouched.
                            OutFileName = newFname
                        End If

                        If iOutExists = 4 Then
                            rVal(0) = "7"
                            rVal(1) = OutFileName
                            rVal(2) = "  - Program Setting 'Auto-Rename Existing Output Files'. " & vbCrLf & "  - Exisiting File Renamed to: '" & newFname & "'."
                            ' In mode 4 the existing file is moved to the free name so the new
                            ' output can take the original name; that is why rVal(1) keeps the
                            ' original path.
                            File.Move(OutFileName, newFname)
                        End If

                        bSkip = True
                End Select
            End If
        Else
            bSkip = True
            rVal(0) = "0"
            rVal(1) = OutFileName
            rVal(2) = ""
        End If

        If bSkip = True Then
            Try
                Dim iformat As Imaging.ImageFormat
                Dim img As Image
                Dim resamp1 As Double
                Dim new_sizeX As Integer
                Dim new_sizeY As Integer

                ' For text output, StreamWriter creates or truncates the file and writes UTF-8
                ' without a byte order mark.
                If isBinary = False Then
                    Using fw As New StreamWriter(OutFileName)
                        fw.Write(sStr)
                    End Using
                Else
                    ' Binary output accepts a Bitmap, saved in the format matching the output
                    ' extension, or a Byte array. Anything else throws, and the Catch below turns
                    ' that into status "-4".
                    If TypeOf sStr Is Bitmap Then
                        iformat = Imaging.ImageFormat.Png
                        img = DirectCast(sStr, Image)
                        new_sizeX = 150
                        resamp1 = new_sizeX / img.Width
                        new_sizeY = img.Height * resamp1

                        If bCreateThumbs = True Then
                            ' In each size mode the result is converted to Integer by rounding.
                            ' Mode 0 scales both sides by iThumbsScale percent (800x600 at 50
                            ' gives 400x300). Mode 1 fixes the width and keeps the aspect ratio
                            ' (width 200 on 800x600 gives 200x150). Mode 2 fixes the height
                            ' likewise. Mode 3 uses both given sizes and may distort the image.
                            Select Case iThumbsResOpt
                                Case 0
                                    new_sizeX = img.Width / 100 * iThumbsScale
                                    new_sizeY = img.Height / 100 * iThumbsScale
                                Case 1
                                    new_sizeX = iThumbsWidth
                                    resamp1 = new_sizeX / img.Width
                                    new_sizeY = img.Height * resamp1
                                Case 2
                                    new_sizeY = iThumbsHeight
                                    resamp1 = new_sizeY / img.Height
                                    new_sizeX = img.Width * resamp1
                                Case 3
                                    new_sizeX = iThumbsWidth
                                    new_sizeY = iThumbsHeight
                            End Select
                            ' The abort callback is passed as Nothing with a zero pointer; the
                            ' returned thumbnail replaces the source image for saving.
                            img = img.GetThumbnailImage(new_sizeX, new_sizeY, Nothing, (New System.IntPtr))
                        End If

                        ' The saved format is chosen from the lower-cased extension, overriding
                        ' the preset Png. An unlisted extension such as ".jpeg" throws and is
                        ' reported as "-4".
                        Select Case LCase(IO.Path.GetExtension(OutFileName))
                            Case ".png"
                                iformat = Imaging.ImageFormat.Png
                            Case ".bmp"
                                iformat = Imaging.ImageFormat.Bmp
                            Case ".gif"
                                iformat = Imaging.ImageFormat.Gif
                            Case ".ico"
                                iformat = Imaging.ImageFormat.Icon
                            Case ".emf"
                                iformat = Imaging.ImageFormat.Emf
                            Case ".jpg"
                                iformat = Imaging.ImageFormat.Jpeg
                            Case ".tif"
                                iformat = Imaging.ImageFormat.Tiff
                                ' libgdiplus (Mono) writes no indexed TIFF, so the image is copied to 32 bits a pixel.
                                img = New Bitmap(img)
                            Case ".wmf"
                                iformat = Imaging.ImageFormat.Wmf
                            Case Else
                                Throw New Exception
                        End Select

                        img.Save(OutFileName, iformat)

                    ElseIf TypeOf sStr Is Byte() Then
                        Dim arrLen As Long
                        arrLen = sStr.Length
                        ' FileMode.CreateNew throws if the path already exists; such a failure is
                        ' also reported as status "-4" by the Catch below.
                        Using OutStreamer As New FileStream(OutFileName, FileMode.CreateNew, FileAccess.Write)
                            OutStreamer.Write(DirectCast(sStr, Byte()), 0, arrLen)
                        End Using
                    Else
                        Throw New Exception
                    End If
                End If
            Catch ex As Exception
                ' Any failure in the write step replaces the earlier status with "-4" and the
                ' exception message, while element 1 still names the target path.
                rVal(0) = "-4"
                rVal(1) = OutFileName
                rVal(2) = ex.Message
            End Try
        End If
        Return rVal
    End Function

    ''' <summary>
    ''' Writes one file as FENVALINFileHead followed by the FontFile.PrepareFontOutput bytes of each
    ''' font. A producer task and a consumer task are linked by a BlockingCollection. The consumer
    ''' keeps polling until the shared oMain.procedCount reaches oMain.toProcCount, so both counters
    ''' must match the work of this call before it starts. Each taken item increments procedCount
    ''' whether its write succeeded or not.
    ''' </summary>
    Public Sub SaveFENVALINFontsCollection(ByVal fnts As List(Of FENVALINFont), ByVal sFile As String)
        Try
            ' An empty list writes nothing and leaves any existing file as it is.
            If fnts.Count > 0 Then
                ' fs and oWriteError are captured by the consumer lambda and read again after both
                ' tasks finish, which is why they live outside the Using blocks.
                Dim fs As FileStream = Nothing
                Dim oWriteError As Exception = Nothing
                Using byteQueue As New System.Collections.Concurrent.BlockingCollection(Of TDFXItem)
                    Using WriterTask = System.Threading.Tasks.Task.Factory.StartNew(
                                 Sub()
                                     Dim i As Integer
                                     ' A font whose PrepareFontOutput fails is logged to the
                                     ' console and left out of the file. CompleteAdding marks the
                                     ' queue as finished once every font has been tried.
                                     For i = 0 To fnts.Count - 1
                                         Try
                                             Dim xBi As New TDFXItem
                                             xBi.Index = i
                                             xBi.compressed = FontFile.PrepareFontOutput(fnts(i))
                                             byteQueue.Add(xBi)
                                         Catch ex As Exception
                                             Console.WriteLine("Error Add to BlockingCollection:" & ex.Message() & vbNewLine & ex.StackTrace)
                                         End Try
                                     Next
                                     byteQueue.CompleteAdding()
                                 End Sub)

                        Using CompressorTask = System.Threading.Tasks.Task.Factory.StartNew(
                                            Sub()
                                                Try
                                                    Dim bDoLoop As Boolean = True
                                                    While bDoLoop
                                                        Dim fenvalin_item As New TDFXItem
                                                        ' The consumer polls Count instead of blocking. One
                                                        ' producer and one consumer on the default first-in,
                                                        ' first-out queue keep the fonts in list order.
                                                        If byteQueue.Count > 0 Then
                                                            fenvalin_item = byteQueue.Take()
                                                            bDoLoop = True
                                                        Else
                                                            bDoLoop = False
                                                        End If

                                                        ' Once bImportAbort is set, items are no longer
                                                        ' written; the check at the end of the loop still
                                                        ' decides whether polling continues.
                                                        If bImportAbort = True Then bDoLoop = False

                                                        If bDoLoop Then
                                                            Try
                                                                ' The output file is opened lazily on the first
                                                                ' item, so the header is written exactly once. No
                                                                ' file is created when nothing reaches the consumer.
                                                                If fs Is Nothing Then
                                                                    If File.Exists(sFile) Then
                                                                        File.Delete(sFile)
                                                                    End If
                                                                    fs = New FileStream(sFile, FileMode.Create, FileAccess.Write)
                                                                    fs.Write(FENVALINFileHead, 0, FENVALINFileHead.Length)
                                                                End If
                                                                fs.Write(fenvalin_item.compressed, 0, fenvalin_item.compressed.Length)
                                                                Threading.Interlocked.Increment(oMain.procedCount)
                                                            Catch ex As Exception
                                                                ' Only the most recent write error is kept; it is
                                                                ' rethrown after the file is closed.
                                                                oWriteError = ex
                                                                Threading.Interlocked.Increment(oMain.procedCount)
                                                            End Try
                                                        End If

                                                        ' The loop ends only when the queue was empty or an
                                                        ' abort was seen, and procedCount has reached
                                                        ' toProcCount. Until then it keeps polling even
                                                        ' while the queue is empty.
                                                        If oMain.procedCount < oMain.toProcCount And bDoLoop = False Then
                                                            bDoLoop = True
                                                        End If

                                                    End While
                                                Catch exc As InvalidOperationException
                                                    Console.WriteLine("Error generatedExceptionName:" & exc.Message() & vbNewLine & exc.StackTrace)
                                                End Try
                                            End Sub)

                            Try
                                Dim tTask() As System.Threading.Tasks.Task = {WriterTask, CompressorTask}
                                ' WaitAll returns after both tasks end. Exceptions escaping them
                                ' arrive here as an AggregateException and are only logged.
                                System.Threading.Tasks.Task.WaitAll(tTask)
                            Catch exm As Exception
                                Console.WriteLine("Error Wait:" & exm.Message() & vbNewLine & exm.StackTrace)
                            End Try
                        End Using
                    End Using
                End Using

                ' The stream is closed only after both tasks have finished, so no consumer write
                ' can overlap the close.
                If fs IsNot Nothing Then
                    fs.Close()
                    fs.Dispose()
                End If
                If oWriteError IsNot Nothing Then Throw oWriteError
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes length-prefixed records. Each font is serialized with BinaryFormatter on a consumer
    ''' task, passed through CompressByte, and held in memory. Afterwards the calling thread writes
    ''' a 4-byte length and the record bytes for each font, in list order. Unlike
    ''' SaveFENVALINFontsCollection, no file header is written, and the same counter-based exit rule
    ''' for the consumer applies.
    ''' </summary>
    Public Sub SaveFontsCollection(ByVal fnts As List(Of FENVALINFont), ByVal sFile As String)
        Dim bw As System.IO.FileStream = Nothing

        If fnts.Count > 0 Then
            ' Keying the SortedList by Index restores list order for the write loop. The indices
            ' come from the producer's loop counter, so Add never meets a duplicate.
            Dim a_SortedList As New SortedList(Of Integer, TDFXItem)
            Dim compressedLen As Long = 0
            Dim srlFont As System.IO.MemoryStream
            Dim b As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

            Using byteQueue As New System.Collections.Concurrent.BlockingCollection(Of TDFXItem)
                Using WriterTask = System.Threading.Tasks.Task.Factory.StartNew(
                                    Sub()
                                        Dim i As Integer
                                        ' The producer queues only the font objects; serialization
                                        ' and compression happen on the consumer.
                                        For i = 0 To fnts.Count - 1
                                            Try
                                                Dim xBi As New TDFXItem
                                                xBi.Index = i
                                                xBi.Item = fnts(i)
                                                byteQueue.Add(xBi)
                                            Catch ex As Exception
                                                Console.WriteLine("Error Add to BlockingCollection:" & ex.Message() & vbNewLine & ex.StackTrace)
                                            End Try
                                        Next
                                        byteQueue.CompleteAdding()
                                    End Sub)

                    Using CompressorTask = System.Threading.Tasks.Task.Factory.StartNew(
                                            Sub()
                                                Try
                                                    Dim bDoLoop As Boolean = True
                                                    While bDoLoop
                                                        Dim xBi As New TDFXItem
                                                        If byteQueue.Count > 0 Then
                                                            xBi = byteQueue.Take()
                                                            bDoLoop = True
                                                        Else
                                                            bDoLoop = False
                                                        End If

                                                        If bImportAbort = True Then bDoLoop = False
                                                        If bDoLoop Then
                                                            Try
                                                                ' A font that fails to serialize or compress is
                                                                ' logged and left out of the file. procedCount still
                                                                ' advances, so the loop can finish.
                                                                srlFont = New System.IO.MemoryStream
                                                                b = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                                                                b.Serialize(srlFont, xBi.Item)
                                                                srlFont.Position = 0
                                                                xBi.compressed = CompressByte(srlFont.ToArray)
                                                                a_SortedList.Add(xBi.Index, xBi)
                                                                Threading.Interlocked.Increment(oMain.procedCount)
                                                            Catch ex As Exception
                                                                Threading.Interlocked.Increment(oMain.procedCount)
                                                                Console.WriteLine("Error Binaryformatter:" & ex.Message() & vbNewLine & ex.StackTrace)
                                                            End Try
                                                        End If

                                                        If oMain.procedCount < oMain.toProcCount And bDoLoop = False Then
                                                            bDoLoop = True
                                                        End If
                                                    End While

                                                Catch exc As InvalidOperationException
                                                    Console.WriteLine("Error generatedExceptionName:" & exc.Message() & vbNewLine & exc.StackTrace)
                                                End Try
                                            End Sub)

                        Try
                            Dim tTask() As System.Threading.Tasks.Task = {WriterTask, CompressorTask}
                            System.Threading.Tasks.Task.WaitAll(tTask)
                        Catch exm As Exception
                            Console.WriteLine("Error Wait:" & exm.Message() & vbNewLine & exm.StackTrace)
                        End Try
                    End Using
                End Using
            End Using

            With a_SortedList
                If .Count > 0 Then
                    compressedLen = 0

                    'Safekeeping just in case we leave before the done writing byte data.
                    If File.Exists(sFile) Then
                        File.Delete(sFile)
                    End If
                    bw = New System.IO.FileStream(sFile, FileMode.Create, FileAccess.Write)

                    Dim oWriteError As Exception = Nothing
                    ' The keys enumerate in ascending order, i.e. the fonts' original list
                    ' positions.
                    For Each oKey As Object In a_SortedList.Keys
                        Try
                            Dim fenvalinProcessed As TDFXItem = a_SortedList.Item(oKey)
                            ' The length prefix is the record's byte count as eight hex digits
                            ' (300 bytes gives "0000012C"). BinFunctions.ConvertHexToByteArray
                            ' converts it, and the first four resulting bytes are written.
                            Dim stlen As String = Right("00000000" & Hex(fenvalinProcessed.compressed.Length), 8)
                            Dim bLen() As Byte = BinFunctions.ConvertHexToByteArray(stlen)
                            bw.Write(bLen, 0, 4)
                            compressedLen += 4

                            bw.Write(fenvalinProcessed.compressed, 0, fenvalinProcessed.compressed.Length)
                            compressedLen += fenvalinProcessed.compressed.Length
                            ' DoEvents lets the Windows Forms message loop run between records, so
                            ' the UI keeps responding during long writes.
                            Application.DoEvents()
                        Catch exa As Exception
                            ' A failing record is skipped and writing continues, so the file can
                            ' lack records; the last error is rethrown once the stream is closed.
                            oWriteError = exa
                            Continue For
                        End Try
                    Next

                    bw.Close()
                    bw.Dispose()
                    If oWriteError IsNot Nothing Then Throw oWriteError
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Serializes the whole list as a single object graph, the form BinaryFontsDeserialize reads
    ''' back.
    ''' </summary>
    Public Sub DoFontsBinarySerialization(ByRef strm As IO.Stream, ByVal crs As List(Of FENVALINFont))
        Dim b As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        b.Serialize(strm, crs)
    End Sub
    Public Sub DoFontsSoapSerialization(ByVal strm As IO.Stream, ByVal crs As List(Of FENVALINFont))
        Dim s As New SoapFormatter
        ' The list is converted to an array because SoapFormatter cannot serialize generic types
        ' such as List(Of T).
        s.Serialize(strm, crs.ToArray)
    End Sub

    Public Function BinaryFontsDeserialize(ByVal strm As IO.Stream) As List(Of FENVALINFont)
        Dim objs As Object
        ' The FontsBinder is handed to the formatter, which consults it to resolve types while
        ' deserializing.
        Dim s As New BinaryFormatter With {.Binder = New FontsBinder}
        Dim rList As New List(Of FENVALINFont)
        objs = s.Deserialize(strm)
        ' objs is converted at run time to a sequence of FENVALINFont. A serialized List or array
        ' of fonts fits; any other root object fails the conversion with an exception.
        rList.AddRange(objs)
        Return rList
    End Function

    Public Function FileNameCleaner(ByVal sFname As String) As String

        ' Seems to be pretty safe (and localizable) to disallow control characters, path separators
        ' and any character not valid in an 8.3 DOS/Windows filename.  For those we replace them
        ' with and underscore character.
        Dim stripFnameExp As Regex = New Regex("[<>:\""/\\|\?\*]")
        ' Each forbidden character becomes an underscore, for example "a:b?c.txt" becomes
        ' "a_b_c.txt".
        sFname = stripFnameExp.Replace(sFname, "_")

        ' Strip control characters
        stripFnameExp = New Regex("[\x00-\x1F]")
        ' Control characters are removed rather than replaced, so a tab inside a name simply
        ' disappears.
        Return stripFnameExp.Replace(sFname, "")
    End Function

    ''' <summary>
    ''' Gzip-compresses the contents of memStream into a new MemoryStream, which is returned
    ''' positioned at 0.
    ''' </summary>
    Public Function CompressStream(ByVal memStream As MemoryStream) As MemoryStream
        Dim zippedStream As MemoryStream
        Dim zipStream As GZipStream
        Dim data() As Byte

        ' The GZipStream below is opened with leaveOpen True, so disposing it flushes the gzip
        ' trailer without closing zippedStream.
        zippedStream = New MemoryStream()

        'Zip the source stream
        zipStream = New GZipStream(zippedStream, CompressionMode.Compress, True)

        'Read source data into zip stream
        ReDim data(CInt(memStream.Length) - 1)
        ' Reads from the current Position while data is sized to the full Length. The caller must
        ' therefore rewind memStream first; otherwise the unread tail of data stays zero and those
        ' zeros are compressed too.
        memStream.Read(data, 0, data.Length)
        zipStream.Write(data, 0, data.Length)

        'Destroy the Zip Stream. The destructor must be used
        'This closes the zip object before the stream is affected
        zipStream.Dispose()

        ' Rewinding lets the caller read the compressed bytes from the start.
        zippedStream.Position = 0

        Return (zippedStream)
    End Function
End Module
