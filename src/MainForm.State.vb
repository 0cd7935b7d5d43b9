' Holds the form's class-wide and per-instance state, and builds the form. The Shared fields and
' the font queue belong to the class, so every MainForm instance and any worker thread see the
' same values. The instance fields track selection, sorting, dragging and keyboard search. The
' constructor sets the painting styles and creates the designer controls. It then gathers the
' character map checkboxes into two ordered lists so other code can reach them by index, and
' finally sets the auto-load deadline.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Fields"
    Public WithEvents btnMinimizeForm As System.Windows.Forms.Button
    Public WithEvents btnCloseForm As System.Windows.Forms.Button

#End Region

#Region "FENVALIN Spawn"

    ''' <summary>
    ''' Shared, so one counter serves every MainForm instance rather than one per form.
    ''' </summary>
    Public Shared iItemProc As Integer = 0
    Public Shared NumFilesMutex() As Object = {}
    Public Shared WaitObject() As Object = {}
    ''' <summary>
    ''' Being a ConcurrentQueue, it lets worker threads enqueue fonts while another thread dequeues
    ''' them, with no separate lock.
    ''' </summary>
    Public Shared AddFontQueue As New System.Collections.Concurrent.ConcurrentQueue(Of FENVALINFont)
#End Region

#Region "Active"
    Dim sSelFont As String = ""
    ''' <summary>
    ''' Starts at -1, before any font has been chosen; a valid index is 0 or more.
    ''' </summary>
    Dim iSelFont As Integer = -1
    Dim iNumFonts As Integer = 0
    Private WithEvents cms As ContextMenuStrip
    Dim bGridBuild As Boolean = False
    Dim NameSort As Integer = -1
    Public WithEvents pLoading As PictureBox = Nothing
    Public WithEvents aLoading As Animation = Nothing
    Public WithEvents pSaving As PictureBox = Nothing
    Public WithEvents aSaving As Animation = Nothing
    Dim bDropping As Boolean = False
    Dim curEdit As Integer = -1
    Dim lastDragOverIdx As Integer = -1
    Friend toProcCount As Integer = 0
    Friend procedCount As Integer = 0
    Dim bMoving As Boolean = False
    Dim bMultiSelected As Boolean = False
    Public ReadOnly Property Target As System.ComponentModel.ISynchronizeInvoke
#End Region

#Region "Character Map"
    Friend lstCols As New List(Of CheckBox)
    Friend lstChars As New List(Of CheckBox)
    Dim bXLoading As Boolean = True
#End Region

#Region "Drag+Drop Updates"
    Dim DragCursor As System.Windows.Forms.Cursor = Nothing
    ''' <summary>
    ''' Wraps RefreshForm in a delegate once, so the same instance can be passed wherever a delegate
    ''' is needed instead of a method name.
    ''' </summary>
    Dim dRefresh As delRefreshForm = New delRefreshForm(AddressOf RefreshForm)

    Dim MainThreadID As Integer = 0
#End Region

#Region "Keyboard Search"
    Dim LastKeyInput As Int64 = -1
    Dim SearchString As String = ""
#End Region

#Region "Zoom"

#End Region

    Public Sub New()

        ' These flags make the form do all its own painting inside WM_PAINT into an off-screen
        ' buffer, which avoids flicker; ResizeRedraw repaints the whole client area on every
        ' resize.
        SetStyle(ControlStyles.AllPaintingInWmPaint _
                   Or ControlStyles.ResizeRedraw _
                   Or ControlStyles.UserPaint _
                   Or ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.StandardDoubleClick, True)
        ' Applies the style bits set above to the form's window.
        UpdateStyles()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        lstCols.Add(uc0)
        ' Order matters: list index i is the checkbox whose name ends in hex digit i, so uc0
        ' through ucF fill indexes 0 to 15.
        lstCols.Add(uc1)
        lstCols.Add(uc2)
        lstCols.Add(uc3)
        lstCols.Add(uc4)
        lstCols.Add(uc5)
        lstCols.Add(uc6)
        lstCols.Add(uc7)
        lstCols.Add(uc8)
        lstCols.Add(uc9)
        lstCols.Add(ucA)
        lstCols.Add(ucB)
        lstCols.Add(ucC)
        lstCols.Add(ucD)
        lstCols.Add(ucE)
        lstCols.Add(ucF)

        ' Ninety-four checkboxes in name order c33 to c126, so lstChars(i) is the control named c
        ' followed by 33 + i; for example, index 32 is c65.
        lstChars.Add(c33)
        lstChars.Add(c34)
        lstChars.Add(c35)
        lstChars.Add(c36)
        lstChars.Add(c37)
        lstChars.Add(c38)
        lstChars.Add(c39)
        lstChars.Add(c40)
        lstChars.Add(c41)
        lstChars.Add(c42)
        lstChars.Add(c43)
        lstChars.Add(c44)
        lstChars.Add(c45)
        lstChars.Add(c46)
        lstChars.Add(c47)
        lstChars.Add(c48)
        lstChars.Add(c49)
        lstChars.Add(c50)
        lstChars.Add(c51)
        lstChars.Add(c52)
        lstChars.Add(c53)
        lstChars.Add(c54)
        lstChars.Add(c55)
        lstChars.Add(c56)
        lstChars.Add(c57)
        lstChars.Add(c58)
        lstChars.Add(c59)
        lstChars.Add(c60)
        lstChars.Add(c61)
        lstChars.Add(c62)
        lstChars.Add(c63)
        lstChars.Add(c64)
        lstChars.Add(c65)
        lstChars.Add(c66)
        lstChars.Add(c67)
        lstChars.Add(c68)
        lstChars.Add(c69)
        lstChars.Add(c70)
        lstChars.Add(c71)
        lstChars.Add(c72)
        lstChars.Add(c73)
        lstChars.Add(c74)
        lstChars.Add(c75)
        lstChars.Add(c76)
        lstChars.Add(c77)
        lstChars.Add(c78)
        lstChars.Add(c79)
        lstChars.Add(c80)
        lstChars.Add(c81)
        lstChars.Add(c82)
        lstChars.Add(c83)
        lstChars.Add(c84)
        lstChars.Add(c85)
        lstChars.Add(c86)
        lstChars.Add(c87)
        lstChars.Add(c88)
        lstChars.Add(c89)
        lstChars.Add(c90)
        lstChars.Add(c91)
        lstChars.Add(c92)
        lstChars.Add(c93)
        lstChars.Add(c94)
        lstChars.Add(c95)
        lstChars.Add(c96)
        lstChars.Add(c97)
        lstChars.Add(c98)
        lstChars.Add(c99)
        lstChars.Add(c100)
        lstChars.Add(c101)
        lstChars.Add(c102)
        lstChars.Add(c103)
        lstChars.Add(c104)
        lstChars.Add(c105)
        lstChars.Add(c106)
        lstChars.Add(c107)
        lstChars.Add(c108)
        lstChars.Add(c109)
        lstChars.Add(c110)
        lstChars.Add(c111)
        lstChars.Add(c112)
        lstChars.Add(c113)
        lstChars.Add(c114)
        lstChars.Add(c115)
        lstChars.Add(c116)
        lstChars.Add(c117)
        lstChars.Add(c118)
        lstChars.Add(c119)
        lstChars.Add(c120)
        lstChars.Add(c121)
        lstChars.Add(c122)
        lstChars.Add(c123)
        lstChars.Add(c124)
        lstChars.Add(c125)
        lstChars.Add(c126)

        Dim i As Integer = 0
        For i = 0 To lstCols.Count - 1

            ' With AutoCheck off, a click no longer toggles Checked, so Checked changes only when
            ' code sets it.
            lstCols(i).AutoCheck = False

        Next


        For i = 0 To lstChars.Count - 1
            lstChars(i).AutoCheck = False
            lstChars(i).FlatAppearance.BorderColor = Color.Black
            lstChars(i).ForeColor = Color.FromArgb(128, 128, 172)
            lstChars(i).BackColor = Color.FromArgb(0, 0, 16)
            ' For a flat checkbox, CheckedBackColor replaces BackColor while the box is checked,
            ' so checked cells show blue against the dark background.
            lstChars(i).FlatAppearance.CheckedBackColor = Color.FromArgb(64, 64, 225)
        Next

        ' Stores an absolute deadline in Environment.TickCount milliseconds; for example, a
        ' TickCount of 10000 and a delay of 500 give 10500.
        lAutoLoadTimer = Environment.TickCount + lAutoLoadDelay

    End Sub
End Class
