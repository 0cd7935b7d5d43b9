' Keeps a string-to-string index that is read from, and saved to, a text file of key–tab–value
' lines joined by CRLF, and picks unused font file names in a folder. A missing index file gives
' an empty index. A failure while reading or writing is rethrown as an IOException naming the
' file.
Imports System.IO
Imports System.IO.Directory

Public Class FontsIndex
    Inherits Dictionary(Of String, String)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(idxfile As String)

        ' Lines with no tab are skipped, fields past the second are ignored, and both fields are
        ' trimmed; a repeated key makes Add throw, which the Catch reports as an unreadable file.
        If File.Exists(idxfile) Then
            Try

                Dim sRaw As String = File.ReadAllText(idxfile)
                Dim sLines As String() = Split(sRaw, vbCrLf)
                Dim i As Integer
                For i = 0 To sLines.Length - 1
                    Dim sP As String() = Split(sLines(i), ControlChars.Tab)
                    If sP.Length > 1 Then
                        Me.Add(sP(0).Trim, sP(1).Trim)
                    End If
                Next
            Catch ex As Exception

                Throw New System.IO.IOException("Unable to read index file at '" & idxfile & "'")
            End Try
        End If
    End Sub

    Public Sub SaveIndex(idxfile As String)
        ' Lines are joined with CRLF and no trailing line end, matching the Split on vbCrLf in the
        ' reading constructor.
        Dim sRaw As String = ""
        For Each key As String In Me.Keys
            If sRaw <> "" Then
                sRaw += vbCrLf
            End If
            sRaw += key & vbTab & Me(key)
        Next
        Try
            If Not Directory.Exists(Path.GetDirectoryName(idxfile)) Then
                Directory.CreateDirectory(Path.GetDirectoryName(idxfile))
            End If
            File.WriteAllText(idxfile, sRaw)
        Catch ex As Exception
            Throw New System.IO.IOException("Unable to Save Indexfile at '" & idxfile & "'")
        End Try
    End Sub

    ''' <summary>
    ''' Counts up from FONT0000.AFNT until a name not present in sDir is found, and returns only the
    ''' file name. For example, modifier 12 gives Right("000012", 4) = "0012", which is
    ''' FONT0012.AFNT.
    ''' </summary>
    Public Function DetermineAvailableFileName(sDir As String) As String
        Dim sCurFontName As String = "FONT"
        Dim iCurFontModifier As Integer = 0
        Dim sCurFontExt As String = ".AFNT"

        Dim sCurFontFileName As String = sCurFontName & Right("0000" & CStr(iCurFontModifier), 4) & sCurFontExt
        Dim sFullCurFontFileName As String = Path.Combine(sDir, sCurFontFileName)

        While File.Exists(sFullCurFontFileName)
            iCurFontModifier += 1
            sCurFontFileName = sCurFontName & Right("0000" & CStr(iCurFontModifier), 4) & sCurFontExt
            sFullCurFontFileName = Path.Combine(sDir, sCurFontFileName)

        End While
        Return sCurFontFileName
    End Function
End Class
