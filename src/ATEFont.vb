''' <summary>
''' A font in the Ansi Text Editor font file (.ATEF): the font written as XML through
''' XmlSerializer, using the XML attributes that FENVALINFont and its parts carry.
''' </summary>
Public Class ATEFont
    Inherits FENVALINFont

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal fnt As FENVALINFont)
        MyBase.New()
        CopyFont(fnt, Me)
    End Sub

    Public Sub ReadFontFile(ByVal sFile As String)
        Using fs As New System.IO.FileStream(sFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim oXml As New System.Xml.Serialization.XmlSerializer(GetType(FENVALINFont))
            CopyFont(CType(oXml.Deserialize(fs), FENVALINFont), Me)
        End Using
    End Sub

    Public Sub WriteFontFile(ByVal sFile As String)
        ' The serializer writes a plain FENVALINFont, so the file holds no trace of this class.
        Dim fnt As New FENVALINFont
        CopyFont(Me, fnt)
        Using fs As New System.IO.FileStream(sFile, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            Dim oXml As New System.Xml.Serialization.XmlSerializer(GetType(FENVALINFont))
            oXml.Serialize(fs, fnt)
        End Using
    End Sub

    Private Shared Sub CopyFont(ByVal src As FENVALINFont, ByVal dst As FENVALINFont)
        dst.Title = src.Title
        dst.Tabs = src.Tabs
        dst.Type = src.Type
        dst.Chars = src.Chars
        dst.HdrStart = src.HdrStart
        dst.HdrEnd = src.HdrEnd
        dst.DataStart = src.DataStart
        dst.DataEnd = src.DataEnd
    End Sub
End Class
