Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Text.RegularExpressions
Imports System.IO.Compression
''' <summary>
''' Holds AnsiFont objects in list order and stores them on disk in two ways. One way is a single
''' container file holding every font (LoadList/SaveList). The other is one file per font, named
''' through ListIndex, which maps font IDs to file names relative to the index file's folder.
''' </summary>
<Serializable()> Public Class AnsiFonts
    Inherits List(Of AnsiFont)

#Region "Public Declarations and Objects"
    ''' <summary>
    ''' Maps each font ID key to its per-font file name, which is combined with ListPath wherever a
    ''' font file is read, written or deleted.
    ''' </summary>
    Friend ListIndex As New FontsIndex

    ''' <summary>
    ''' Folder of the current index file, set by LoadListFromIndex and SaveListToIndex and used to
    ''' resolve every per-font file name.
    ''' </summary>
    Private ListPath As String = "."
    ''' <summary>
    ''' Index path remembered by LoadListFromIndex; the single-item save and delete methods rewrite
    ''' the index here, and SaveListToIndex falls back to it when given no name.
    ''' </summary>
    Private LoadedIndexFileName As String = ""
#End Region

#Region "Public Methods And Functions"
    ''' <summary>
    ''' Reads the index, then loads each listed font file into this list; entries whose file is
    ''' missing are dropped from the index, which is saved again at once.
    ''' </summary>
    Public Sub LoadListFromIndex(ByVal sIndexFileName As String)
        ListIndex = New FontsIndex(sIndexFileName)
        ' Raised before any font is loaded, so listeners learn the total count first.
        RaiseEvent ListIndexLoaded(sIndexFileName, ListIndex.Count)

        ListPath = Path.GetDirectoryName(sIndexFileName)
        LoadedIndexFileName = sIndexFileName

        If ListIndex.Count > 0 Then
            ' The keys are copied into a separate list so that removing entries inside the loop
            ' does not change the sequence being enumerated.
            For Each sKey As String In New List(Of String)(ListIndex.Keys)
                Dim sFname As String = ListIndex.Item(sKey)
                Dim NewFont As AnsiFont
                If File.Exists(Path.Combine(ListPath, sFname)) Then
                    ' LoadSingleItem appends the font to this list itself; the returned value is
                    ' only held in NewFont.
                    NewFont = LoadSingleItem(Path.Combine(ListPath, sFname))
                Else
                    ' The index is saved after each removal, so with three missing files it is
                    ' written to disk three times.
                    ListIndex.Remove(sKey)
                    ListIndex.SaveIndex(LoadedIndexFileName)
                End If
                ' Raised for every key, whether its file was loaded or its entry was removed.
                RaiseEvent FontLoaded(sKey)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes every font in the list to its own file, giving fonts not yet indexed a new file name
    ''' recorded in the index before the font is written.
    ''' </summary>
    Public Sub SaveListToIndex(Optional ByVal sIndexFileName As String = "")
        ' An empty argument reuses the index last loaded, and ListPath then follows whichever
        ' index file is used.
        If sIndexFileName = "" Then sIndexFileName = LoadedIndexFileName
        ListPath = Path.GetDirectoryName(sIndexFileName)

        For Idx As Integer = 0 To Count - 1
            Dim CurrentFont As AnsiFont = Item(Idx)
            Dim sFname As String
            If ListIndex.ContainsKey(CurrentFont.ID) Then
                sFname = ListIndex.Item(CurrentFont.ID)
            Else
                ' A fresh name is chosen inside ListPath and the index is saved immediately, so
                ' the index on disk lists the font before its file exists.
                sFname = ListIndex.DetermineAvailableFileName(ListPath)
                ListIndex.Add(CurrentFont.ID, sFname)
                ListIndex.SaveIndex(sIndexFileName)
            End If

            SaveSingleItem(Path.Combine(ListPath, sFname), Idx)
        Next
    End Sub
    ''' <summary>
    ''' Loads an existing List of Stored FENVALIN Fonts File
    ''' </summary>
    ''' <param name="sFileName">The FileName to Load</param>
    Public Sub LoadList(ByVal sFileName As String)
        ' Container layout: a four-byte signature, then one record per font, each a four-byte
        ' length followed by that many bytes of compressed serialized font.
        Dim FS As FileStream = Nothing
        Try
            Dim EOF As Boolean = False
            FS = New FileStream(sFileName, FileMode.Open, FileAccess.Read)
            Dim sw As New Stopwatch
            sw.Start()

            Dim fileIdent As Byte()
            fileIdent = New Byte(3) {}
            FS.Read(fileIdent, 0, 4)

            ' A file without the container signature is closed and ignored, leaving the current
            ' list untouched.
            If Not ((fileIdent(0) = &H41) And (fileIdent(1) = &H46) And (fileIdent(2) = &H54) And (fileIdent(3) = &H53)) Then

                FS.Close()
                FS.Dispose()
                Exit Sub
            End If

            ' The list is cleared only after the signature check passes, so a rejected file loses
            ' nothing.
            Me.Clear()
            Do Until EOF = True
                Dim CompLenBytes() As Byte
                CompLenBytes = New Byte(3) {}
                FS.Read(CompLenBytes, 0, 4)
                ' The length goes back through its hex form, reversing SaveList; a 300-byte block
                ' is stored as the hex digits 0000012C.
                Dim iCompLen As Integer = ConvertHexToDec(ConvertByteArrayToHex(CompLenBytes))

                Dim data() As Byte
                ' New Byte(n - 1) holds exactly n bytes.
                data = New Byte(iCompLen - 1) {}
                FS.Read(data, 0, iCompLen)

                Dim DeCompd As Byte() = DecompressByte(data)

                Dim msDeComp As New MemoryStream
                msDeComp.Write(DeCompd, 0, DeCompd.Length)
                msDeComp.Position = 0

                ' FontsBinder is installed as the binder consulted when serialized type names are
                ' resolved.
                Dim bf As New BinaryFormatter With {.Binder = New FontsBinder}
                Dim oFont As Object = bf.Deserialize(msDeComp)

                Me.Add(oFont)

                ' The loop ends once fewer than four bytes remain after this record, since no
                ' further length prefix could be read.
                If FS.Position + 4 > New FileInfo(sFileName).Length Then EOF = True
            Loop
            FS.Close()
            FS.Dispose()
        Catch ex As Exception
            If FS IsNot Nothing Then FS.Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Saves an existing List of Stored FENVALIN Fonts File to FENVALIN Format
    ''' </summary>
    ''' <param name="sFileName">The FileName to Save</param>
    Public Sub SaveList(ByVal sFileName As String)
        Dim FS As FileStream = Nothing
        Try
            ' The folder is created if needed and any old file deleted, so the result holds only
            ' this write.
            If Not Directory.Exists(Path.GetDirectoryName(sFileName)) Then Directory.CreateDirectory(Path.GetDirectoryName(sFileName))
            If File.Exists(sFileName) Then File.Delete(sFileName)

            FS = New FileStream(sFileName, FileMode.Create, FileAccess.Write)

            Dim cnt As Long = 0

            ' Container signature checked by LoadList; it differs from the per-font signature, so
            ' neither kind of file is accepted by the other loader.
            Dim BA() As Byte = {&H41, &H46, &H54, &H53}

            FS.Write(BA, 0, 4)
            cnt += 4

            For Each oFont As AnsiFont In Me
                Dim ms As New MemoryStream
                Dim bf As New BinaryFormatter
                ' Each font is serialized and compressed on its own, producing one length-prefixed
                ' record per font in list order.
                bf.Serialize(ms, oFont)

                ms.Position = 0
                Dim Cmp() As Byte = CompressByte(ms.ToArray)
                ' Padding to eight hex digits makes the length convert to exactly four bytes;
                ' Right keeps the last eight characters, so 300 becomes 0000012C.
                Dim sHex As String = Right("00000000" & Hex(Cmp.Length), 8)
                Dim BA2() As Byte = ConvertHexToByteArray(sHex)
                FS.Write(BA2, 0, 4)
                cnt += 4

                FS.Write(Cmp, 0, Cmp.Length)
                cnt += Cmp.Length
            Next
            FS.Close()

        Catch ex As Exception
            ' Close and Dispose are each wrapped so a failure while cleaning up does not replace
            ' the original exception rethrown below.
            Try
                FS.Close()
            Catch ex1 As Exception

            End Try
            Try
                FS.Dispose()
            Catch ex1 As Exception

            End Try
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Removes the passed index from both Collection and Index, and saves the Index.
    ''' </summary>
    ''' <param name="Idx">The Font ID to delete</param>
    Public Sub DeleteSingleItem(ByVal Idx As Integer)

        ' A font whose ID has no index entry is left in the list and nothing is deleted.
        Dim CurrentFont As AnsiFont = Item(Idx)
        Dim sFname As String
        If ListIndex.ContainsKey(CurrentFont.ID) Then
            sFname = ListIndex.Item(CurrentFont.ID)
            Try
                ' The file is deleted first, then the index entry is removed and saved, then the
                ' list item; any failure in these steps surfaces as an IOException with a fixed
                ' message.
                File.Delete(Path.Combine(ListPath, sFname))
                ListIndex.Remove(CurrentFont.ID)
                ListIndex.SaveIndex(LoadedIndexFileName)
                Me.RemoveAt(Idx)
            Catch ex As Exception
                Throw New IO.IOException("Unable to Delete Font from Collection")
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Saves the Font in the storage directory, as per the Index file. Then Index file is updated.
    ''' </summary>
    ''' <param name="idx">An item in the list of Fonts</param>
    Public Sub SaveSingleItem(ByVal idx As Integer)
        ' Same naming steps as SaveListToIndex, but for one position and with the index saved to
        ' the remembered index path.
        Dim CurrentFont As AnsiFont = Item(idx)
        Dim sFname As String
        If ListIndex.ContainsKey(CurrentFont.ID) Then
            sFname = ListIndex.Item(CurrentFont.ID)
        Else
            sFname = ListIndex.DetermineAvailableFileName(ListPath)
            ListIndex.Add(CurrentFont.ID, sFname)
            ListIndex.SaveIndex(LoadedIndexFileName)
        End If

        SaveSingleItem(Path.Combine(ListPath, sFname), idx)
    End Sub

    ''' <summary>
    ''' Saves the Font in the storage directory, as per the Index file. Then Index file is updated.
    ''' </summary>
    ''' <param name="clsid">A ClassID from the BinaryTDFontDocument</param>
    Public Sub SaveSingleItem(ByVal clsid As String)
        Dim sFname As String
        ' The index entry is created before the font is looked up by ID.
        If ListIndex.ContainsKey(clsid) Then
            sFname = ListIndex.Item(clsid)
        Else
            sFname = ListIndex.DetermineAvailableFileName(ListPath)
            ListIndex.Add(clsid, sFname)
            ListIndex.SaveIndex(LoadedIndexFileName)
        End If

        ' FindIndex gives the position of the first font whose ID equals clsid, or -1 when none
        ' matches.
        Dim idx As Integer = FindIndex(Function(fx) fx.ID.Equals(clsid))
        SaveSingleItem(Path.Combine(ListPath, sFname), idx)

    End Sub
    ''' <summary>
    ''' Saves the Font to the provided file name
    ''' </summary>
    ''' <param name="sFileName">(String) Full path and File Name to Save to</param>
    ''' <param name="idx">(Integer) Index Number to SaveFrom</param>
    Public Sub SaveSingleItem(ByVal sFileName As String, ByVal idx As Integer)

        Dim FS As FileStream = Nothing
        Try
            Dim cnt As Long = 0

            ' Any existing file is deleted, so the font file is always written fresh.
            If Not Directory.Exists(Path.GetDirectoryName(sFileName)) Then Directory.CreateDirectory(Path.GetDirectoryName(sFileName))
            If File.Exists(sFileName) Then File.Delete(sFileName)

            FS = New FileStream(sFileName, FileMode.Create, FileAccess.Write)

            ' Per-font signature checked by LoadSingleItem; exactly one length-prefixed compressed
            ' record follows it.
            Dim BA() As Byte = {&H41, &H46, &H4E, &H54}
            FS.Write(BA, 0, 4)
            cnt += 4

            Dim F1 As AnsiFont = Me.Item(idx)
            Dim ms As New MemoryStream
            Dim bf As New BinaryFormatter
            bf.Serialize(ms, F1)

            ms.Position = 0
            Dim Cmp() As Byte = CompressByte(ms.ToArray)
            ' Same eight-hex-digit length encoding as the container records, so both loaders
            ' decode lengths identically.
            Dim sHex As String = Right("00000000" & Hex(Cmp.Length), 8)
            Dim BA2() As Byte = ConvertHexToByteArray(sHex)
            FS.Write(BA2, 0, 4)
            cnt += 4

            FS.Write(Cmp, 0, Cmp.Length)

            FS.Close()
        Catch ex As Exception
            Try
                FS.Close()
            Catch ex1 As Exception

            End Try
            If FS IsNot Nothing Then FS.Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Saves the List or Item as XML Soap encoded formatting
    ''' </summary>
    ''' <param name="idx">(Optional) (Integer) Index Number to SaveFrom</param>
    Private Sub SaveXML(Optional ByVal idx As Integer = -1)
        Dim bt1 As Byte()

        Dim clsid As String = ""
        Dim fName As String = ""

        Try
            If idx > -1 Then
                Dim bfx As New SoapFormatter
                Dim msx As New MemoryStream
                bfx.Serialize(msx, Me.Item(idx))
                msx.Position = 0
                bt1 = msx.ToArray
                msx.Close()
                msx.Dispose()
                bfx = Nothing

                clsid = Me.Item(idx).ID
                ' The cleaner runs only on the part after the folder prefix, because it would turn
                ' the prefix's colon and backslashes into underscores. The font's index file name
                ' is part of the name, so the font must already have an index entry.
                fName = "C:\Documents\" + FileNameCleaner("FontTest_" & Path.GetFileName(ListIndex.Item(clsid)) & "_" & Me.Item(idx).Name & ".XML")
                FileSystem.WriteFile(fName, bt1, True, 0, True, True, False, 0, 100, 1, 1)
            Else
                For itm As Integer = 0 To Me.Count - 1
                    Dim bfx As New SoapFormatter
                    Dim msx As New MemoryStream
                    bfx.Serialize(msx, Me.Item(itm))
                    msx.Position = 0
                    bt1 = msx.ToArray
                    msx.Close()
                    msx.Dispose()
                    bfx = Nothing

                    clsid = Me.Item(itm).ID
                    fName = "C:\Documents\" + FileNameCleaner("FontTest_" & Path.GetFileName(ListIndex.Item(clsid)) & "_" & Me.Item(itm).Name & ".XML")
                    FileSystem.WriteFile(fName, bt1, True, 0, True, True, False, 0, 100, 1, 1)
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Loads a single stored Ansi Font from Disk.
    ''' </summary>
    ''' <param name="sFileName">(String) FileName</param>
    ''' <returns>AnsiFont</returns>
    Public Function LoadSingleItem(ByVal sFileName As String) As AnsiFont
        Dim FS As FileStream = Nothing
        Try

            Dim EOF As Boolean = False
            FS = New FileStream(sFileName, FileMode.Open, FileAccess.Read)
            Dim sw As New Stopwatch
            sw.Start()

            Dim fileIdent As Byte()
            fileIdent = New Byte(3) {}
            FS.Read(fileIdent, 0, 4)

            ' A file lacking the per-font signature yields Nothing and adds nothing to the list.
            If Not ((fileIdent(0) = &H41) And (fileIdent(1) = &H46) And (fileIdent(2) = &H4E) And (fileIdent(3) = &H54)) Then
                FS.Close()
                FS.Dispose()
                Return Nothing
            End If

            Dim CompLenBytes() As Byte
            CompLenBytes = New Byte(3) {}
            FS.Read(CompLenBytes, 0, 4)
            Dim iCompLen As Integer = ConvertHexToDec(ConvertByteArrayToHex(CompLenBytes))

            Dim data() As Byte
            data = New Byte(iCompLen - 1) {}
            FS.Read(data, 0, iCompLen)

            Dim DeCompd As Byte() = DecompressByte(data)

            Dim msDeComp As New MemoryStream
            msDeComp.Write(DeCompd, 0, DeCompd.Length)
            msDeComp.Position = 0

            Dim bf As New BinaryFormatter With {.Binder = New FontsBinder}
            Dim oFont As Object = bf.Deserialize(msDeComp)

            ' The font is appended here as well as returned, so callers must not add it again.
            Me.Add(oFont)

            FS.Close()
            FS.Dispose()
            Return oFont

        Catch ex As Exception
            If FS IsNot Nothing Then FS.Dispose()
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Cleans the Provided Filename of Invalid Characters
    ''' </summary>
    ''' <param name="sFname">(String) Filename</param>
    ''' <returns>String</returns>
    Public Function FileNameCleaner(ByVal sFname As String) As String
        ' Replaces < > : " / \ | ? * with underscores.
        Dim re As New Regex("[<>:\""/\\|\?\*]") ' Invalid File Name Characters
        sFname = re.Replace(sFname, "_")

        ' Control characters 0 to 31 are removed rather than replaced, so the name gets shorter.
        re = New Regex("[\x00-\x1F]") 'Replace Control Characters
        sFname = re.Replace(sFname, "")

        Return sFname
    End Function
    ''' <summary>
    ''' Compresses the provided stream with GZip
    ''' </summary>
    Public Function CompressStream(ByVal memStream As System.IO.MemoryStream) As System.IO.MemoryStream

        Dim ms As New System.IO.MemoryStream
        ' leaveOpen is True so ms stays usable after the GZip stream is disposed; disposing it
        ' flushes the compressed bytes into ms.
        Dim objZipStream As New Compression.GZipStream(ms, CompressionMode.Compress, True)

        Dim buffer() As Byte
        ' The buffer is sized by Length but filled from the current Position, so callers need the
        ' stream rewound for all its bytes to be read.
        ReDim buffer(CInt(memStream.Length) - 1)
        memStream.Read(buffer, 0, buffer.Length)
        objZipStream.Write(buffer, 0, buffer.Length)
        objZipStream.Dispose()

        ' Rewound so the caller reads the compressed data from the start.
        ms.Position = 0
        Return ms

    End Function


#End Region

#Region "Events"
    ''' <summary>
    ''' Raised once per LoadListFromIndex with the index path and its entry count before loading.
    ''' </summary>
    Public Event ListIndexLoaded(ByVal sLoc As String, ByVal Count As Integer)
    Public Event FontLoaded(ByVal Key As String)

#End Region
End Class

''' <summary>
''' Pair of integers near and far, both -1 when built without arguments.
''' </summary>
<Serializable()> _
Public Class SmushPoint
    Public Property near As Integer = -1
    Public Property far As Integer = -1

    Public Sub New()
        ' The constructors set the auto-property backing fields directly.
        _near = -1
        _far = -1
    End Sub

    Public Sub New(ByVal n As Integer, ByVal f As Integer)
        _near = n
        _far = f
    End Sub

    Public Function Clone() As SmushPoint

        Return New SmushPoint(_near, _far)

    End Function
    ''' <summary>
    ''' Returns near's bytes followed by far's, each from ConvertSignedIntegerToByteArrayBE.
    ''' </summary>
    Public Function toBytes() As Byte()

        Return MergeByteArrays(ConvertSignedIntegerToByteArrayBE(_near), _
            ConvertSignedIntegerToByteArrayBE(_far))

    End Function

End Class

''' <summary>
''' Orders fonts by Name using String.CompareTo, whose result depends on the current culture.
''' </summary>
<Serializable()> Public Class AnsiFontSorterAsc
    Implements IComparer(Of AnsiFont)

    Public Function Compare(ByVal p1 As PellaVik.AnsiFont, ByVal p2 As PellaVik.AnsiFont) As Integer
        Return p1.Name.CompareTo(p2.Name)
    End Function

    ''' <summary>
    ''' Interface entry point that forwards to Compare, so both names give the same order.
    ''' </summary>
    Public Function Compare1(ByVal x As PellaVik.AnsiFont, ByVal y As PellaVik.AnsiFont) As Integer Implements System.Collections.Generic.IComparer(Of PellaVik.AnsiFont).Compare
        Return Compare(x, y)
    End Function
End Class
