''' <summary>
''' Button whose face is a linear gradient from StartColor to EndColor, with the text drawn on
''' top. Everything else, Click included, is the ordinary Button's.
''' </summary>
Public Class GradientFilledButton
    Inherits Button

    ''' <summary>
    ''' Holds the directions the gradient can run in.
    ''' </summary>
    Public Class GradientFill
        Public Enum FillDirection
            TopToBottom = 0
            LeftToRight = 1
        End Enum
    End Class

#Region "Properties"
    Private cStart As Color = Color.White
    Private cEnd As Color = Color.Gray
    Private iStartOffset As Integer = 1
    Private iEndOffset As Integer = 1
    Private eDirection As GradientFill.FillDirection = GradientFill.FillDirection.TopToBottom

    Public Property StartColor As Color
        Get
            Return cStart
        End Get
        Set(ByVal value As Color)
            cStart = value
            Invalidate()
        End Set
    End Property

    Public Property EndColor As Color
        Get
            Return cEnd
        End Get
        Set(ByVal value As Color)
            cEnd = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Pixels between the top and left edges and the gradient, where the button's own border
    ''' stays visible.
    ''' </summary>
    Public Property StartOffset As Integer
        Get
            Return iStartOffset
        End Get
        Set(ByVal value As Integer)
            iStartOffset = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Pixels between the gradient and the bottom and right edges.
    ''' </summary>
    Public Property EndOffset As Integer
        Get
            Return iEndOffset
        End Get
        Set(ByVal value As Integer)
            iEndOffset = value
            Invalidate()
        End Set
    End Property

    Public Property FillDirection As GradientFill.FillDirection
        Get
            Return eDirection
        End Get
        Set(ByVal value As GradientFill.FillDirection)
            eDirection = value
            Invalidate()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Lets the base draw the button (border, pushed state), then covers its face with the
    ''' gradient and draws the text again over it.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim rFill As New Rectangle(iStartOffset, iStartOffset, Me.Width - iStartOffset - iEndOffset, Me.Height - iStartOffset - iEndOffset)
        If rFill.Width <= 0 OrElse rFill.Height <= 0 Then Exit Sub

        Dim eMode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Vertical
        If eDirection = GradientFill.FillDirection.LeftToRight Then eMode = Drawing2D.LinearGradientMode.Horizontal
        Using oBrush As New Drawing2D.LinearGradientBrush(rFill, cStart, cEnd, eMode)
            e.Graphics.FillRectangle(oBrush, rFill)
        End Using

        Dim cText As Color = Me.ForeColor
        If Not Me.Enabled Then cText = SystemColors.GrayText
        Dim eFlags As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak
        TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, rFill, cText, eFlags)
        If Me.Focused AndAlso Me.ShowFocusCues Then ControlPaint.DrawFocusRectangle(e.Graphics, Rectangle.Inflate(rFill, -2, -2))
    End Sub
End Class
