Namespace My.Resources
    '====================================================================================================
    ' Purpose:	The program's resources, reached as My.Resources.X and My.Resources.Resources.X
    '
    ' Notes:    The DOS glyph tables are real data, embedded in the assembly from the Resources folder.
    '           The pictures are blank, transparent placeholders of the size the forms show them.
    '           Every object is made once and kept, so repeated calls hand back the same instance.
    '
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Public Module Resources

#Region "Cache"
        Private ReadOnly m_Cache As New Dictionary(Of String, Object)

        ''' <summary>
        ''' The raw glyph rows of an embedded DOS font: one byte per pixel row, leftmost pixel in the
        ''' most significant bit, glyph 0 first. "fnt80x25" gives 256 glyphs of 16 rows (4096 bytes).
        ''' </summary>
        Private Function GlyphData(ByVal sName As String) As Byte()
            If Not m_Cache.ContainsKey(sName) Then
                Using oStream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("PellaVik.Resources." & sName & ".bin")
                    Dim bData(CInt(oStream.Length) - 1) As Byte
                    Dim nRead As Integer = 0
                    Do While nRead < bData.Length
                        nRead += oStream.Read(bData, nRead, bData.Length - nRead)
                    Loop
                    m_Cache(sName) = bData
                End Using
            End If
            Return DirectCast(m_Cache(sName), Byte())
        End Function

        ''' <summary>
        ''' A transparent picture of iWidth by iHeight pixels, made on the first call for sName.
        ''' </summary>
        Private Function BlankPicture(ByVal sName As String, ByVal iWidth As Integer, ByVal iHeight As Integer) As Bitmap
            If Not m_Cache.ContainsKey(sName) Then
                Dim oBmp As New Bitmap(iWidth, iHeight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(oBmp)
                    g.Clear(Color.Transparent)
                End Using
                m_Cache(sName) = oBmp
            End If
            Return DirectCast(m_Cache(sName), Bitmap)
        End Function
#End Region

#Region "DOS fonts"
        ''' <summary>
        ''' The 8x16 CP437 VGA font of the 80x25 mode: 256 glyphs of 16 bytes, glyph i is code i.
        ''' </summary>
        Public ReadOnly Property fnt80x25 As Byte()
            Get
                Return GlyphData("fnt80x25")
            End Get
        End Property
        ''' <summary>
        ''' The 8x8 CP437 font of the 80x50 mode: 256 glyphs of 8 bytes, glyph i is code i.
        ''' </summary>
        Public ReadOnly Property fnt80x50 As Byte()
            Get
                Return GlyphData("fnt80x50")
            End Get
        End Property
        ''' <summary>
        ''' Background strip for the 16 text-mode colours, one 8x16 cell each.
        ''' </summary>
        Public ReadOnly Property dosfontback16c As Bitmap
            Get
                Return BlankPicture("dosfontback16c", 128, 16)
            End Get
        End Property
#End Region

#Region "Main form"
        ''' <summary>
        ''' Shown centred in the 10x10 colour and character usage boxes.
        ''' </summary>
        Public ReadOnly Property CheckMark As Bitmap
            Get
                Return BlankPicture("CheckMark", 8, 8)
            End Get
        End Property
        Public ReadOnly Property aLoading As Bitmap
            Get
                Return BlankPicture("aLoading", 64, 64)
            End Get
        End Property
        Public ReadOnly Property aSaving As Bitmap
            Get
                Return BlankPicture("aSaving", 64, 64)
            End Get
        End Property
        Public ReadOnly Property block16x16b As Bitmap
            Get
                Return BlankPicture("block16x16b", 16, 16)
            End Get
        End Property
        Public ReadOnly Property color16x16b As Bitmap
            Get
                Return BlankPicture("color16x16b", 16, 16)
            End Get
        End Property
        Public ReadOnly Property outlined16x16b As Bitmap
            Get
                Return BlankPicture("outlined16x16b", 16, 16)
            End Get
        End Property
#End Region

#Region "Message box and tool window"
        Public ReadOnly Property icoCancel As Bitmap
            Get
                Return BlankPicture("icoCancel", 32, 32)
            End Get
        End Property
        Public ReadOnly Property icoInfo As Bitmap
            Get
                Return BlankPicture("icoInfo", 32, 32)
            End Get
        End Property
        Public ReadOnly Property icoQuestion As Bitmap
            Get
                Return BlankPicture("icoQuestion", 32, 32)
            End Get
        End Property
        Public ReadOnly Property icoWarning As Bitmap
            Get
                Return BlankPicture("icoWarning", 32, 32)
            End Get
        End Property
        ''' <summary>
        ''' Stretched over the whole collection tool window.
        ''' </summary>
        Public ReadOnly Property ButtonGrayStripe01050 As Bitmap
            Get
                Return BlankPicture("ButtonGrayStripe01050", 10, 50)
            End Get
        End Property
#End Region

#Region "Settings dialog"
        Public ReadOnly Property checked As Bitmap
            Get
                Return BlankPicture("checked", 16, 16)
            End Get
        End Property
        Public ReadOnly Property unchecked As Bitmap
            Get
                Return BlankPicture("unchecked", 16, 16)
            End Get
        End Property

        ''' <summary>
        ''' The outline style pictures fill an 80x90 button inside its 4-pixel border: 72x82.
        ''' </summary>
        Private Function OutlinePicture(ByVal iStyle As Integer) As Bitmap
            Return BlankPicture("OL" & iStyle.ToString("00"), 72, 82)
        End Function
        Public ReadOnly Property OL00 As Bitmap
            Get
                Return OutlinePicture(0)
            End Get
        End Property
        Public ReadOnly Property OL01 As Bitmap
            Get
                Return OutlinePicture(1)
            End Get
        End Property
        Public ReadOnly Property OL02 As Bitmap
            Get
                Return OutlinePicture(2)
            End Get
        End Property
        Public ReadOnly Property OL03 As Bitmap
            Get
                Return OutlinePicture(3)
            End Get
        End Property
        Public ReadOnly Property OL04 As Bitmap
            Get
                Return OutlinePicture(4)
            End Get
        End Property
        Public ReadOnly Property OL05 As Bitmap
            Get
                Return OutlinePicture(5)
            End Get
        End Property
        Public ReadOnly Property OL06 As Bitmap
            Get
                Return OutlinePicture(6)
            End Get
        End Property
        Public ReadOnly Property OL07 As Bitmap
            Get
                Return OutlinePicture(7)
            End Get
        End Property
        Public ReadOnly Property OL08 As Bitmap
            Get
                Return OutlinePicture(8)
            End Get
        End Property
        Public ReadOnly Property OL09 As Bitmap
            Get
                Return OutlinePicture(9)
            End Get
        End Property
        Public ReadOnly Property OL10 As Bitmap
            Get
                Return OutlinePicture(10)
            End Get
        End Property
        Public ReadOnly Property OL11 As Bitmap
            Get
                Return OutlinePicture(11)
            End Get
        End Property
        Public ReadOnly Property OL12 As Bitmap
            Get
                Return OutlinePicture(12)
            End Get
        End Property
        Public ReadOnly Property OL13 As Bitmap
            Get
                Return OutlinePicture(13)
            End Get
        End Property
        Public ReadOnly Property OL14 As Bitmap
            Get
                Return OutlinePicture(14)
            End Get
        End Property
        Public ReadOnly Property OL15 As Bitmap
            Get
                Return OutlinePicture(15)
            End Get
        End Property
        Public ReadOnly Property OL16 As Bitmap
            Get
                Return OutlinePicture(16)
            End Get
        End Property
        Public ReadOnly Property OL17 As Bitmap
            Get
                Return OutlinePicture(17)
            End Get
        End Property
        Public ReadOnly Property OL18 As Bitmap
            Get
                Return OutlinePicture(18)
            End Get
        End Property
#End Region

    End Module
End Namespace
