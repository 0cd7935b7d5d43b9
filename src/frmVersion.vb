''' <summary>
''' About box: a small borderless window with the program's title, version and, when the assembly
''' sets them, its copyright and description. A click or Esc closes it.
''' </summary>
Public Class frmVersion
    Inherits Form

    Private oOwnerForm As Form = Nothing
    ''' <summary>
    ''' The lines of text, drawn one under the other in Paint.
    ''' </summary>
    Private lBlocks As New List(Of TextBlock)

    ''' <summary>
    ''' owner must be the MainForm: Load centres the box on it with CenterFormRelativeToMe.
    ''' </summary>
    Public Sub New(ByVal owner As Form)
        oOwnerForm = owner
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
        KeyPreview = True
        DoubleBuffered = True
        BackColor = Color.FromArgb(40, 40, 80)
        Cursor = Cursors.Hand
        Me.Text = "About " & My.Application.Info.Title
        ClientSize = New Size(320, 100)

        Dim y As Integer = 12
        AddBlock(My.Application.Info.Title, New Font(Control.DefaultFont.FontFamily, 14.0!, FontStyle.Bold), Color.White, y)
        AddBlock("Version " & My.Application.Info.Version.ToString, Nothing, Color.Yellow, y)
        If My.Application.Info.Copyright <> "" Then AddBlock(My.Application.Info.Copyright, Nothing, Color.Silver, y)
        If My.Application.Info.Description <> "" Then AddBlock(My.Application.Info.Description, Nothing, Color.Silver, y)
        ClientSize = New Size(ClientSize.Width, y + 12)
    End Sub

    ''' <summary>
    ''' Adds a centred line at y, as high as its text needs within the form's width, and moves y
    ''' below it. Without a font the block keeps TextBlock's default.
    ''' </summary>
    Private Sub AddBlock(ByVal sText As String, ByVal oFont As Font, ByVal cFore As Color, ByRef y As Integer)
        Dim tb As New TextBlock(sText)
        If oFont IsNot Nothing Then tb.Font = oFont
        tb.ForeColor = cFore
        tb.Align = ContentAlignment.MiddleCenter
        Dim iWidth As Integer = ClientSize.Width - 20
        Dim iHeight As Integer = TextRenderer.MeasureText(sText, tb.Font, New Size(iWidth, 0), TextFormatFlags.WordBreak).Height + 4
        tb.Rec = New Rectangle(10, y, iWidth, iHeight)
        y += iHeight
        lBlocks.Add(tb)
    End Sub

#Region "Events"
    Private Sub meLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        DirectCast(oOwnerForm, MainForm).CenterFormRelativeToMe(Me)
    End Sub

    Private Sub mePaint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        ControlPaint.DrawBorder(e.Graphics, Me.ClientRectangle, Color.Silver, ButtonBorderStyle.Solid)
        For Each tb As TextBlock In lBlocks
            tb.DrawTextBlock(e.Graphics)
        Next
    End Sub

    Private Sub meMouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseClick
        Close()
    End Sub

    Private Sub meKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
#End Region
End Class
