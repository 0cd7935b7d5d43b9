' Holds a piece of text with a rectangle, alignment, colours and font, and paints it onto a
' Graphics in DrawTextBlock. MakeLink turns it into a link by hooking the owner's mouse events;
' ParentMouseMove and ParentClick test the pointer against Rec, update State and raise
' RefreshRequest so the owner can repaint. DrawTextBlock then takes its colour and font from
' State, but only while isLink is set.
Partial Public Class TextBlock
    '====================================================================================================
    ' Purpose:	Basic block of text for a label
    '
    ' Notes:    This class file was written for my TheDraw Font Editor program.
    '
    Public Enum eStates
        Normal = 0
        Hover = 1
        Active = 2
        Clicked = 3
        Visited = 4
    End Enum

    ''' <summary>
    ''' Raised whenever mouse movement or a click changes State; the block never redraws itself, so
    ''' the owner must handle this and repaint.
    ''' </summary>
    Public Event RefreshRequest()
    Public Property Align As ContentAlignment = ContentAlignment.MiddleLeft
    Public Property Text As String = ""
    ''' <summary>
    ''' Rec is both the drawing area and the hit area; mouse coordinates from the owner are compared
    ''' with it directly, so it must be in the owner's client coordinates.
    ''' </summary>
    Public Property Rec As Rectangle
    Public Property ForeColor As Color = Color.White
    Public Property BackColor As Color = Color.Transparent
    Public Property Font As Font

    Public Property isLink As Boolean = False
    ''' <summary>
    ''' Decides whether leaving hover returns the block to Visited or to Normal.
    ''' </summary>
    Public Property hasVisited As Boolean = False           'flags link as visited
    Public Property LinkHoverColor As Color = Color.Yellow
    Public Property LinkHoverFont As Font = Nothing
    Public Property State As eStates = eStates.Normal       'visual appearance, determined by link status
    Public Property LinkVisitedColor As Color = Color.Silver
    Public Property LinkClickedColor As Color = Color.Green
    Private WithEvents oParent As Object = Nothing            ' reference to owner being forms.label

    ''' <summary>
    ''' Starts an external process with Text as its argument, then marks the block visited and
    ''' clicked; it stays Clicked until the pointer enters again, because leaving only resets a
    ''' block that is in Hover.
    ''' </summary>
    Public Sub Clicked()
        ' if text is set to a valid URL...
        Process.Start("IExplore", Me.Text)

        ' this is called when control detects a click...
        hasVisited = True

        ' tell the block to re-draw itself now
        State = eStates.Clicked
        RaiseEvent RefreshRequest()
    End Sub

    Public Sub MakeLink(ByRef o As Object, ByVal hc As Color, Optional ByVal hf As Font = Nothing)
        oParent = o
        isLink = True
        Me.LinkHoverColor = hc

        ' Without a hover font the current Font is reused, so hovering changes only the colour.
        If hf Is Nothing Then
            LinkHoverFont = Me.Font
        Else
            LinkHoverFont = hf
        End If

        ' Only Control or Form owners get mouse handlers; any other object is stored, but the
        ' block then never changes State.
        If TypeOf o Is System.Windows.Forms.Control Then
            AddHandler CType(oParent, Control).MouseClick, AddressOf Me.ParentClick
            AddHandler CType(oParent, Control).MouseMove, AddressOf Me.ParentMouseMove
        ElseIf TypeOf o Is System.Windows.Forms.Form Then
            AddHandler CType(oParent, Form).MouseClick, AddressOf Me.ParentClick
            AddHandler CType(oParent, Form).MouseMove, AddressOf Me.ParentMouseMove
        End If
    End Sub

    Private Sub ParentMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' detect mouse movements over the block... if moved into, or out of it then tell the block to
        ' fire an event...
        If Me.Rec.Contains(e.X, e.Y) Then
            ' Every move inside Rec sets Hover, forces the hand cursor on the sender and raises
            ' RefreshRequest, not just the first move.
            State = eStates.Hover
            If TypeOf sender Is System.Windows.Forms.Control Then
                CType(sender, Control).Cursor = Cursors.Hand
            ElseIf TypeOf sender Is System.Windows.Forms.Form Then
                CType(sender, Form).Cursor = Cursors.Hand
            End If
            RaiseEvent RefreshRequest()
        Else
            If TypeOf sender Is System.Windows.Forms.Control Then
                CType(sender, Control).Cursor = Cursors.Default
            ElseIf TypeOf sender Is System.Windows.Forms.Form Then
                CType(sender, Form).Cursor = Cursors.Default
            End If
            ' Leaving refreshes only when the block was in Hover, so moves elsewhere on the owner
            ' cause no repaints; a visited link goes back to Visited.
            If State = eStates.Hover Then
                If hasVisited Then
                    State = eStates.Visited
                Else
                    State = eStates.Normal
                End If
                RaiseEvent RefreshRequest()
            End If
        End If
    End Sub

    Private Sub ParentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' detect clicks on a link.. if the click is on this link then initiate a click action
        If Me.Rec.Contains(e.X, e.Y) Then
            Me.Clicked()
        End If
    End Sub

    Public Sub New()
        ' Font defaults to the standard control font, so DrawTextBlock has one to use when this
        ' constructor runs or is chained.
        _Font = Control.DefaultFont
    End Sub

    Public Sub New(ByVal t As String)
        MyClass.New()
        _Text = t
    End Sub

    Public Sub New(ByVal t As String, ByVal a As ContentAlignment, ByVal r As Rectangle, ByVal f As Font, ByVal fc As Color, ByVal bc As Color)
        ' This overload does not chain to New(), so Font is exactly the f passed in.
        _Text = t
        _Align = a
        _Rec = r
        _Font = f
        _ForeColor = fc
        _BackColor = bc
    End Sub

    Public Sub DrawTextBlock(ByRef g As Graphics)
        Dim thisFore As Color = Me.ForeColor
        Dim thisFont As Font = Me.Font

        ' A Transparent back colour means nothing is filled and the owner's background shows
        ' through.
        If Not Me.BackColor.Equals(Color.Transparent) Then
            Using oBrush As New SolidBrush(Me.BackColor)
                g.FillRectangle(oBrush, Me.Rec)
            End Using
        End If

        If Me.isLink Then
            ' Active, like any other unlisted state, draws with the normal colour and font.
            Select Case State
                Case eStates.Clicked
                    thisFore = Me.LinkClickedColor
                Case eStates.Hover
                    thisFore = Me.LinkHoverColor
                    thisFont = Me.LinkHoverFont
                Case eStates.Visited
                    thisFore = Me.LinkVisitedColor
                Case eStates.Normal
                    ' no change
                Case Else
                    ' none allowed
            End Select
        End If

        Using sb As SolidBrush = New SolidBrush(thisFore), sf As StringFormat = New StringFormat
            ' Align is split into a horizontal and a vertical part; BottomRight gives Alignment
            ' Far and LineAlignment Far, while MiddleLeft gives Near and Center.
            Select Case Me.Align
                Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                    sf.Alignment = StringAlignment.Near
                Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                    sf.Alignment = StringAlignment.Center
                Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                    sf.Alignment = StringAlignment.Far
            End Select
            Select Case Me.Align
                Case ContentAlignment.BottomCenter, ContentAlignment.BottomLeft, ContentAlignment.BottomRight
                    sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight
                    sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.TopCenter, ContentAlignment.TopLeft, ContentAlignment.TopRight
                    sf.LineAlignment = StringAlignment.Near
            End Select

            g.DrawString(Me.Text, thisFont, sb, Me.Rec, sf)
        End Using
    End Sub
End Class
