Imports System.Collections.Concurrent

Namespace Biff
    ''' <summary>
    ''' Reads a .TDFX collection, as FileSystem.SaveFontsCollection writes it: for each font a
    ''' 4-byte big-endian length, then that many bytes of CompressByte(BinaryFormatter font).
    ''' </summary>
    Public Class FontTextAssembler

        ''' <summary>
        ''' The producer reads the packed fonts of one file into PackedQueue, and the consumer unpacks
        ''' them onto MainForm.AddFontQueue.
        ''' </summary>
        Public Class TextFontAssembler
            Public PackedQueue As New BlockingCollection(Of Byte())
            Private sFile As String

            Public Sub New(ByVal sFileName As String)
                sFile = sFileName
            End Sub

            Public Sub Producer()
                Try
                    Using fs As New System.IO.FileStream(sFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        Dim bLen(3) As Byte
                        While fs.Length - fs.Position >= 4
                            BinFileReader.ProperRead(fs, bLen, 0, 4)
                            Dim iLen As Long = BinFunctions.ConvertHexToDec(BinFunctions.ConvertByteArrayToHex(bLen))
                            If iLen <= 0 Or iLen > fs.Length - fs.Position Then Exit While
                            Dim bPacked(iLen - 1) As Byte
                            BinFileReader.ProperRead(fs, bPacked, 0, iLen)
                            PackedQueue.Add(bPacked)
                        End While
                    End Using
                Finally
                    PackedQueue.CompleteAdding()
                End Try
            End Sub

            Public Sub Consumer()
                For Each bPacked As Byte() In PackedQueue.GetConsumingEnumerable()
                    Try
                        Using ms As New System.IO.MemoryStream(BinFunctions.DecompressByte(bPacked))
                            Dim oBf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New FontsBinder}
                            MainForm.AddFontQueue.Enqueue(CType(oBf.Deserialize(ms), FENVALINFont))
                        End Using
                    Catch ex As Exception
                        ' A damaged entry is skipped; the rest of the collection still loads.
                    End Try
                Next
            End Sub
        End Class
    End Class
End Namespace
