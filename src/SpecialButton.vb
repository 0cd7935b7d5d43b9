''' <summary>
''' A button that paints itself: a gradient in the colours of its state (normal, hover, clicked,
''' checked, disabled), a rounded or square border, pictures and text. With ControlStyle it also
''' acts as a radio button (checked by a click, unchecking the others of its RadioButtonGroup) or a
''' check box (a click toggles it); both raise CheckChanged whenever Checked changes, also when
''' Checked is set in code.
''' </summary>
''' <remarks>
''' The states are drawn in this order of precedence: disabled, clicked (mouse held down),
''' checked, hover, normal. The text is always drawn with GDI+ (Graphics.DrawString), so
''' TextRenderingHint and StringFormatFlag apply whatever UseCompatibleTextRendering says.
''' </remarks>
Public Class SpecialButton
    Inherits Button

#Region "Types"
    ''' <summary>
    ''' Shape of the button: rounded corners of Radius pixels, or square corners.
    ''' </summary>
    Public Enum ButtonStyles
        Rounded
        Rectangle
    End Enum

    ''' <summary>
    ''' Direction of the fill from colour A to colour B; None fills with colour A only. The other
    ''' values match System.Drawing.Drawing2D.LinearGradientMode.
    ''' </summary>
    Public Enum GradientStyles
        None = -1
        Horizontal = 0
        Vertical = 1
        ForwardDiagonal = 2
        BackwardDiagonal = 3
    End Enum

    ''' <summary>
    ''' Layout flags of the text, with the values of System.Drawing.StringFormatFlags; combine them
    ''' with Or.
    ''' </summary>
    <Flags()>
    Public Enum StringFormats
        None = 0
        DirectionRightToLeft = 1
        DirectionVertical = 2
        FitBlackBox = 4
        DisplayFormatControl = 32
        NoFontFallback = 1024
        MeasureTrailingSpaces = 2048
        NoWrap = 4096
        LineLimit = 8192
        NoClip = 16384
    End Enum

    ''' <summary>
    ''' How a click behaves: a plain button, a radio button or a check box.
    ''' </summary>
    Public Enum eControlStyle
        Normal
        RadioButton
        CheckBox
    End Enum
#End Region

#Region "Private"
    Private m_Checked As Boolean = False
    Private m_Hover As Boolean = False
    Private m_Pressed As Boolean = False
    Private m_BackgroundImage As Image = Nothing
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised whenever Checked changes, by a click or in code.
    ''' </summary>
    Public Event CheckChanged As EventHandler
#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.New()
        ' Control paints BackColor (also a transparent one, from the parent) before OnPaint, so the
        ' standard opaque button painting is switched off.
        SetStyle(ControlStyles.Opaque, False)
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                 Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub
#End Region

#Region "Properties"
    ' Colours of the gradient (A to B) in each state.
    Public Property NormalColorA As Color = Color.FromArgb(96, 96, 255)
    Public Property NormalColorB As Color = Color.FromArgb(50, 50, 196)
    Public Property HoverColorA As Color = Color.FromArgb(128, 128, 255)
    Public Property HoverColorB As Color = Color.FromArgb(80, 80, 220)
    Public Property ClickedColorA As Color = Color.Yellow
    Public Property ClickedColorB As Color = Color.Gray
    Public Property CheckedColorA As Color = Color.FromArgb(0, 192, 0)
    Public Property CheckedColorB As Color = Color.FromArgb(0, 64, 0)
    Public Property DisabledColorA As Color = Color.FromArgb(64, 64, 64)
    Public Property DisabledColorB As Color = Color.Gray

    ' Border colours in each state.
    Public Property NormalBorderColor As Color = Color.Black
    Public Property HoverBorderColor As Color = Color.Black
    Public Property ClickedBorderColor As Color = Color.FromArgb(255, 200, 0)
    Public Property CheckedBorderColor As Color = Color.Yellow
    Public Property DisabledBorderColor As Color = Color.Black

    ' Text colours in each state; the normal one is ForeColor.
    Public Property HoverForeColor As Color = Color.Yellow
    Public Property ClickedForeColor As Color = Color.Blue
    Public Property CheckedForeColor As Color = Color.Yellow
    Public Property DisabledForeColor As Color = Color.DarkGray

    ''' <summary>
    ''' Width of the border in pixels; 0 draws none.
    ''' </summary>
    Public Property Borderwidth As Integer = 2
    ''' <summary>
    ''' Corner radius in pixels when ButtonStyle is Rounded.
    ''' </summary>
    Public Property Radius As Integer = 4
    ''' <summary>
    ''' None draws no border; any other value draws the border of Borderwidth.
    ''' </summary>
    Public Property BorderStyle As System.Windows.Forms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Public Property ButtonStyle As ButtonStyles = ButtonStyles.Rounded
    Public Property GradientStyle As GradientStyles = GradientStyles.Vertical
    ''' <summary>
    ''' Lays a glossy highlight over the upper half of the button.
    ''' </summary>
    Public Property ChromeEffect As Boolean = False
    Public Property SmoothingMode As System.Drawing.Drawing2D.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
    Public Property TextRenderingHint As System.Drawing.Text.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
    Public Property StringFormatFlag As StringFormats = StringFormats.None

    ''' <summary>
    ''' Picture drawn over the fill, placed by BackgroundImageAlign.
    ''' </summary>
    Public Property BackImage As Image = Nothing
    ''' <summary>
    ''' Picture drawn over the fill, placed by BackgroundImageAlign and BackgroundImageLayout
    ''' (Stretch fills the button), when BackImage is Nothing. The button draws it itself, inside
    ''' its shape, so it is kept from the standard background painting.
    ''' </summary>
    Public Shadows Property BackgroundImage As Image
        Get
            Return m_BackgroundImage
        End Get
        Set(ByVal value As Image)
            m_BackgroundImage = value
            Invalidate()
        End Set
    End Property
    Public Property BackgroundImageAlign As ContentAlignment = ContentAlignment.MiddleLeft
    ''' <summary>
    ''' Picture shown while the button is checked, in place of BackImage, BackgroundImage and Image.
    ''' </summary>
    Public Property CheckedImage As Image = Nothing
    Public Property CheckedImageAlign As ContentAlignment = ContentAlignment.MiddleLeft
    ''' <summary>
    ''' Placement of Image; unlike Button it starts at MiddleLeft, where check and radio pictures sit.
    ''' </summary>
    Public Shadows Property ImageAlign As ContentAlignment = ContentAlignment.MiddleLeft

    Public Property ControlStyle As eControlStyle = eControlStyle.Normal
    ''' <summary>
    ''' The container whose radio-style SpecialButtons form one group; Nothing groups the buttons
    ''' of the same parent that have no group either.
    ''' </summary>
    Public Property RadioButtonGroup As Control = Nothing

    ''' <summary>
    ''' Checked state of a radio or check box style button. Setting it to a new value raises
    ''' CheckChanged; checking a radio-style button first unchecks the others of its group.
    ''' </summary>
    Public Property Checked As Boolean
        Get
            Return m_Checked
        End Get
        Set(ByVal value As Boolean)
            If value = m_Checked Then Exit Property
            m_Checked = value
            If value AndAlso ControlStyle = eControlStyle.RadioButton Then UncheckOthersInGroup()
            Invalidate()
            RaiseEvent CheckChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' True while the button is the default (accept) button of its form; the form also sets it
    ''' through AcceptButton. A default button draws its border one pixel wider.
    ''' </summary>
    Public Shadows Property IsDefault As Boolean
        Get
            Return MyBase.IsDefault
        End Get
        Set(ByVal value As Boolean)
            MyBase.IsDefault = value
            Invalidate()
        End Set
    End Property
#End Region

#Region "Behaviour"
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        Select Case ControlStyle
            Case eControlStyle.RadioButton
                Checked = True
            Case eControlStyle.CheckBox
                Checked = Not Checked
        End Select
        MyBase.OnClick(e)
    End Sub

    Private Sub UncheckOthersInGroup()
        Dim oContainer As Control = If(RadioButtonGroup, Parent)
        If oContainer Is Nothing Then Exit Sub
        For Each c As Control In oContainer.Controls
            Dim sb As SpecialButton = TryCast(c, SpecialButton)
            If sb IsNot Nothing AndAlso sb IsNot Me AndAlso sb.ControlStyle = eControlStyle.RadioButton _
               AndAlso sb.RadioButtonGroup Is RadioButtonGroup Then
                sb.Checked = False
            End If
        Next
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        m_Hover = True
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        m_Hover = False
        m_Pressed = False
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            m_Pressed = True
            Invalidate()
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        m_Pressed = False
        Invalidate()
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnEnabledChanged(e)
    End Sub
#End Region

#Region "Painting"
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode
        g.TextRenderingHint = TextRenderingHint

        ' Colours of the current state.
        Dim cA, cB, cBorder, cFore As Color
        If Not Enabled Then
            cA = DisabledColorA : cB = DisabledColorB : cBorder = DisabledBorderColor : cFore = DisabledForeColor
        ElseIf m_Pressed Then
            cA = ClickedColorA : cB = ClickedColorB : cBorder = ClickedBorderColor : cFore = ClickedForeColor
        ElseIf m_Checked Then
            cA = CheckedColorA : cB = CheckedColorB : cBorder = CheckedBorderColor : cFore = CheckedForeColor
        ElseIf m_Hover Then
            cA = HoverColorA : cB = HoverColorB : cBorder = HoverBorderColor : cFore = HoverForeColor
        Else
            cA = NormalColorA : cB = NormalColorB : cBorder = NormalBorderColor : cFore = ForeColor
        End If

        Dim iBorder As Integer = If(BorderStyle = System.Windows.Forms.BorderStyle.None, 0, Math.Max(0, Borderwidth))
        If MyBase.IsDefault Then iBorder += 1

        ' The border pen is centred on the outline, so the outline lies half a pen inside the edge.
        Dim rShape As New RectangleF(iBorder / 2.0F, iBorder / 2.0F, Width - iBorder, Height - iBorder)
        If rShape.Width <= 0 OrElse rShape.Height <= 0 Then Exit Sub
        Dim iRadius As Integer = If(ButtonStyle = ButtonStyles.Rounded, Radius, 0)

        Using gp As System.Drawing.Drawing2D.GraphicsPath = RoundedRectanglePath(rShape, iRadius)
            ' Fill.
            If GradientStyle = GradientStyles.None Then
                Using br As New SolidBrush(cA)
                    g.FillPath(br, gp)
                End Using
            Else
                Dim rBrush As RectangleF = rShape
                ' A brush a little larger than the shape keeps its wrapped end line out of sight.
                rBrush.Inflate(1, 1)
                Using br As New System.Drawing.Drawing2D.LinearGradientBrush(rBrush, cA, cB, CType(GradientStyle, System.Drawing.Drawing2D.LinearGradientMode))
                    g.FillPath(br, gp)
                End Using
            End If

            If ChromeEffect Then
                Dim rGloss As New RectangleF(rShape.X, rShape.Y, rShape.Width, rShape.Height / 2)
                Dim oClip As Region = g.Clip
                g.SetClip(gp, System.Drawing.Drawing2D.CombineMode.Intersect)
                Using br As New System.Drawing.Drawing2D.LinearGradientBrush(New RectangleF(rGloss.X, rGloss.Y - 1, rGloss.Width, rGloss.Height + 2),
                                                                             Color.FromArgb(140, Color.White), Color.FromArgb(30, Color.White),
                                                                             System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(br, rGloss)
                End Using
                g.Clip = oClip
            End If

            ' Pictures and text share the area inside the border and the padding.
            Dim rContent As New Rectangle(iBorder + Padding.Left, iBorder + Padding.Top,
                                          Width - 2 * iBorder - Padding.Horizontal, Height - 2 * iBorder - Padding.Vertical)
            Dim rText As Rectangle = rContent

            If m_Checked AndAlso CheckedImage IsNot Nothing Then
                DrawPicture(g, CheckedImage, rContent, CheckedImageAlign)
            Else
                Dim imgBack As Image = If(BackImage, m_BackgroundImage)
                If imgBack IsNot Nothing Then
                    If BackgroundImageLayout = ImageLayout.Stretch Then
                        g.DrawImage(imgBack, rContent)
                    Else
                        DrawPicture(g, imgBack, rContent, BackgroundImageAlign)
                    End If
                End If
                If Image IsNot Nothing Then
                    ' TextImageRelation gives the picture its own strip beside the text; Overlay
                    ' lets both use the whole area.
                    Dim rImage As Rectangle = rContent
                    Select Case TextImageRelation
                        Case TextImageRelation.ImageBeforeText
                            rImage.Width = Image.Width
                            rText.X += Image.Width : rText.Width -= Image.Width
                        Case TextImageRelation.TextBeforeImage
                            rImage.X = rContent.Right - Image.Width : rImage.Width = Image.Width
                            rText.Width -= Image.Width
                        Case TextImageRelation.ImageAboveText
                            rImage.Height = Image.Height
                            rText.Y += Image.Height : rText.Height -= Image.Height
                        Case TextImageRelation.TextAboveImage
                            rImage.Y = rContent.Bottom - Image.Height : rImage.Height = Image.Height
                            rText.Height -= Image.Height
                    End Select
                    DrawPicture(g, Image, rImage, ImageAlign)
                End If
            End If

            ' Text.
            If Text <> "" AndAlso rText.Width > 0 AndAlso rText.Height > 0 Then
                Using sf As New StringFormat(CType(StringFormatFlag, StringFormatFlags)), br As New SolidBrush(cFore)
                    sf.Alignment = HorizontalPart(TextAlign)
                    sf.LineAlignment = VerticalPart(TextAlign)
                    sf.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show
                    g.DrawString(Text, Font, br, rText, sf)
                End Using
            End If

            ' Border.
            If iBorder > 0 Then
                Using pen As New Pen(cBorder, iBorder)
                    g.DrawPath(pen, gp)
                End Using
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Draws a picture at its own pixel size, placed in r by align.
    ''' </summary>
    Private Shared Sub DrawPicture(ByVal g As Graphics, ByVal img As Image, ByVal r As Rectangle, ByVal align As ContentAlignment)
        Dim x, y As Integer
        Select Case HorizontalPart(align)
            Case StringAlignment.Near : x = r.X
            Case StringAlignment.Far : x = r.Right - img.Width
            Case Else : x = r.X + (r.Width - img.Width) \ 2
        End Select
        Select Case VerticalPart(align)
            Case StringAlignment.Near : y = r.Y
            Case StringAlignment.Far : y = r.Bottom - img.Height
            Case Else : y = r.Y + (r.Height - img.Height) \ 2
        End Select
        g.DrawImage(img, New Rectangle(x, y, img.Width, img.Height))
    End Sub

    Private Shared Function HorizontalPart(ByVal align As ContentAlignment) As StringAlignment
        Select Case align
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                Return StringAlignment.Near
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                Return StringAlignment.Far
            Case Else
                Return StringAlignment.Center
        End Select
    End Function

    Private Shared Function VerticalPart(ByVal align As ContentAlignment) As StringAlignment
        Select Case align
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                Return StringAlignment.Near
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                Return StringAlignment.Far
            Case Else
                Return StringAlignment.Center
        End Select
    End Function
#End Region

End Class
