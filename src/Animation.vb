''' <summary>
''' Plays the frames of an animated picture (e.g. a GIF) in a property of a control, e.g. the Image
''' of a PictureBox. A Windows Forms timer steps the frames, so they advance while the UI thread
''' runs its message loop or Application.DoEvents. A picture with a single frame is simply shown.
''' </summary>
Public Class Animation

#Region "Private"
    Private ReadOnly m_Target As Control
    Private ReadOnly m_PropertyName As String
    Private ReadOnly m_Loop As Boolean
    ''' <summary>
    ''' Each frame copied into its own bitmap, with its display time in milliseconds.
    ''' </summary>
    Private ReadOnly m_Frames As New List(Of Bitmap)
    Private ReadOnly m_Delays As New List(Of Integer)
    Private WithEvents m_Timer As New System.Windows.Forms.Timer
    Private m_FrameIndex As Integer = 0

    ''' <summary>
    ''' GDI+ property holding the frame delays of a GIF: one 4-byte value a frame, in 1/100 s.
    ''' </summary>
    Private Const PropertyTagFrameDelay As Integer = &H5100
    ''' <summary>
    ''' Used when a frame has no delay or a delay too short to show, as browsers do.
    ''' </summary>
    Private Const DefaultDelay As Integer = 100
#End Region

#Region "Constructors"
    ''' <param name="target">The control that shows the frames.</param>
    ''' <param name="propertyName">The property of target that receives each frame, e.g. "Image".</param>
    ''' <param name="image">The picture; its time frames are played in order.</param>
    ''' <param name="loop">True plays the frames over and over; False stops on the last frame.</param>
    Public Sub New(ByVal target As Control, ByVal propertyName As String, ByVal image As Image, ByVal [loop] As Boolean)
        m_Target = target
        m_PropertyName = propertyName
        m_Loop = [loop]

        Dim iCount As Integer = 1
        Dim bTimed As Boolean = image.FrameDimensionsList.Contains(System.Drawing.Imaging.FrameDimension.Time.Guid)
        If bTimed Then iCount = image.GetFrameCount(System.Drawing.Imaging.FrameDimension.Time)

        Dim aDelays() As Byte = Nothing
        If image.PropertyIdList.Contains(PropertyTagFrameDelay) Then
            aDelays = image.GetPropertyItem(PropertyTagFrameDelay).Value
        End If

        For i As Integer = 0 To iCount - 1
            If bTimed Then image.SelectActiveFrame(System.Drawing.Imaging.FrameDimension.Time, i)
            m_Frames.Add(New Bitmap(image))
            Dim iDelay As Integer = 0
            If aDelays IsNot Nothing AndAlso aDelays.Length >= (i + 1) * 4 Then
                iDelay = BitConverter.ToInt32(aDelays, i * 4) * 10
            End If
            m_Delays.Add(If(iDelay < 20, DefaultDelay, iDelay))
        Next
        If bTimed Then image.SelectActiveFrame(System.Drawing.Imaging.FrameDimension.Time, 0)
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Shows the first frame and plays the rest.
    ''' </summary>
    Public Sub Start()
        m_Timer.Stop()
        m_FrameIndex = 0
        ShowFrame()
        If m_Frames.Count > 1 Then
            m_Timer.Interval = m_Delays(0)
            m_Timer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Halts the animation; the frame on show stays.
    ''' </summary>
    Public Sub [Stop]()
        m_Timer.Stop()
    End Sub
#End Region

#Region "Events"
    Private Sub m_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
        If m_FrameIndex + 1 >= m_Frames.Count Then
            If Not m_Loop Then
                m_Timer.Stop()
                Exit Sub
            End If
            m_FrameIndex = 0
        Else
            m_FrameIndex += 1
        End If
        ShowFrame()
        m_Timer.Interval = m_Delays(m_FrameIndex)
    End Sub
#End Region

    Private Sub ShowFrame()
        CallByName(m_Target, m_PropertyName, CallType.Set, m_Frames(m_FrameIndex))
        m_Target.Invalidate()
    End Sub

End Class
