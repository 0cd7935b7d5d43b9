''' <summary>
''' The fonts list of MainForm (grdFonts): a DataGridView that paints through an off-screen buffer,
''' so the many refreshes while fonts are loaded, moved and dragged do not flicker.
''' </summary>
Public Class MyGrid
    Inherits DataGridView

    Public Sub New()
        MyBase.New()
        ' DoubleBuffered is protected on DataGridView, which is why the grid is its own class.
        Me.DoubleBuffered = True
    End Sub
End Class
