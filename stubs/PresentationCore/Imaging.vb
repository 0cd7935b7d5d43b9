' Stand-in for the System.Windows.Media.Imaging types of WPF's PresentationCore (BitmapPalette,
' BitmapSource, BitmapFrame, BmpBitmapEncoder), because PresentationCore cannot be had under
' Mono/Linux here. The pixels are held in a System.Drawing.Bitmap, which also writes the BMP.
Namespace System.Windows.Media.Imaging

    Public Class BitmapPalette
        Public ReadOnly Property Colors As IList(Of Color)

        Public Sub New(ByVal colors As IList(Of Color))
            _Colors = New List(Of Color)(colors)
        End Sub
    End Class

    ''' <summary>
    ''' A bitmap made from a pixel buffer. The pixels and palette are copied into a
    ''' System.Drawing.Bitmap of the matching format.
    ''' </summary>
    Public Class BitmapSource
        Friend oBitmap As System.Drawing.Bitmap

        Friend Sub New(ByVal bmp As System.Drawing.Bitmap)
            oBitmap = bmp
        End Sub

        ''' <summary>
        ''' pixels holds pixelHeight rows, top row first, each starting stride bytes after the
        ''' previous one.
        ''' </summary>
        Public Shared Function Create(ByVal pixelWidth As Integer, ByVal pixelHeight As Integer, _
                                      ByVal dpiX As Double, ByVal dpiY As Double, _
                                      ByVal pixelFormat As PixelFormat, ByVal palette As BitmapPalette, _
                                      ByVal pixels As Array, ByVal stride As Integer) As BitmapSource
            Dim oBmp As New System.Drawing.Bitmap(pixelWidth, pixelHeight, pixelFormat.DrawingFormat)
            oBmp.SetResolution(CSng(dpiX), CSng(dpiY))

            ' Bitmap.Palette hands out a copy, so it is filled and then set back.
            Dim oPal As System.Drawing.Imaging.ColorPalette = oBmp.Palette
            For i As Integer = 0 To Math.Min(palette.Colors.Count, oPal.Entries.Length) - 1
                oPal.Entries(i) = System.Drawing.Color.FromArgb(palette.Colors(i).A, palette.Colors(i).R, palette.Colors(i).G, palette.Colors(i).B)
            Next
            oBmp.Palette = oPal

            ' The locked rows may be padded, so the buffer is copied one row at a time.
            Dim iRowBytes As Integer = (pixelWidth * Image.GetPixelFormatSize(pixelFormat.DrawingFormat) + 7) \ 8
            Dim oData As System.Drawing.Imaging.BitmapData = oBmp.LockBits(New Rectangle(0, 0, pixelWidth, pixelHeight), _
                                                                           System.Drawing.Imaging.ImageLockMode.WriteOnly, _
                                                                           pixelFormat.DrawingFormat)
            For y As Integer = 0 To pixelHeight - 1
                System.Runtime.InteropServices.Marshal.Copy(CType(pixels, Byte()), y * stride, IntPtr.Add(oData.Scan0, y * oData.Stride), iRowBytes)
            Next
            oBmp.UnlockBits(oData)
            Return New BitmapSource(oBmp)
        End Function
    End Class

    Public Class BitmapFrame
        Inherits BitmapSource

        Friend Sub New(ByVal bmp As System.Drawing.Bitmap)
            MyBase.New(bmp)
        End Sub

        Public Shared Shadows Function Create(ByVal source As BitmapSource) As BitmapFrame
            Return New BitmapFrame(source.oBitmap)
        End Function
    End Class

    ''' <summary>
    ''' Writes the first of its Frames to a stream as a BMP file.
    ''' </summary>
    Public Class BmpBitmapEncoder
        Public Property Frames As IList(Of BitmapFrame) = New List(Of BitmapFrame)

        Public Sub Save(ByVal stream As System.IO.Stream)
            Frames(0).oBitmap.Save(stream, System.Drawing.Imaging.ImageFormat.Bmp)
        End Sub
    End Class

End Namespace
