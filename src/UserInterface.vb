''' <summary>
''' Helpers for the look of forms and controls, and for naming the place of an error in the error
''' log.
''' </summary>
Public Module UserInterface

#Region "Error Log"
    ''' <summary>
    ''' Names the class of oCaller and the method whose parameters are given, for the error log,
    ''' e.g. "PellaVik.Settings.SaveVariousSet(n As String, v As Object)". A method without
    ''' parameters is found from the call stack. The message of an inner exception follows when
    ''' there is one.
    ''' </summary>
    ''' <param name="exInner">The inner exception of the caught one; Nothing when there is none.</param>
    ''' <param name="oCaller">The object whose method failed (Me of the caller).</param>
    ''' <param name="aParams">The parameters of the failing method (MethodBase.GetCurrentMethod.GetParameters).</param>
    Public Function GetCurrentClassAndMethod(ByVal exInner As Exception, ByVal oCaller As Object, ByVal aParams() As System.Reflection.ParameterInfo) As String
        Dim sClass As String = If(oCaller Is Nothing, "(none)", oCaller.GetType.FullName)
        Dim oMethod As System.Reflection.MemberInfo
        If aParams IsNot Nothing AndAlso aParams.Length > 0 Then
            oMethod = aParams(0).Member
        Else
            ' Frame 1 is the method that called this function.
            oMethod = New System.Diagnostics.StackFrame(1).GetMethod
        End If

        Dim lParams As New List(Of String)
        If aParams IsNot Nothing Then
            For Each p As System.Reflection.ParameterInfo In aParams
                lParams.Add(p.Name & " As " & p.ParameterType.Name)
            Next
        End If

        Dim sResult As String = sClass & "." & If(oMethod Is Nothing, "?", oMethod.Name) & "(" & String.Join(", ", lParams) & ")"
        If exInner IsNot Nothing Then
            sResult &= ", Inner Exception: " & exInner.Message
        End If
        Return sResult
    End Function
#End Region

#Region "Drawing"
    ''' <summary>
    ''' A rectangle with corners rounded by iRadius pixels; a radius of 0 or less gives plain corners.
    ''' </summary>
    Public Function RoundedRectanglePath(ByVal r As RectangleF, ByVal iRadius As Single) As System.Drawing.Drawing2D.GraphicsPath
        Dim gp As New System.Drawing.Drawing2D.GraphicsPath
        ' The corner arcs cannot be wider than the rectangle itself.
        Dim d As Single = Math.Min(2 * iRadius, Math.Min(r.Width, r.Height))
        If d <= 0 Then
            gp.AddRectangle(r)
        Else
            gp.AddArc(r.X, r.Y, d, d, 180, 90)
            gp.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            gp.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            gp.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            gp.CloseFigure()
        End If
        Return gp
    End Function

    ''' <summary>
    ''' Gives a borderless form rounded corners by cutting its Region to a rounded rectangle of its
    ''' current size. Call it again after the form is resized.
    ''' </summary>
    ''' <param name="frm">The form to shape.</param>
    ''' <param name="iRadius">Corner radius in pixels.</param>
    Public Sub DrawForm(ByVal frm As Form, ByVal iRadius As Integer)
        Using gp As System.Drawing.Drawing2D.GraphicsPath = RoundedRectanglePath(New RectangleF(0, 0, frm.Width, frm.Height), iRadius)
            frm.Region = New Region(gp)
        End Using
    End Sub

    ''' <summary>
    ''' Makes a background picture of the control's size: a linear gradient from colorA to colorB.
    ''' </summary>
    ''' <param name="ctl">The control whose size the picture takes.</param>
    ''' <param name="colorA">Start colour of the gradient.</param>
    ''' <param name="colorB">End colour of the gradient.</param>
    ''' <param name="mode">Direction of the gradient.</param>
    ''' <param name="iBorderWidth">Width in pixels of a frame drawn around the picture in colorB; 0 draws none.</param>
    ''' <param name="iOverlap">Pixels by which the gradient reaches past each edge. LinearGradientBrush
    ''' wraps round at its end, and with 1 or more the wrapped line falls outside the picture.</param>
    Public Function CreateBGImageForControl(ByVal ctl As Control, ByVal colorA As Color, ByVal colorB As Color, ByVal mode As System.Drawing.Drawing2D.LinearGradientMode, ByVal iBorderWidth As Integer, ByVal iOverlap As Integer) As Bitmap
        Dim bmp As New Bitmap(Math.Max(1, ctl.Width), Math.Max(1, ctl.Height))
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim rFill As New Rectangle(0, 0, bmp.Width, bmp.Height)
            Dim rBrush As Rectangle = rFill
            rBrush.Inflate(iOverlap, iOverlap)
            Using br As New System.Drawing.Drawing2D.LinearGradientBrush(rBrush, colorA, colorB, mode)
                g.FillRectangle(br, rFill)
            End Using
            If iBorderWidth > 0 Then
                Using pen As New Pen(colorB, iBorderWidth)
                    pen.Alignment = System.Drawing.Drawing2D.PenAlignment.Inset
                    g.DrawRectangle(pen, 0, 0, bmp.Width - 1, bmp.Height - 1)
                End Using
            End If
        End Using
        Return bmp
    End Function
#End Region

End Module
