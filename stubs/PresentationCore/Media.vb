' Stand-in for the System.Windows.Media types of WPF's PresentationCore (Color, PixelFormat,
' PixelFormats), because PresentationCore cannot be had under Mono/Linux here. Only the members
' that PellaVik uses are present.
Namespace System.Windows.Media

    ''' <summary>
    ''' A colour as four 8-bit channels: alpha, red, green and blue.
    ''' </summary>
    Public Structure Color
        Public Property A As Byte
        Public Property R As Byte
        Public Property G As Byte
        Public Property B As Byte

        Public Shared Function FromArgb(ByVal a As Byte, ByVal r As Byte, ByVal g As Byte, ByVal b As Byte) As Color
            Return New Color With {.A = a, .R = r, .G = g, .B = b}
        End Function
    End Structure

    ''' <summary>
    ''' A pixel format, carried as the System.Drawing format that does the real work.
    ''' </summary>
    Public Structure PixelFormat
        Friend DrawingFormat As System.Drawing.Imaging.PixelFormat
    End Structure

    Public NotInheritable Class PixelFormats
        ''' <summary>
        ''' One byte per pixel, an index into a palette of up to 256 colours.
        ''' </summary>
        Public Shared ReadOnly Property Indexed8 As PixelFormat
            Get
                Return New PixelFormat With {.DrawingFormat = System.Drawing.Imaging.PixelFormat.Format8bppIndexed}
            End Get
        End Property
    End Class

End Namespace
