''' <summary>
''' Borderless dialog that edits one grid cell value. The constructor stores the old value and the
''' allowed bounds, builds a caption, a text box and OK and Cancel buttons, and places itself
''' relative to MainForm. On Load the parent form is asked to position the dialog and the click
''' handlers are attached; each time it is activated the gradient background is rebuilt and the text
''' box gets focus. OK checks the typed text against ValMin and ValMax in a way that depends on the
''' runtime type of the old value, stores the result in NewCellValue and sets DialogResult to OK;
''' Cancel only closes. Callers read NewCellValue after an OK result.
''' </summary>
Public Class frmCellEditor

    ''' <summary>
    ''' Left as Nothing until OK passes validation, and never set when OldCellValue is neither an
    ''' Int32 nor a String, even though DialogResult still becomes OK in that case.
    ''' </summary>
    Public NewCellValue As Object
    ''' <summary>
    ''' Its runtime type, not its value, decides which validation branch Button1_Click runs.
    ''' </summary>
    Public OldCellValue As Object = Nothing
    ''' <summary>
    ''' Inclusive upper bound: a numeric limit for Int32 cells and a character count for String
    ''' cells.
    ''' </summary>
    Public ValMax As Int32
    Public ValMin As Int32
    ''' <summary>
    ''' Kept only so meLoad can hand this dialog to the parent for positioning.
    ''' </summary>
    Private WithEvents oParentForm As Object = Nothing

    ''' <summary>
    ''' Defaults allow 0 to 255. The row index is shown one-based, so iRowIdx 0 produces "(1)" in
    ''' both the title and the caption.
    ''' </summary>
    Public Sub New(ByVal oParent As Object, ByVal CurrentCellValue As Object, ByVal iRowIdx As Integer, Optional ByVal sLabel As String = "Spacing", Optional ByVal min As Integer = 0, Optional ByVal max As Integer = 255, Optional ByVal ObjName As String = "", Optional ByVal inpWidth As Int32 = 75)
        oParentForm = oParent
        OldCellValue = CurrentCellValue
        ValMax = max
        ValMin = min
        MaximizeBox = False
        MinimizeBox = False
        ControlBox = False
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.Text = "Enter New " & sLabel & " for " & ObjName & "(" & (iRowIdx + 1).ToString & ")"
        ' These are assigned again after the buttons are styled below. Escape and Enter map to
        ' these buttons.
        CancelButton = Button2
        AcceptButton = Button1
        Me.Controls.Add(Textbox1)
        Me.Controls.Add(Button1)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Button2)

        Button1.Cursor = Cursors.Hand
        Button2.Cursor = Cursors.Hand


        Button1.BackColor = System.Drawing.Color.Transparent
        Button1.Borderwidth = 2
        Button1.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Button1.ClickedColorA = System.Drawing.Color.Yellow
        Button1.ClickedColorB = System.Drawing.Color.Gray
        Button1.ClickedForeColor = System.Drawing.Color.Blue
        Button1.DisabledBorderColor = System.Drawing.Color.Black
        Button1.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button1.DisabledColorB = System.Drawing.Color.Gray
        Button1.DisabledForeColor = System.Drawing.Color.DarkGray
        Button1.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button1.ForeColor = System.Drawing.Color.White
        Button1.GradientStyle = SpecialButton.GradientStyles.Vertical
        Button1.HoverBorderColor = System.Drawing.Color.Black
        Button1.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(40, Byte), Integer))
        Button1.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(64, Byte), Integer))
        Button1.HoverForeColor = System.Drawing.Color.Yellow
        ' The OK button sits right of the text box. With the default inpWidth of 75 it starts at x
        ' = 95, and Cancel then starts at 95 + 50 + 5 = 150.
        Button1.Location = New Point(inpWidth + 20, 50)
        Button1.Margin = New System.Windows.Forms.Padding(0)
        Button1.Name = "Button1"
        Button1.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(64, Byte), Integer))
        Button1.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(40, Byte), Integer))
        Button1.Radius = 1
        Button1.ButtonStyle = SpecialButton.ButtonStyles.Rectangle
        Button1.Size = New System.Drawing.Size(50, 32)
        Button1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Button1.StringFormatFlag = SpecialButton.StringFormats.NoClip Or SpecialButton.StringFormats.FitBlackBox Or SpecialButton.StringFormats.NoWrap
        Button1.TabIndex = 2
        Button1.Text = "&OK"
        Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Button1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Button1.UseVisualStyleBackColor = False
        AcceptButton = Me.Button1

        Button2.BackColor = System.Drawing.Color.Transparent
        Button2.Borderwidth = 2
        Button2.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Button2.ClickedColorA = System.Drawing.Color.Yellow
        Button2.ClickedColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Button2.ClickedForeColor = System.Drawing.Color.Black
        Button2.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Button2.DisabledColorA = System.Drawing.Color.Gray
        Button2.DisabledColorB = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button2.DisabledForeColor = System.Drawing.Color.Silver
        Button2.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button2.ForeColor = System.Drawing.Color.White
        Button2.GradientStyle = SpecialButton.GradientStyles.Vertical
        Button2.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button2.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Button2.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Button2.HoverForeColor = System.Drawing.Color.Yellow
        Button2.Location = New Point(Button1.Left + Button1.Width + 5, 50)
        Button2.Margin = New System.Windows.Forms.Padding(0)
        Button2.Name = "Button2"
        Button2.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Button2.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Button2.Radius = 1
        Button2.ButtonStyle = SpecialButton.ButtonStyles.Rectangle
        Button2.Size = New System.Drawing.Size(75, 32)
        Button2.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Button2.StringFormatFlag = SpecialButton.StringFormats.NoClip Or SpecialButton.StringFormats.FitBlackBox Or SpecialButton.StringFormats.NoWrap
        Button2.TabIndex = 3
        Button2.Text = "&Cancel"
        Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Button2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
        Button2.UseCompatibleTextRendering = True
        Button2.UseVisualStyleBackColor = False
        CancelButton = Me.Button2

        Label1.BackColor = System.Drawing.Color.Transparent
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Top = 10
        Label1.Left = 15
        Label1.Font = New System.Drawing.Font("Lucida Sans Unicode", 10.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Text = "New " & sLabel & " for " & ObjName & "(" & (iRowIdx + 1).ToString & "):"
        Label1.AutoSize = False
        Label1.Height = 40
        ' Uses the form's width as it stands at this point, before the 300 by 100 size below is
        ' applied. Left 15 minus 10 makes the label 5 pixels narrower than that width.
        Label1.Width = Me.Width - (Label1.Left - 10)

        Me.Size = New Point(300, 100)
        Textbox1.Top = 50
        Textbox1.Left = 10
        Textbox1.Width = inpWidth
        Textbox1.TabIndex = 1
        ' Manual replaces the CenterParent set earlier, so the offsets from MainForm below take
        ' effect here. meLoad then asks the parent to position the dialog again.
        Me.StartPosition = FormStartPosition.Manual
        Me.Top = MainForm.Top + 100
        Me.Left = MainForm.Left + 150


        ' Shows the old value as the starting text, so pressing OK at once re-validates the
        ' unchanged value.
        Textbox1.Text = CStr(CurrentCellValue)
        Me.BackgroundImage = CreateBGImageForControl(Me, Color.FromArgb(240, 120, 120, 210), Color.FromArgb(240, 40, 40, 80), System.Drawing.Drawing2D.LinearGradientMode.Vertical, 0, 1)
        Me.BackgroundImageLayout = ImageLayout.Stretch
        DrawForm(Me, 30)


    End Sub
    Private Sub meActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The previous image is disposed before a new one is assigned, so repeated activations do
        ' not pile up bitmaps.
        If Me.BackgroundImage IsNot Nothing Then Me.BackgroundImage.Dispose()
        Me.BackgroundImage = CreateBGImageForControl(Me, Color.FromArgb(240, 120, 120, 210), Color.FromArgb(240, 40, 40, 80), Drawing2D.LinearGradientMode.Vertical, 0, 1)
        Textbox1.Focus()
    End Sub
    Private Sub meLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' oParent must be a MainForm instance. Any other object makes DirectCast throw
        ' InvalidCastException when the form loads.
        DirectCast(Me.oParentForm, MainForm).CenterFormRelativeToMe(Me)
        ' Handlers are attached here rather than with Handles clauses, so each Load adds exactly
        ' one handler per button.
        AddHandler Button1.Click, AddressOf Me.Button1_Click
        AddHandler Button2.Click, AddressOf Me.Button2_Click

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If TypeOf (OldCellValue) Is Int32 Then
            ' IsNumeric accepts decimals, which are rounded to even: "2.5" becomes 2 before the range
            ' check. The check is made on a Double, so a number beyond the Integer range is refused
            ' as out of range.
            If Not IsNumeric(Textbox1.Text) Then
                MsgBox("Please Enter a numeric value", MsgBoxStyle.Exclamation, "Invalid Value")
                Textbox1.Focus()
                Exit Sub
            Else
                ' Both bounds are inclusive and are checked on the rounded Double. With the
                ' defaults, "255.5" rounds to even 256 and is refused, while "-0.4" rounds to 0
                ' and is accepted.
                If Not Math.Round(CDbl(Textbox1.Text)) >= ValMin Or Not Math.Round(CDbl(Textbox1.Text)) <= ValMax Then
                    MsgBox("Value must be between " & ValMin & " and " & ValMax, MsgBoxStyle.Exclamation, "Invalid Value")
                    Textbox1.Focus()
                    Exit Sub
                End If
            End If
            ' CInt rounds the same way as Math.Round above, so the stored value is the one that
            ' passed the range check.
            NewCellValue = CInt(Textbox1.Text)
        ElseIf TypeOf (OldCellValue) Is String Then
            ' Counts characters, inclusive at both ends. An empty string is accepted when ValMin
            ' is 0.
            If Textbox1.Text.Length < ValMin Or Textbox1.Text.Length > ValMax Then
                MsgBox("Value must be between " & ValMin & " and " & ValMax & " characters long", MsgBoxStyle.Exclamation, "Invalid Value")
                Textbox1.Focus()
                Exit Sub
            End If
            NewCellValue = Textbox1.Text
        End If
        ' Setting DialogResult closes a dialog shown with ShowDialog, and the caller sees OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' No DialogResult is set here. Closing a dialog shown with ShowDialog this way reports
        ' Cancel, and NewCellValue stays untouched.
        Close()
    End Sub

End Class
