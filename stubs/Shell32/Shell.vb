' Stand-in for the Windows shell COM library (Shell32), because it cannot be had under
' Mono/Linux here. Only what FigletFont.UnZip calls is present: a Shell hands out Folders, and a
' Folder copies the Items of a .zip folder into itself, unpacked with System.IO.Compression.

''' <summary>
''' The shell object, made with New Shell32.Shell().
''' </summary>
Public Class Shell
    ''' <summary>
    ''' The folder at vDir, a directory or a .zip file.
    ''' </summary>
    Public Function [NameSpace](ByVal vDir As Object) As Folder
        Return New Folder(CStr(vDir))
    End Function
End Class

Public Class Folder
    Private sPath As String

    Friend Sub New(ByVal path As String)
        sPath = path
    End Sub

    Public Function Items() As FolderItems
        Return New FolderItems(sPath)
    End Function

    ''' <summary>
    ''' Unpacks every entry of the .zip folder whose Items are given into this folder, keeping
    ''' the folders inside the archive and overwriting files of the same name. vOptions (the
    ''' shell's dialog flags) changes nothing here.
    ''' </summary>
    Public Sub CopyHere(ByVal vItem As Object, Optional ByVal vOptions As Object = Nothing)
        Using oZip As System.IO.Compression.ZipArchive = System.IO.Compression.ZipFile.OpenRead(CType(vItem, FolderItems).sFolderPath)
            For Each oEntry As System.IO.Compression.ZipArchiveEntry In oZip.Entries
                Dim sTarget As String = System.IO.Path.Combine(sPath, oEntry.FullName)
                System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(sTarget))
                ' Folder entries have an empty Name and only need their directory.
                If oEntry.Name <> "" Then
                    System.IO.Compression.ZipFileExtensions.ExtractToFile(oEntry, sTarget, True)
                End If
            Next
        End Using
    End Sub
End Class

''' <summary>
''' The items of a folder, standing for all of them at once.
''' </summary>
Public Class FolderItems
    Friend sFolderPath As String

    Friend Sub New(ByVal path As String)
        sFolderPath = path
    End Sub
End Class
