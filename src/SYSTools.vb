Imports System.Windows.Forms
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' Splits one container file into separate font files. Each record is a four-byte header, which
''' BinFunctions turns into a length, followed by that many bytes. The bytes are optionally
''' decompressed, deserialized as a FENVALINFont and saved as a .tdfx.bin named after the font
''' title, with optional packed, SOAP and plain XML copies. The Start button also acts as Stop:
''' bRunning and bCancel are shared between clicks, and DoEvents inside the loop lets a second click
''' set bCancel.
''' </summary>
Public Class SYSTools

    ''' <summary>
    ''' True from the start of the read loop until the Finally block, so a click during processing
    ''' is treated as a cancel request instead of a new run.
    ''' </summary>
    Dim bRunning As Boolean = False
    ''' <summary>
    ''' Only checked after a record is fully written, so cancelling takes effect after the current
    ''' record; it is reset whenever a new run starts.
    ''' </summary>
    Dim bCancel As Boolean = False

#Region "GUI Events"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
#End Region

    Private Sub btnStart_Click(sender As System.Object, e As System.EventArgs) Handles btnStart.Click
        ' DoEvents in the loop lets this handler re-enter during a run; this branch only asks
        ' about cancelling and never starts a second run.
        If bRunning Then
            If Not bCancel Then
                If MsgBox("Are you sure that you want to cancel?", MsgBoxStyle.YesNo, "Cancel Processing") = MsgBoxResult.Yes Then
                    bCancel = True
                    System.Windows.Forms.Application.UseWaitCursor = False
                End If
            End If
            Exit Sub
        End If

        If txtFileInput.Text.Trim = "" Then
            txtFileInput.Focus()
            Exit Sub
        End If

        If txtDirectoryOutput.Text.Trim = "" Then
            txtDirectoryOutput.Focus()
            Exit Sub
        End If

        ' A missing input file ends the click silently, without a message.
        If Not File.Exists(txtFileInput.Text) Then
            Exit Sub
        End If

        If Not Directory.Exists(txtDirectoryOutput.Text) Then
            Try
                Directory.CreateDirectory(txtDirectoryOutput.Text)
            Catch ex As Exception
                MsgBox("invalid Directory location for output", MsgBoxStyle.OkOnly, "Error")
                txtDirectoryOutput.Focus()
                Exit Sub
            End Try
        End If

        bRunning = True
        bCancel = False

        ' VB array bounds are inclusive, so b(3) holds the four header bytes.
        Dim b(3) As Byte
        Dim fi As New FileInfo(txtFileInput.Text)
        Dim fileLen As Long = fi.Length
        Dim lenDec As Long = 0


        txtNumProc.Text = 0

        Dim fs As New FileStream(txtFileInput.Text, FileMode.Open, FileAccess.Read)
        System.Windows.Forms.Application.UseWaitCursor = True
        btnStart.Text = "Stop"
        Try
            Do
                'Reads: 
                '   First Byte: Marks if the entry is valid    (0x00=invalid; 0x01=valid)
                '   next 3 bytes: length of the file
                fs.Read(b, 0, 4)
                lenDec = BinFunctions.ConvertHexToDec(BinFunctions.ConvertByteArrayToHex(b))

                'Reads the File into the Variable
                Dim valByte(CInt(lenDec - 1)) As Byte

                ' valByte was sized with upper bound lenDec - 1, so it holds exactly lenDec bytes.
                fs.Read(valByte, 0, lenDec)

                Dim unpackByte() As Byte
                If bUnpack.Checked Then
                    unpackByte = BinFunctions.DecompressByte(valByte)
                Else
                    unpackByte = valByte
                End If

                'Deserialized the uncompressed Array and write the FENVALIN-File
                If unpackByte IsNot Nothing Then
                    Dim memStream As New MemoryStream

                    memStream.Write(unpackByte, 0, unpackByte.Length)
                    ' Rewinds the stream so Deserialize reads from the first written byte.
                    memStream.Position = 0


                    ' FontsBinder is set as the Binder for type resolution; if the result is not a
                    ' FENVALINFont, DirectCast throws, the Catch below ends the whole run, and
                    ' later records are skipped.
                    Dim binaryFormatter As New BinaryFormatter() With {.Binder = New FontsBinder}
                    Dim fenvalin As FENVALINFont = DirectCast(binaryFormatter.Deserialize(memStream), FENVALINFont)

                    'Writes the uncompressed-Array to 
                    Dim save As String
                    Dim title As String
                    Dim counter As Integer = 2

                    '***********************************************************************
                    'Writes the normal TDFX File (serialized Araay)
                    title = fenvalin.Title
                    ' The title is cleaned before use because it becomes part of the output file
                    ' name.
                    title = FileSystem.FileNameCleaner(title)
                    save = Path.Combine(txtDirectoryOutput.Text, title + ".tdfx.bin")

                    ' Never overwrites existing output: if Arial.tdfx.bin exists the next try is
                    ' Arial_2.tdfx.bin, then Arial_3.tdfx.bin.
                    While File.Exists(save)
                        save = Path.Combine(txtDirectoryOutput.Text, title + "_" + counter.ToString + ".tdfx.bin")
                        counter = counter + 1
                    End While

                    ' The .bin file holds the bytes that were read, after decompression if it was
                    ' chosen, not a re-serialization of the object.
                    File.WriteAllBytes(save, unpackByte)

                    If bUnpack.Checked AndAlso bKeepPacked.Checked Then
                        ' The suffix is appended, giving for example Arial.tdfx.bin.pak.
                        File.WriteAllBytes(save + ".pak", valByte)
                    End If

                    If bCreateXML.Checked Then
                        '***********************************************************************
                        'Writes the serialized SOAP-TDFX XML-File
                        Dim sf As SoapFormatter = New SoapFormatter
                        Dim ms As MemoryStream = New MemoryStream
                        sf.Serialize(ms, fenvalin)
                        ms.Position = 0

                        unpackByte = ms.ToArray()

                        ' Computed before save is reused; Replace changes only the first match,
                        ' ignoring case, so Arial.tdfx.bin gives Arial.tdfx.xml here and
                        ' Arial.tdfx.soap.xml on the next line.
                        Dim saveXml As String = Replace(save, ".tdfx.bin", ".tdfx.xml", 1, 1, CompareMethod.Text)

                        save = replace(save, ".tdfx.bin", ".tdfx.soap.xml", 1 ,1 , CompareMethod.Text)

                        File.WriteAllBytes(save, unpackByte)

                        '***********************************************************************
                        'Writes a normal serialized TDFX-XML for easy viewing
                        ' Construct an instance of the XmlSerializer 
                        Dim Serializer As New XmlSerializer(GetType(FENVALINFont), New Type() {GetType(chardef), GetType(CharDataChar)})
                        Dim XmlSerialized_stream As New MemoryStream

                        ' Serialize the object and its contents to a file.
                        Serializer.Serialize(XmlSerialized_stream, fenvalin)
                        XmlSerialized_stream.Position = 0

                        unpackByte = XmlSerialized_stream.ToArray()

                        File.WriteAllBytes(saveXml, unpackByte)

                    End If

                    ' The running count is kept in the text box and parsed back from it for each
                    ' record.
                    txtNumProc.Text = CInt(txtNumProc.Text) + 1
                End If
                ' end Writing

                If bCancel Then
                    Exit Do
                End If

                System.Windows.Forms.Application.DoEvents()
                ' Stops when fewer than four bytes remain for another header; with fileLen 100 and
                ' position 97, 97 + 4 = 101 exceeds 100.
                If fs.Position + 4 > fileLen Then
                    Exit Do
                End If
            Loop
        Catch ex As Exception
            ' Exit Sub skips the completion message, but the Finally block still closes the stream
            ' and restores the button and cursor.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        Finally
            fs.Close()
            fs.Dispose()
            System.Windows.Forms.Application.UseWaitCursor = False
            btnStart.Text = "Start"
            bRunning = False
        End Try

        ' Reached only after a run that did not throw.
        If bCancel Then
            MsgBox("Processing Aborted", MsgBoxStyle.OkOnly, "Cancelled!")
        Else
            MsgBox("Finished", MsgBoxStyle.OkOnly, "Done!")
        End If
    End Sub

    Private Sub bUnpack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bUnpack.CheckedChanged
        If bUnpack.Checked Then
            bKeepPacked.Visible = True
        Else
            bKeepPacked.Visible = False
        End If
    End Sub
End Class
