' Stand-in for DOSBox running TheDraw, because neither can be had under Mono/Linux here. It
' writes to standard error the arguments it got, the folder it runs in and the titles of the
' fonts in each TheDraw fonts file (.TDF) in that folder, then exits with code 0.
Module Program

    ''' <summary>
    ''' The 20 bytes every TheDraw fonts file starts with: a count of 19, then "TheDraw FONTS file"
    ''' and &amp;H1A.
    ''' </summary>
    Private ReadOnly FileHead() As Byte = {19, &H54, &H68, &H65, &H44, &H72, &H61, &H77, &H20, _
                                           &H46, &H4F, &H4E, &H54, &H53, &H20, &H66, &H69, &H6C, _
                                           &H65, &H1A}

    Sub Main(ByVal args As String())
        Console.Error.WriteLine("Arguments: " & String.Join(" ", args))
        Console.Error.WriteLine("Folder: " & Environment.CurrentDirectory)
        ' Linux names are case-sensitive, so the extension is compared in upper case.
        For Each sFile As String In System.IO.Directory.GetFiles(Environment.CurrentDirectory).Where(Function(s) System.IO.Path.GetExtension(s).ToUpper = ".TDF")
            Dim bData() As Byte = System.IO.File.ReadAllBytes(sFile)
            If bData.Length >= FileHead.Length AndAlso bData.Take(FileHead.Length).SequenceEqual(FileHead) Then
                Console.Error.WriteLine("Fonts file: " & System.IO.Path.GetFileName(sFile))
                ' Each font is a 213-byte header (marker 55 AA 00 FF, title length and 16-byte
                ' title, type, tabs, block size word, 94 offset words) followed by its block.
                Dim lPos As Integer = FileHead.Length
                While lPos + 25 <= bData.Length AndAlso bData(lPos) = &H55 AndAlso bData(lPos + 1) = &HAA _
                      AndAlso bData(lPos + 2) = 0 AndAlso bData(lPos + 3) = &HFF
                    Console.Error.WriteLine("Font: " & System.Text.Encoding.ASCII.GetString(bData, lPos + 5, Math.Min(CInt(bData(lPos + 4)), 16)))
                    lPos += 213 + bData(lPos + 23) + (bData(lPos + 24) * 256)
                End While
            End If
        Next
    End Sub

End Module
