Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnSave = New PellaVik.SpecialButton()
        Me.btnCancel = New PellaVik.SpecialButton()
        Me.pOS = New System.Windows.Forms.Panel()
        Me.OS18 = New PellaVik.SpecialButton()
        Me.OS17 = New PellaVik.SpecialButton()
        Me.OS16 = New PellaVik.SpecialButton()
        Me.OS15 = New PellaVik.SpecialButton()
        Me.OS14 = New PellaVik.SpecialButton()
        Me.OS13 = New PellaVik.SpecialButton()
        Me.OS12 = New PellaVik.SpecialButton()
        Me.OS11 = New PellaVik.SpecialButton()
        Me.OS10 = New PellaVik.SpecialButton()
        Me.OS9 = New PellaVik.SpecialButton()
        Me.OS7 = New PellaVik.SpecialButton()
        Me.OS6 = New PellaVik.SpecialButton()
        Me.OS5 = New PellaVik.SpecialButton()
        Me.OS4 = New PellaVik.SpecialButton()
        Me.OS3 = New PellaVik.SpecialButton()
        Me.OS2 = New PellaVik.SpecialButton()
        Me.OS1 = New PellaVik.SpecialButton()
        Me.OS0 = New PellaVik.SpecialButton()
        Me.OS8 = New PellaVik.SpecialButton()
        Me.pFC = New System.Windows.Forms.Panel()
        Me.FC15 = New PellaVik.SpecialButton()
        Me.FC14 = New PellaVik.SpecialButton()
        Me.FC13 = New PellaVik.SpecialButton()
        Me.FC12 = New PellaVik.SpecialButton()
        Me.FC11 = New PellaVik.SpecialButton()
        Me.FC10 = New PellaVik.SpecialButton()
        Me.FC9 = New PellaVik.SpecialButton()
        Me.FC8 = New PellaVik.SpecialButton()
        Me.FC7 = New PellaVik.SpecialButton()
        Me.FC6 = New PellaVik.SpecialButton()
        Me.FC5 = New PellaVik.SpecialButton()
        Me.FC4 = New PellaVik.SpecialButton()
        Me.FC3 = New PellaVik.SpecialButton()
        Me.FC2 = New PellaVik.SpecialButton()
        Me.FC1 = New PellaVik.SpecialButton()
        Me.FC0 = New PellaVik.SpecialButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BC7 = New PellaVik.SpecialButton()
        Me.pBC = New System.Windows.Forms.Panel()
        Me.BC6 = New PellaVik.SpecialButton()
        Me.BC5 = New PellaVik.SpecialButton()
        Me.BC4 = New PellaVik.SpecialButton()
        Me.BC3 = New PellaVik.SpecialButton()
        Me.BC2 = New PellaVik.SpecialButton()
        Me.BC1 = New PellaVik.SpecialButton()
        Me.BC0 = New PellaVik.SpecialButton()
        Me.hideCC = New PellaVik.SpecialButton()
        Me.r80x25 = New PellaVik.SpecialButton()
        Me.pMode = New System.Windows.Forms.Panel()
        Me.r80x50 = New PellaVik.SpecialButton()
        Me.rFnt = New System.Windows.Forms.RadioButton()
        Me.rTxt = New System.Windows.Forms.RadioButton()
        Me.btnReset = New PellaVik.SpecialButton()
        Me.AskConfirmation = New PellaVik.SpecialButton()
        Me.lblOutline = New System.Windows.Forms.Label()
        Me.lblFC = New System.Windows.Forms.Label()
        Me.lblBC = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.pText = New System.Windows.Forms.Panel()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblSettings = New System.Windows.Forms.Label()
        Me.pExists = New System.Windows.Forms.Panel()
        Me.lblExists = New System.Windows.Forms.Label()
        Me.rExistsRen = New System.Windows.Forms.RadioButton()
        Me.rExistsSkip = New System.Windows.Forms.RadioButton()
        Me.rExistsOver = New System.Windows.Forms.RadioButton()
        Me.rExistsAsk = New System.Windows.Forms.RadioButton()
        Me.rExistsDupe = New System.Windows.Forms.RadioButton()
        Me.pOS.SuspendLayout()
        Me.pFC.SuspendLayout()
        Me.pBC.SuspendLayout()
        Me.pMode.SuspendLayout()
        Me.pText.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pExists.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Black
        Me.btnSave.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSave.BackImage = Nothing
        Me.btnSave.Borderwidth = 2
        Me.btnSave.CheckedBorderColor = System.Drawing.Color.Black
        Me.btnSave.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnSave.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.CheckedForeColor = System.Drawing.Color.Yellow
        Me.btnSave.CheckedImage = Nothing
        Me.btnSave.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.ClickedColorA = System.Drawing.Color.Yellow
        Me.btnSave.ClickedColorB = System.Drawing.Color.Gray
        Me.btnSave.ClickedForeColor = System.Drawing.Color.Blue
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSave.DisabledBorderColor = System.Drawing.Color.Black
        Me.btnSave.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.DisabledColorB = System.Drawing.Color.Gray
        Me.btnSave.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.HoverBorderColor = System.Drawing.Color.Black
        Me.btnSave.HoverColorA = System.Drawing.Color.Green
        Me.btnSave.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSave.HoverForeColor = System.Drawing.Color.Yellow
        Me.btnSave.Image = Nothing
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.IsDefault = True
        Me.btnSave.Location = New System.Drawing.Point(109, 586)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.NormalColorB = System.Drawing.Color.Green
        Me.btnSave.RadioButtonGroup = Nothing
        Me.btnSave.Radius = 12
        Me.btnSave.Size = New System.Drawing.Size(85, 42)
        Me.btnSave.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnSave.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Selected Settings")
        Me.btnSave.UseCompatibleTextRendering = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Black
        Me.btnCancel.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCancel.BackImage = Nothing
        Me.btnCancel.Borderwidth = 2
        Me.btnCancel.CheckedBorderColor = System.Drawing.Color.Black
        Me.btnCancel.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnCancel.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCancel.CheckedForeColor = System.Drawing.Color.Yellow
        Me.btnCancel.CheckedImage = Nothing
        Me.btnCancel.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.ClickedColorA = System.Drawing.Color.Yellow
        Me.btnCancel.ClickedColorB = System.Drawing.Color.Gray
        Me.btnCancel.ClickedForeColor = System.Drawing.Color.Blue
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.DisabledBorderColor = System.Drawing.Color.Black
        Me.btnCancel.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.DisabledColorB = System.Drawing.Color.Gray
        Me.btnCancel.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.HoverBorderColor = System.Drawing.Color.Black
        Me.btnCancel.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.HoverColorB = System.Drawing.Color.Red
        Me.btnCancel.HoverForeColor = System.Drawing.Color.Yellow
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.Location = New System.Drawing.Point(221, 586)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCancel.NormalColorB = System.Drawing.Color.Maroon
        Me.btnCancel.RadioButtonGroup = Nothing
        Me.btnCancel.Radius = 12
        Me.btnCancel.Size = New System.Drawing.Size(72, 42)
        Me.btnCancel.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnCancel.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel and Keep Existing Settings")
        Me.btnCancel.UseCompatibleTextRendering = True
        '
        'pOS
        '
        Me.pOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pOS.Controls.Add(Me.OS18)
        Me.pOS.Controls.Add(Me.OS17)
        Me.pOS.Controls.Add(Me.OS16)
        Me.pOS.Controls.Add(Me.OS15)
        Me.pOS.Controls.Add(Me.OS14)
        Me.pOS.Controls.Add(Me.OS13)
        Me.pOS.Controls.Add(Me.OS12)
        Me.pOS.Controls.Add(Me.OS11)
        Me.pOS.Controls.Add(Me.OS10)
        Me.pOS.Controls.Add(Me.OS9)
        Me.pOS.Controls.Add(Me.OS7)
        Me.pOS.Controls.Add(Me.OS6)
        Me.pOS.Controls.Add(Me.OS5)
        Me.pOS.Controls.Add(Me.OS4)
        Me.pOS.Controls.Add(Me.OS3)
        Me.pOS.Controls.Add(Me.OS2)
        Me.pOS.Controls.Add(Me.OS1)
        Me.pOS.Controls.Add(Me.OS0)
        Me.pOS.Controls.Add(Me.OS8)
        Me.pOS.Location = New System.Drawing.Point(48, 48)
        Me.pOS.Name = "pOS"
        Me.pOS.Size = New System.Drawing.Size(694, 286)
        Me.pOS.TabIndex = 15
        '
        'OS18
        '
        Me.OS18.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS18.BackImage = My.Resources.Resources.OL18
        Me.OS18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS18.Borderwidth = 4
        Me.OS18.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS18.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS18.CheckedColorB = System.Drawing.Color.Lime
        Me.OS18.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS18.CheckedImage = My.Resources.Resources.OL18
        Me.OS18.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS18.ChromeEffect = True
        Me.OS18.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS18.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS18.ClickedColorB = System.Drawing.Color.Gray
        Me.OS18.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS18.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS18.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS18.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS18.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS18.DisabledColorB = System.Drawing.Color.Gray
        Me.OS18.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS18.ForeColor = System.Drawing.Color.White
        Me.OS18.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS18.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS18.HoverColorB = System.Drawing.Color.Lime
        Me.OS18.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS18.Image = Nothing
        Me.OS18.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS18.Location = New System.Drawing.Point(178, 187)
        Me.OS18.Name = "OS18"
        Me.OS18.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS18.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS18.RadioButtonGroup = Me.pOS
        Me.OS18.Radius = 4
        Me.OS18.Size = New System.Drawing.Size(80, 90)
        Me.OS18.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS18.TabIndex = 19
        Me.OS18.Tag = "18"
        Me.OS18.Text = "  S"
        Me.OS18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS18.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS18.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS18.UseCompatibleTextRendering = True
        '
        'OS17
        '
        Me.OS17.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS17.BackImage = My.Resources.Resources.OL17
        Me.OS17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS17.Borderwidth = 4
        Me.OS17.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS17.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS17.CheckedColorB = System.Drawing.Color.Lime
        Me.OS17.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS17.CheckedImage = My.Resources.Resources.OL17
        Me.OS17.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS17.ChromeEffect = True
        Me.OS17.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS17.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS17.ClickedColorB = System.Drawing.Color.Gray
        Me.OS17.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS17.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS17.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS17.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS17.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS17.DisabledColorB = System.Drawing.Color.Gray
        Me.OS17.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS17.ForeColor = System.Drawing.Color.White
        Me.OS17.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS17.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS17.HoverColorB = System.Drawing.Color.Lime
        Me.OS17.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS17.Image = Nothing
        Me.OS17.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS17.Location = New System.Drawing.Point(92, 187)
        Me.OS17.Name = "OS17"
        Me.OS17.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS17.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS17.RadioButtonGroup = Me.pOS
        Me.OS17.Radius = 4
        Me.OS17.Size = New System.Drawing.Size(80, 90)
        Me.OS17.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS17.TabIndex = 18
        Me.OS17.Tag = "17"
        Me.OS17.Text = "  R"
        Me.OS17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS17.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS17.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS17.UseCompatibleTextRendering = True
        '
        'OS16
        '
        Me.OS16.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS16.BackImage = My.Resources.Resources.OL16
        Me.OS16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS16.Borderwidth = 4
        Me.OS16.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS16.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS16.CheckedColorB = System.Drawing.Color.Lime
        Me.OS16.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS16.CheckedImage = My.Resources.Resources.OL16
        Me.OS16.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS16.ChromeEffect = True
        Me.OS16.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS16.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS16.ClickedColorB = System.Drawing.Color.Gray
        Me.OS16.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS16.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS16.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS16.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS16.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS16.DisabledColorB = System.Drawing.Color.Gray
        Me.OS16.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS16.ForeColor = System.Drawing.Color.White
        Me.OS16.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS16.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS16.HoverColorB = System.Drawing.Color.Lime
        Me.OS16.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS16.Image = Nothing
        Me.OS16.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS16.Location = New System.Drawing.Point(6, 187)
        Me.OS16.Name = "OS16"
        Me.OS16.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS16.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS16.RadioButtonGroup = Me.pOS
        Me.OS16.Radius = 4
        Me.OS16.Size = New System.Drawing.Size(80, 90)
        Me.OS16.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS16.TabIndex = 17
        Me.OS16.Tag = "16"
        Me.OS16.Text = "  Q"
        Me.OS16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS16.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS16.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS16.UseCompatibleTextRendering = True
        '
        'OS15
        '
        Me.OS15.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS15.BackImage = My.Resources.Resources.OL15
        Me.OS15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS15.Borderwidth = 4
        Me.OS15.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS15.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS15.CheckedColorB = System.Drawing.Color.Lime
        Me.OS15.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS15.CheckedImage = My.Resources.Resources.OL15
        Me.OS15.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS15.ChromeEffect = True
        Me.OS15.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS15.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS15.ClickedColorB = System.Drawing.Color.Gray
        Me.OS15.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS15.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS15.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS15.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS15.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS15.DisabledColorB = System.Drawing.Color.Gray
        Me.OS15.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS15.ForeColor = System.Drawing.Color.White
        Me.OS15.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS15.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS15.HoverColorB = System.Drawing.Color.Lime
        Me.OS15.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS15.Image = Nothing
        Me.OS15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS15.Location = New System.Drawing.Point(608, 95)
        Me.OS15.Name = "OS15"
        Me.OS15.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS15.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS15.RadioButtonGroup = Me.pOS
        Me.OS15.Radius = 4
        Me.OS15.Size = New System.Drawing.Size(80, 90)
        Me.OS15.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS15.TabIndex = 16
        Me.OS15.Tag = "15"
        Me.OS15.Text = "  P"
        Me.OS15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS15.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS15.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS15.UseCompatibleTextRendering = True
        '
        'OS14
        '
        Me.OS14.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS14.BackImage = My.Resources.Resources.OL14
        Me.OS14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS14.Borderwidth = 4
        Me.OS14.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS14.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS14.CheckedColorB = System.Drawing.Color.Lime
        Me.OS14.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS14.CheckedImage = My.Resources.Resources.OL14
        Me.OS14.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS14.ChromeEffect = True
        Me.OS14.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS14.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS14.ClickedColorB = System.Drawing.Color.Gray
        Me.OS14.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS14.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS14.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS14.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS14.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS14.DisabledColorB = System.Drawing.Color.Gray
        Me.OS14.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS14.ForeColor = System.Drawing.Color.White
        Me.OS14.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS14.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS14.HoverColorB = System.Drawing.Color.Lime
        Me.OS14.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS14.Image = Nothing
        Me.OS14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS14.Location = New System.Drawing.Point(522, 95)
        Me.OS14.Name = "OS14"
        Me.OS14.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS14.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS14.RadioButtonGroup = Me.pOS
        Me.OS14.Radius = 4
        Me.OS14.Size = New System.Drawing.Size(80, 90)
        Me.OS14.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS14.TabIndex = 15
        Me.OS14.Tag = "14"
        Me.OS14.Text = "  O"
        Me.OS14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS14.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS14.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS14.UseCompatibleTextRendering = True
        '
        'OS13
        '
        Me.OS13.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS13.BackImage = My.Resources.Resources.OL13
        Me.OS13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS13.Borderwidth = 4
        Me.OS13.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS13.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS13.CheckedColorB = System.Drawing.Color.Lime
        Me.OS13.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS13.CheckedImage = My.Resources.Resources.OL13
        Me.OS13.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS13.ChromeEffect = True
        Me.OS13.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS13.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS13.ClickedColorB = System.Drawing.Color.Gray
        Me.OS13.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS13.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS13.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS13.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS13.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS13.DisabledColorB = System.Drawing.Color.Gray
        Me.OS13.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS13.ForeColor = System.Drawing.Color.White
        Me.OS13.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS13.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS13.HoverColorB = System.Drawing.Color.Lime
        Me.OS13.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS13.Image = Nothing
        Me.OS13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS13.Location = New System.Drawing.Point(436, 95)
        Me.OS13.Name = "OS13"
        Me.OS13.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS13.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS13.RadioButtonGroup = Me.pOS
        Me.OS13.Radius = 4
        Me.OS13.Size = New System.Drawing.Size(80, 90)
        Me.OS13.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS13.TabIndex = 14
        Me.OS13.Tag = "13"
        Me.OS13.Text = "  N"
        Me.OS13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS13.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS13.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS13.UseCompatibleTextRendering = True
        '
        'OS12
        '
        Me.OS12.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS12.BackImage = My.Resources.Resources.OL12
        Me.OS12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS12.Borderwidth = 4
        Me.OS12.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS12.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS12.CheckedColorB = System.Drawing.Color.Lime
        Me.OS12.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS12.CheckedImage = My.Resources.Resources.OL12
        Me.OS12.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS12.ChromeEffect = True
        Me.OS12.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS12.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS12.ClickedColorB = System.Drawing.Color.Gray
        Me.OS12.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS12.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS12.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS12.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS12.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS12.DisabledColorB = System.Drawing.Color.Gray
        Me.OS12.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS12.ForeColor = System.Drawing.Color.White
        Me.OS12.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS12.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS12.HoverColorB = System.Drawing.Color.Lime
        Me.OS12.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS12.Image = Nothing
        Me.OS12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS12.Location = New System.Drawing.Point(350, 95)
        Me.OS12.Name = "OS12"
        Me.OS12.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS12.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS12.RadioButtonGroup = Me.pOS
        Me.OS12.Radius = 4
        Me.OS12.Size = New System.Drawing.Size(80, 90)
        Me.OS12.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS12.TabIndex = 13
        Me.OS12.Tag = "12"
        Me.OS12.Text = "  M"
        Me.OS12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS12.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS12.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS12.UseCompatibleTextRendering = True
        '
        'OS11
        '
        Me.OS11.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS11.BackImage = My.Resources.Resources.OL11
        Me.OS11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS11.Borderwidth = 4
        Me.OS11.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS11.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS11.CheckedColorB = System.Drawing.Color.Lime
        Me.OS11.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS11.CheckedImage = My.Resources.Resources.OL11
        Me.OS11.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS11.ChromeEffect = True
        Me.OS11.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS11.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS11.ClickedColorB = System.Drawing.Color.Gray
        Me.OS11.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS11.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS11.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS11.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS11.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS11.DisabledColorB = System.Drawing.Color.Gray
        Me.OS11.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS11.ForeColor = System.Drawing.Color.White
        Me.OS11.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS11.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS11.HoverColorB = System.Drawing.Color.Lime
        Me.OS11.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS11.Image = Nothing
        Me.OS11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS11.Location = New System.Drawing.Point(264, 99)
        Me.OS11.Name = "OS11"
        Me.OS11.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS11.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS11.RadioButtonGroup = Me.pOS
        Me.OS11.Radius = 4
        Me.OS11.Size = New System.Drawing.Size(80, 90)
        Me.OS11.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS11.TabIndex = 12
        Me.OS11.Tag = "11"
        Me.OS11.Text = "  L"
        Me.OS11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS11.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS11.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS11.UseCompatibleTextRendering = True
        '
        'OS10
        '
        Me.OS10.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS10.BackImage = My.Resources.Resources.OL10
        Me.OS10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS10.Borderwidth = 4
        Me.OS10.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS10.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS10.CheckedColorB = System.Drawing.Color.Lime
        Me.OS10.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS10.CheckedImage = My.Resources.Resources.OL10
        Me.OS10.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS10.ChromeEffect = True
        Me.OS10.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS10.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS10.ClickedColorB = System.Drawing.Color.Gray
        Me.OS10.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS10.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS10.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS10.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS10.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS10.DisabledColorB = System.Drawing.Color.Gray
        Me.OS10.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS10.ForeColor = System.Drawing.Color.White
        Me.OS10.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS10.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS10.HoverColorB = System.Drawing.Color.Lime
        Me.OS10.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS10.Image = Nothing
        Me.OS10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS10.Location = New System.Drawing.Point(178, 95)
        Me.OS10.Name = "OS10"
        Me.OS10.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS10.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS10.RadioButtonGroup = Me.pOS
        Me.OS10.Radius = 4
        Me.OS10.Size = New System.Drawing.Size(80, 90)
        Me.OS10.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS10.TabIndex = 11
        Me.OS10.Tag = "10"
        Me.OS10.Text = "  K"
        Me.OS10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS10.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS10.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS10.UseCompatibleTextRendering = True
        '
        'OS9
        '
        Me.OS9.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS9.BackImage = My.Resources.Resources.OL09
        Me.OS9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS9.Borderwidth = 4
        Me.OS9.Checked = True
        Me.OS9.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS9.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS9.CheckedColorB = System.Drawing.Color.Lime
        Me.OS9.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS9.CheckedImage = My.Resources.Resources.OL09
        Me.OS9.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS9.ChromeEffect = True
        Me.OS9.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS9.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS9.ClickedColorB = System.Drawing.Color.Gray
        Me.OS9.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS9.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS9.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS9.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS9.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS9.DisabledColorB = System.Drawing.Color.Gray
        Me.OS9.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS9.ForeColor = System.Drawing.Color.White
        Me.OS9.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS9.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS9.HoverColorB = System.Drawing.Color.Lime
        Me.OS9.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS9.Image = Nothing
        Me.OS9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS9.Location = New System.Drawing.Point(92, 95)
        Me.OS9.Name = "OS9"
        Me.OS9.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS9.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS9.RadioButtonGroup = Me.pOS
        Me.OS9.Radius = 4
        Me.OS9.Size = New System.Drawing.Size(80, 90)
        Me.OS9.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS9.TabIndex = 10
        Me.OS9.Tag = "9"
        Me.OS9.Text = "  J"
        Me.OS9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS9.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS9.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS9.UseCompatibleTextRendering = True
        '
        'OS7
        '
        Me.OS7.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS7.BackImage = My.Resources.Resources.OL07
        Me.OS7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS7.Borderwidth = 4
        Me.OS7.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS7.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS7.CheckedColorB = System.Drawing.Color.Lime
        Me.OS7.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS7.CheckedImage = My.Resources.Resources.OL07
        Me.OS7.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS7.ChromeEffect = True
        Me.OS7.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS7.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS7.ClickedColorB = System.Drawing.Color.Gray
        Me.OS7.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS7.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS7.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS7.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS7.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS7.DisabledColorB = System.Drawing.Color.Gray
        Me.OS7.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS7.ForeColor = System.Drawing.Color.White
        Me.OS7.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS7.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS7.HoverColorB = System.Drawing.Color.Lime
        Me.OS7.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS7.Image = Nothing
        Me.OS7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS7.Location = New System.Drawing.Point(608, 3)
        Me.OS7.Name = "OS7"
        Me.OS7.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS7.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS7.RadioButtonGroup = Me.pOS
        Me.OS7.Radius = 4
        Me.OS7.Size = New System.Drawing.Size(80, 90)
        Me.OS7.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS7.TabIndex = 8
        Me.OS7.Tag = "7"
        Me.OS7.Text = "  H"
        Me.OS7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS7.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS7.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS7.UseCompatibleTextRendering = True
        '
        'OS6
        '
        Me.OS6.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS6.BackImage = My.Resources.Resources.OL06
        Me.OS6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS6.Borderwidth = 4
        Me.OS6.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS6.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS6.CheckedColorB = System.Drawing.Color.Lime
        Me.OS6.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS6.CheckedImage = My.Resources.Resources.OL06
        Me.OS6.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS6.ChromeEffect = True
        Me.OS6.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS6.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS6.ClickedColorB = System.Drawing.Color.Gray
        Me.OS6.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS6.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS6.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS6.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS6.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS6.DisabledColorB = System.Drawing.Color.Gray
        Me.OS6.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS6.ForeColor = System.Drawing.Color.White
        Me.OS6.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS6.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS6.HoverColorB = System.Drawing.Color.Lime
        Me.OS6.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS6.Image = Nothing
        Me.OS6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS6.Location = New System.Drawing.Point(522, 3)
        Me.OS6.Name = "OS6"
        Me.OS6.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS6.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS6.RadioButtonGroup = Me.pOS
        Me.OS6.Radius = 4
        Me.OS6.Size = New System.Drawing.Size(80, 90)
        Me.OS6.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS6.TabIndex = 7
        Me.OS6.Tag = "6"
        Me.OS6.Text = "  G"
        Me.OS6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS6.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS6.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS6.UseCompatibleTextRendering = True
        '
        'OS5
        '
        Me.OS5.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS5.BackImage = My.Resources.Resources.OL05
        Me.OS5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS5.Borderwidth = 4
        Me.OS5.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS5.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS5.CheckedColorB = System.Drawing.Color.Lime
        Me.OS5.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS5.CheckedImage = My.Resources.Resources.OL05
        Me.OS5.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS5.ChromeEffect = True
        Me.OS5.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS5.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS5.ClickedColorB = System.Drawing.Color.Gray
        Me.OS5.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS5.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS5.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS5.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS5.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS5.DisabledColorB = System.Drawing.Color.Gray
        Me.OS5.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS5.ForeColor = System.Drawing.Color.White
        Me.OS5.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS5.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS5.HoverColorB = System.Drawing.Color.Lime
        Me.OS5.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS5.Image = Nothing
        Me.OS5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS5.Location = New System.Drawing.Point(436, 3)
        Me.OS5.Name = "OS5"
        Me.OS5.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS5.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS5.RadioButtonGroup = Me.pOS
        Me.OS5.Radius = 4
        Me.OS5.Size = New System.Drawing.Size(80, 90)
        Me.OS5.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS5.TabIndex = 6
        Me.OS5.Tag = "5"
        Me.OS5.Text = "  F"
        Me.OS5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS5.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS5.UseCompatibleTextRendering = True
        '
        'OS4
        '
        Me.OS4.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS4.BackImage = My.Resources.Resources.OL04
        Me.OS4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS4.Borderwidth = 4
        Me.OS4.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS4.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS4.CheckedColorB = System.Drawing.Color.Lime
        Me.OS4.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS4.CheckedImage = My.Resources.Resources.OL04
        Me.OS4.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS4.ChromeEffect = True
        Me.OS4.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS4.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS4.ClickedColorB = System.Drawing.Color.Gray
        Me.OS4.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS4.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS4.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS4.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS4.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS4.DisabledColorB = System.Drawing.Color.Gray
        Me.OS4.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS4.ForeColor = System.Drawing.Color.White
        Me.OS4.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS4.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS4.HoverColorB = System.Drawing.Color.Lime
        Me.OS4.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS4.Image = Nothing
        Me.OS4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS4.Location = New System.Drawing.Point(350, 3)
        Me.OS4.Name = "OS4"
        Me.OS4.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS4.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS4.RadioButtonGroup = Me.pOS
        Me.OS4.Radius = 4
        Me.OS4.Size = New System.Drawing.Size(80, 90)
        Me.OS4.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS4.TabIndex = 5
        Me.OS4.Tag = "4"
        Me.OS4.Text = "  E"
        Me.OS4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS4.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS4.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS4.UseCompatibleTextRendering = True
        '
        'OS3
        '
        Me.OS3.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS3.BackImage = My.Resources.Resources.OL03
        Me.OS3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS3.Borderwidth = 4
        Me.OS3.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS3.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS3.CheckedColorB = System.Drawing.Color.Lime
        Me.OS3.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS3.CheckedImage = My.Resources.Resources.OL03
        Me.OS3.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS3.ChromeEffect = True
        Me.OS3.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS3.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS3.ClickedColorB = System.Drawing.Color.Gray
        Me.OS3.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS3.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS3.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS3.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS3.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS3.DisabledColorB = System.Drawing.Color.Gray
        Me.OS3.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS3.ForeColor = System.Drawing.Color.White
        Me.OS3.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS3.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS3.HoverColorB = System.Drawing.Color.Lime
        Me.OS3.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS3.Image = Nothing
        Me.OS3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS3.Location = New System.Drawing.Point(264, 3)
        Me.OS3.Name = "OS3"
        Me.OS3.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS3.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS3.RadioButtonGroup = Me.pOS
        Me.OS3.Radius = 4
        Me.OS3.Size = New System.Drawing.Size(80, 90)
        Me.OS3.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS3.TabIndex = 4
        Me.OS3.Tag = "3"
        Me.OS3.Text = "  D"
        Me.OS3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS3.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS3.UseCompatibleTextRendering = True
        '
        'OS2
        '
        Me.OS2.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS2.BackImage = My.Resources.Resources.OL02
        Me.OS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS2.Borderwidth = 4
        Me.OS2.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS2.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS2.CheckedColorB = System.Drawing.Color.Lime
        Me.OS2.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS2.CheckedImage = My.Resources.Resources.OL02
        Me.OS2.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS2.ChromeEffect = True
        Me.OS2.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS2.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS2.ClickedColorB = System.Drawing.Color.Gray
        Me.OS2.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS2.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS2.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS2.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS2.DisabledColorB = System.Drawing.Color.Gray
        Me.OS2.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS2.ForeColor = System.Drawing.Color.White
        Me.OS2.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS2.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS2.HoverColorB = System.Drawing.Color.Lime
        Me.OS2.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS2.Image = Nothing
        Me.OS2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS2.Location = New System.Drawing.Point(178, 3)
        Me.OS2.Name = "OS2"
        Me.OS2.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS2.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS2.RadioButtonGroup = Me.pOS
        Me.OS2.Radius = 4
        Me.OS2.Size = New System.Drawing.Size(80, 90)
        Me.OS2.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS2.TabIndex = 3
        Me.OS2.Tag = "2"
        Me.OS2.Text = "  C"
        Me.OS2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS2.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS2.UseCompatibleTextRendering = True
        '
        'OS1
        '
        Me.OS1.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS1.BackImage = My.Resources.Resources.OL01
        Me.OS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS1.Borderwidth = 4
        Me.OS1.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS1.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS1.CheckedColorB = System.Drawing.Color.Lime
        Me.OS1.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS1.CheckedImage = My.Resources.Resources.OL01
        Me.OS1.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS1.ChromeEffect = True
        Me.OS1.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS1.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS1.ClickedColorB = System.Drawing.Color.Gray
        Me.OS1.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS1.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS1.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS1.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS1.DisabledColorB = System.Drawing.Color.Gray
        Me.OS1.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS1.ForeColor = System.Drawing.Color.White
        Me.OS1.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS1.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS1.HoverColorB = System.Drawing.Color.Lime
        Me.OS1.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS1.Image = Nothing
        Me.OS1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS1.Location = New System.Drawing.Point(92, 3)
        Me.OS1.Name = "OS1"
        Me.OS1.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS1.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS1.RadioButtonGroup = Me.pOS
        Me.OS1.Radius = 4
        Me.OS1.Size = New System.Drawing.Size(80, 90)
        Me.OS1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS1.TabIndex = 2
        Me.OS1.Tag = "1"
        Me.OS1.Text = "  B"
        Me.OS1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS1.UseCompatibleTextRendering = True
        '
        'OS0
        '
        Me.OS0.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS0.BackImage = My.Resources.Resources.OL00
        Me.OS0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS0.Borderwidth = 4
        Me.OS0.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS0.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS0.CheckedColorB = System.Drawing.Color.Lime
        Me.OS0.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS0.CheckedImage = My.Resources.Resources.OL00
        Me.OS0.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS0.ChromeEffect = True
        Me.OS0.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS0.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS0.ClickedColorB = System.Drawing.Color.Gray
        Me.OS0.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS0.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS0.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS0.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS0.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS0.DisabledColorB = System.Drawing.Color.Gray
        Me.OS0.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS0.ForeColor = System.Drawing.Color.White
        Me.OS0.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS0.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS0.HoverColorB = System.Drawing.Color.Lime
        Me.OS0.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS0.Image = Nothing
        Me.OS0.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS0.Location = New System.Drawing.Point(6, 3)
        Me.OS0.Name = "OS0"
        Me.OS0.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS0.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS0.RadioButtonGroup = Me.pOS
        Me.OS0.Radius = 4
        Me.OS0.Size = New System.Drawing.Size(80, 90)
        Me.OS0.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS0.TabIndex = 1
        Me.OS0.Tag = "0"
        Me.OS0.Text = "  A"
        Me.OS0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS0.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS0.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS0.UseCompatibleTextRendering = True
        '
        'OS8
        '
        Me.OS8.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OS8.BackImage = My.Resources.Resources.OL08
        Me.OS8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OS8.Borderwidth = 4
        Me.OS8.CheckedBorderColor = System.Drawing.Color.Black
        Me.OS8.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS8.CheckedColorB = System.Drawing.Color.Lime
        Me.OS8.CheckedForeColor = System.Drawing.Color.Yellow
        Me.OS8.CheckedImage = My.Resources.Resources.OL08
        Me.OS8.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS8.ChromeEffect = True
        Me.OS8.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS8.ClickedColorA = System.Drawing.Color.Yellow
        Me.OS8.ClickedColorB = System.Drawing.Color.Gray
        Me.OS8.ClickedForeColor = System.Drawing.Color.Blue
        Me.OS8.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.OS8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OS8.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OS8.DisabledBorderColor = System.Drawing.Color.Black
        Me.OS8.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OS8.DisabledColorB = System.Drawing.Color.Gray
        Me.OS8.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.OS8.ForeColor = System.Drawing.Color.White
        Me.OS8.HoverBorderColor = System.Drawing.Color.Yellow
        Me.OS8.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OS8.HoverColorB = System.Drawing.Color.Lime
        Me.OS8.HoverForeColor = System.Drawing.Color.Yellow
        Me.OS8.Image = Nothing
        Me.OS8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OS8.Location = New System.Drawing.Point(6, 95)
        Me.OS8.Name = "OS8"
        Me.OS8.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OS8.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.OS8.RadioButtonGroup = Me.pOS
        Me.OS8.Radius = 4
        Me.OS8.Size = New System.Drawing.Size(80, 90)
        Me.OS8.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.OS8.TabIndex = 9
        Me.OS8.Tag = "8"
        Me.OS8.Text = "  I"
        Me.OS8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OS8.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.OS8.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.OS8.UseCompatibleTextRendering = True
        '
        'pFC
        '
        Me.pFC.BackColor = System.Drawing.Color.Transparent
        Me.pFC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pFC.Controls.Add(Me.FC15)
        Me.pFC.Controls.Add(Me.FC14)
        Me.pFC.Controls.Add(Me.FC13)
        Me.pFC.Controls.Add(Me.FC12)
        Me.pFC.Controls.Add(Me.FC11)
        Me.pFC.Controls.Add(Me.FC10)
        Me.pFC.Controls.Add(Me.FC9)
        Me.pFC.Controls.Add(Me.FC8)
        Me.pFC.Controls.Add(Me.FC7)
        Me.pFC.Controls.Add(Me.FC6)
        Me.pFC.Controls.Add(Me.FC5)
        Me.pFC.Controls.Add(Me.FC4)
        Me.pFC.Controls.Add(Me.FC3)
        Me.pFC.Controls.Add(Me.FC2)
        Me.pFC.Controls.Add(Me.FC1)
        Me.pFC.Controls.Add(Me.FC0)
        Me.pFC.Location = New System.Drawing.Point(47, 364)
        Me.pFC.Name = "pFC"
        Me.pFC.Size = New System.Drawing.Size(729, 40)
        Me.pFC.TabIndex = 16
        '
        'FC15
        '
        Me.FC15.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC15.BackImage = Nothing
        Me.FC15.Borderwidth = 4
        Me.FC15.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC15.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC15.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC15.CheckedColorB = System.Drawing.Color.White
        Me.FC15.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC15.CheckedImage = Nothing
        Me.FC15.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC15.ChromeEffect = True
        Me.FC15.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC15.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC15.ClickedColorB = System.Drawing.Color.Gray
        Me.FC15.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC15.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC15.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC15.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC15.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC15.DisabledColorB = System.Drawing.Color.Gray
        Me.FC15.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC15.ForeColor = System.Drawing.Color.White
        Me.FC15.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC15.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC15.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC15.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC15.Image = Nothing
        Me.FC15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC15.Location = New System.Drawing.Point(680, 5)
        Me.FC15.Name = "FC15"
        Me.FC15.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC15.NormalColorB = System.Drawing.Color.White
        Me.FC15.RadioButtonGroup = Me.pFC
        Me.FC15.Radius = 4
        Me.FC15.Size = New System.Drawing.Size(40, 24)
        Me.FC15.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC15.TabIndex = 0
        Me.FC15.Tag = "15"
        Me.FC15.Text = "0F"
        Me.FC15.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC15.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC15, "White (15)")
        Me.FC15.UseCompatibleTextRendering = True
        '
        'FC14
        '
        Me.FC14.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC14.BackImage = Nothing
        Me.FC14.Borderwidth = 4
        Me.FC14.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC14.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC14.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FC14.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC14.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC14.CheckedImage = Nothing
        Me.FC14.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC14.ChromeEffect = True
        Me.FC14.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC14.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC14.ClickedColorB = System.Drawing.Color.Gray
        Me.FC14.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC14.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC14.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC14.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC14.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC14.DisabledColorB = System.Drawing.Color.Gray
        Me.FC14.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC14.ForeColor = System.Drawing.Color.White
        Me.FC14.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC14.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC14.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC14.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC14.Image = Nothing
        Me.FC14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC14.Location = New System.Drawing.Point(635, 5)
        Me.FC14.Name = "FC14"
        Me.FC14.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FC14.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC14.RadioButtonGroup = Me.pFC
        Me.FC14.Radius = 4
        Me.FC14.Size = New System.Drawing.Size(40, 24)
        Me.FC14.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC14.TabIndex = 0
        Me.FC14.Tag = "14"
        Me.FC14.Text = "0E"
        Me.FC14.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC14.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC14, "Yellow (14)")
        Me.FC14.UseCompatibleTextRendering = True
        '
        'FC13
        '
        Me.FC13.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC13.BackImage = Nothing
        Me.FC13.Borderwidth = 4
        Me.FC13.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC13.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC13.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC13.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC13.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC13.CheckedImage = Nothing
        Me.FC13.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC13.ChromeEffect = True
        Me.FC13.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC13.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC13.ClickedColorB = System.Drawing.Color.Gray
        Me.FC13.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC13.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC13.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC13.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC13.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC13.DisabledColorB = System.Drawing.Color.Gray
        Me.FC13.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC13.ForeColor = System.Drawing.Color.White
        Me.FC13.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC13.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC13.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC13.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC13.Image = Nothing
        Me.FC13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC13.Location = New System.Drawing.Point(590, 5)
        Me.FC13.Name = "FC13"
        Me.FC13.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC13.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC13.RadioButtonGroup = Me.pFC
        Me.FC13.Radius = 4
        Me.FC13.Size = New System.Drawing.Size(40, 24)
        Me.FC13.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC13.TabIndex = 0
        Me.FC13.Tag = "13"
        Me.FC13.Text = "0D"
        Me.FC13.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC13.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC13, "Magenta (13)")
        Me.FC13.UseCompatibleTextRendering = True
        '
        'FC12
        '
        Me.FC12.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC12.BackImage = Nothing
        Me.FC12.Borderwidth = 4
        Me.FC12.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC12.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC12.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FC12.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC12.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC12.CheckedImage = Nothing
        Me.FC12.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC12.ChromeEffect = True
        Me.FC12.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC12.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC12.ClickedColorB = System.Drawing.Color.Gray
        Me.FC12.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC12.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC12.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC12.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC12.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC12.DisabledColorB = System.Drawing.Color.Gray
        Me.FC12.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC12.ForeColor = System.Drawing.Color.White
        Me.FC12.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC12.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC12.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC12.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC12.Image = Nothing
        Me.FC12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC12.Location = New System.Drawing.Point(545, 5)
        Me.FC12.Name = "FC12"
        Me.FC12.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FC12.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC12.RadioButtonGroup = Me.pFC
        Me.FC12.Radius = 4
        Me.FC12.Size = New System.Drawing.Size(40, 24)
        Me.FC12.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC12.TabIndex = 0
        Me.FC12.Tag = "12"
        Me.FC12.Text = "0C"
        Me.FC12.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC12.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC12, "Red (12)")
        Me.FC12.UseCompatibleTextRendering = True
        '
        'FC11
        '
        Me.FC11.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC11.BackImage = Nothing
        Me.FC11.Borderwidth = 4
        Me.FC11.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC11.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC11.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC11.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC11.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC11.CheckedImage = Nothing
        Me.FC11.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC11.ChromeEffect = True
        Me.FC11.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC11.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC11.ClickedColorB = System.Drawing.Color.Gray
        Me.FC11.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC11.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC11.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC11.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC11.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC11.DisabledColorB = System.Drawing.Color.Gray
        Me.FC11.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC11.ForeColor = System.Drawing.Color.White
        Me.FC11.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC11.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC11.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC11.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC11.Image = Nothing
        Me.FC11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC11.Location = New System.Drawing.Point(500, 5)
        Me.FC11.Name = "FC11"
        Me.FC11.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC11.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC11.RadioButtonGroup = Me.pFC
        Me.FC11.Radius = 4
        Me.FC11.Size = New System.Drawing.Size(40, 24)
        Me.FC11.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC11.TabIndex = 0
        Me.FC11.Tag = "11"
        Me.FC11.Text = "0B"
        Me.FC11.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC11.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC11, "Cyan (11)")
        Me.FC11.UseCompatibleTextRendering = True
        '
        'FC10
        '
        Me.FC10.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC10.BackImage = Nothing
        Me.FC10.Borderwidth = 4
        Me.FC10.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC10.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC10.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FC10.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC10.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC10.CheckedImage = Nothing
        Me.FC10.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC10.ChromeEffect = True
        Me.FC10.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC10.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC10.ClickedColorB = System.Drawing.Color.Gray
        Me.FC10.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC10.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC10.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC10.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC10.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC10.DisabledColorB = System.Drawing.Color.Gray
        Me.FC10.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC10.ForeColor = System.Drawing.Color.White
        Me.FC10.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC10.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC10.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC10.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC10.Image = Nothing
        Me.FC10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC10.Location = New System.Drawing.Point(455, 5)
        Me.FC10.Name = "FC10"
        Me.FC10.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FC10.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC10.RadioButtonGroup = Me.pFC
        Me.FC10.Radius = 4
        Me.FC10.Size = New System.Drawing.Size(40, 24)
        Me.FC10.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC10.TabIndex = 0
        Me.FC10.Tag = "10"
        Me.FC10.Text = "0A"
        Me.FC10.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC10.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC10, "Green (10)")
        Me.FC10.UseCompatibleTextRendering = True
        '
        'FC9
        '
        Me.FC9.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC9.BackImage = Nothing
        Me.FC9.Borderwidth = 4
        Me.FC9.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC9.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC9.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC9.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC9.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC9.CheckedImage = Nothing
        Me.FC9.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC9.ChromeEffect = True
        Me.FC9.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC9.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC9.ClickedColorB = System.Drawing.Color.Gray
        Me.FC9.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC9.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC9.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC9.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC9.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC9.DisabledColorB = System.Drawing.Color.Gray
        Me.FC9.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC9.ForeColor = System.Drawing.Color.White
        Me.FC9.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC9.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC9.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC9.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC9.Image = Nothing
        Me.FC9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC9.Location = New System.Drawing.Point(410, 5)
        Me.FC9.Name = "FC9"
        Me.FC9.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC9.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC9.RadioButtonGroup = Me.pFC
        Me.FC9.Radius = 4
        Me.FC9.Size = New System.Drawing.Size(40, 24)
        Me.FC9.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC9.TabIndex = 0
        Me.FC9.Tag = "9"
        Me.FC9.Text = "09"
        Me.FC9.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC9.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC9, "Blue (9)")
        Me.FC9.UseCompatibleTextRendering = True
        '
        'FC8
        '
        Me.FC8.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC8.BackImage = Nothing
        Me.FC8.Borderwidth = 4
        Me.FC8.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC8.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC8.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FC8.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC8.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC8.CheckedImage = Nothing
        Me.FC8.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC8.ChromeEffect = True
        Me.FC8.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC8.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC8.ClickedColorB = System.Drawing.Color.Gray
        Me.FC8.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC8.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC8.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC8.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC8.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC8.DisabledColorB = System.Drawing.Color.Gray
        Me.FC8.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC8.ForeColor = System.Drawing.Color.White
        Me.FC8.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC8.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC8.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC8.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC8.Image = Nothing
        Me.FC8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC8.Location = New System.Drawing.Point(365, 5)
        Me.FC8.Name = "FC8"
        Me.FC8.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FC8.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.FC8.RadioButtonGroup = Me.pFC
        Me.FC8.Radius = 4
        Me.FC8.Size = New System.Drawing.Size(40, 24)
        Me.FC8.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC8.TabIndex = 0
        Me.FC8.Tag = "8"
        Me.FC8.Text = "08"
        Me.FC8.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC8.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC8, "Dark Gray (8)")
        Me.FC8.UseCompatibleTextRendering = True
        '
        'FC7
        '
        Me.FC7.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC7.BackImage = Nothing
        Me.FC7.Borderwidth = 4
        Me.FC7.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC7.Checked = True
        Me.FC7.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC7.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC7.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.FC7.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC7.CheckedImage = Nothing
        Me.FC7.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC7.ChromeEffect = True
        Me.FC7.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC7.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC7.ClickedColorB = System.Drawing.Color.Gray
        Me.FC7.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC7.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC7.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC7.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC7.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC7.DisabledColorB = System.Drawing.Color.Gray
        Me.FC7.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC7.ForeColor = System.Drawing.Color.White
        Me.FC7.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC7.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC7.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC7.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC7.Image = Nothing
        Me.FC7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC7.Location = New System.Drawing.Point(320, 5)
        Me.FC7.Name = "FC7"
        Me.FC7.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC7.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.FC7.RadioButtonGroup = Me.pFC
        Me.FC7.Radius = 4
        Me.FC7.Size = New System.Drawing.Size(40, 24)
        Me.FC7.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC7.TabIndex = 0
        Me.FC7.Tag = "7"
        Me.FC7.Text = "07"
        Me.FC7.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC7.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC7, "Gray (7)")
        Me.FC7.UseCompatibleTextRendering = True
        '
        'FC6
        '
        Me.FC6.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC6.BackImage = Nothing
        Me.FC6.Borderwidth = 4
        Me.FC6.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC6.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC6.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC6.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC6.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC6.CheckedImage = Nothing
        Me.FC6.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC6.ChromeEffect = True
        Me.FC6.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC6.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC6.ClickedColorB = System.Drawing.Color.Gray
        Me.FC6.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC6.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC6.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC6.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC6.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC6.DisabledColorB = System.Drawing.Color.Gray
        Me.FC6.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC6.ForeColor = System.Drawing.Color.White
        Me.FC6.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC6.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC6.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC6.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC6.Image = Nothing
        Me.FC6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC6.Location = New System.Drawing.Point(275, 5)
        Me.FC6.Name = "FC6"
        Me.FC6.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC6.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC6.RadioButtonGroup = Me.pFC
        Me.FC6.Radius = 4
        Me.FC6.Size = New System.Drawing.Size(40, 24)
        Me.FC6.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC6.TabIndex = 0
        Me.FC6.Tag = "6"
        Me.FC6.Text = "06"
        Me.FC6.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC6.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC6, "Brown (6)")
        Me.FC6.UseCompatibleTextRendering = True
        '
        'FC5
        '
        Me.FC5.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC5.BackImage = Nothing
        Me.FC5.Borderwidth = 4
        Me.FC5.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC5.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC5.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC5.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.FC5.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC5.CheckedImage = Nothing
        Me.FC5.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC5.ChromeEffect = True
        Me.FC5.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC5.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC5.ClickedColorB = System.Drawing.Color.Gray
        Me.FC5.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC5.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC5.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC5.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC5.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC5.DisabledColorB = System.Drawing.Color.Gray
        Me.FC5.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC5.ForeColor = System.Drawing.Color.White
        Me.FC5.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC5.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC5.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC5.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC5.Image = Nothing
        Me.FC5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC5.Location = New System.Drawing.Point(230, 5)
        Me.FC5.Name = "FC5"
        Me.FC5.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC5.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.FC5.RadioButtonGroup = Me.pFC
        Me.FC5.Radius = 4
        Me.FC5.Size = New System.Drawing.Size(40, 24)
        Me.FC5.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC5.TabIndex = 0
        Me.FC5.Tag = "5"
        Me.FC5.Text = "05"
        Me.FC5.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC5, "Dark Magenta (5)")
        Me.FC5.UseCompatibleTextRendering = True
        '
        'FC4
        '
        Me.FC4.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC4.BackImage = Nothing
        Me.FC4.Borderwidth = 4
        Me.FC4.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC4.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC4.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC4.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC4.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC4.CheckedImage = Nothing
        Me.FC4.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC4.ChromeEffect = True
        Me.FC4.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC4.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC4.ClickedColorB = System.Drawing.Color.Gray
        Me.FC4.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC4.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC4.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC4.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC4.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC4.DisabledColorB = System.Drawing.Color.Gray
        Me.FC4.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC4.ForeColor = System.Drawing.Color.White
        Me.FC4.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC4.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC4.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC4.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC4.Image = Nothing
        Me.FC4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC4.Location = New System.Drawing.Point(185, 5)
        Me.FC4.Name = "FC4"
        Me.FC4.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC4.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC4.RadioButtonGroup = Me.pFC
        Me.FC4.Radius = 4
        Me.FC4.Size = New System.Drawing.Size(40, 24)
        Me.FC4.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC4.TabIndex = 0
        Me.FC4.Tag = "4"
        Me.FC4.Text = "04"
        Me.FC4.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC4.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC4, "Dark Red (4)")
        Me.FC4.UseCompatibleTextRendering = True
        '
        'FC3
        '
        Me.FC3.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC3.BackImage = Nothing
        Me.FC3.Borderwidth = 4
        Me.FC3.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC3.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC3.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC3.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.FC3.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC3.CheckedImage = Nothing
        Me.FC3.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC3.ChromeEffect = True
        Me.FC3.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC3.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC3.ClickedColorB = System.Drawing.Color.Gray
        Me.FC3.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC3.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC3.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC3.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC3.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC3.DisabledColorB = System.Drawing.Color.Gray
        Me.FC3.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC3.ForeColor = System.Drawing.Color.White
        Me.FC3.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC3.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC3.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC3.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC3.Image = Nothing
        Me.FC3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC3.Location = New System.Drawing.Point(140, 5)
        Me.FC3.Name = "FC3"
        Me.FC3.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC3.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.FC3.RadioButtonGroup = Me.pFC
        Me.FC3.Radius = 4
        Me.FC3.Size = New System.Drawing.Size(40, 24)
        Me.FC3.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC3.TabIndex = 0
        Me.FC3.Tag = "3"
        Me.FC3.Text = "03"
        Me.FC3.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC3, "Dark Cyan (3)")
        Me.FC3.UseCompatibleTextRendering = True
        '
        'FC2
        '
        Me.FC2.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC2.BackImage = Nothing
        Me.FC2.Borderwidth = 4
        Me.FC2.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC2.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC2.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC2.CheckedColorB = System.Drawing.Color.Green
        Me.FC2.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC2.CheckedImage = Nothing
        Me.FC2.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC2.ChromeEffect = True
        Me.FC2.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC2.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC2.ClickedColorB = System.Drawing.Color.Gray
        Me.FC2.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC2.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC2.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC2.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC2.DisabledColorB = System.Drawing.Color.Gray
        Me.FC2.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC2.ForeColor = System.Drawing.Color.White
        Me.FC2.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC2.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC2.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC2.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC2.Image = Nothing
        Me.FC2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC2.Location = New System.Drawing.Point(95, 5)
        Me.FC2.Name = "FC2"
        Me.FC2.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC2.NormalColorB = System.Drawing.Color.Green
        Me.FC2.RadioButtonGroup = Me.pFC
        Me.FC2.Radius = 4
        Me.FC2.Size = New System.Drawing.Size(40, 24)
        Me.FC2.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC2.TabIndex = 0
        Me.FC2.Tag = "2"
        Me.FC2.Text = "02"
        Me.FC2.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC2, "Dark Green (2)")
        Me.FC2.UseCompatibleTextRendering = True
        '
        'FC1
        '
        Me.FC1.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC1.BackImage = Nothing
        Me.FC1.Borderwidth = 4
        Me.FC1.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC1.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC1.CheckedColorA = System.Drawing.Color.Navy
        Me.FC1.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FC1.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC1.CheckedImage = Nothing
        Me.FC1.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC1.ChromeEffect = True
        Me.FC1.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC1.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC1.ClickedColorB = System.Drawing.Color.Gray
        Me.FC1.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC1.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC1.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC1.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC1.DisabledColorB = System.Drawing.Color.Gray
        Me.FC1.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC1.ForeColor = System.Drawing.Color.White
        Me.FC1.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC1.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC1.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC1.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC1.Image = Nothing
        Me.FC1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC1.Location = New System.Drawing.Point(50, 5)
        Me.FC1.Name = "FC1"
        Me.FC1.NormalColorA = System.Drawing.Color.Navy
        Me.FC1.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FC1.RadioButtonGroup = Me.pFC
        Me.FC1.Radius = 4
        Me.FC1.Size = New System.Drawing.Size(40, 24)
        Me.FC1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC1.TabIndex = 0
        Me.FC1.Tag = "1"
        Me.FC1.Text = "01"
        Me.FC1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC1, "Dark Blue (1)")
        Me.FC1.UseCompatibleTextRendering = True
        '
        'FC0
        '
        Me.FC0.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FC0.BackImage = Nothing
        Me.FC0.Borderwidth = 4
        Me.FC0.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.FC0.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.FC0.CheckedColorA = System.Drawing.Color.Black
        Me.FC0.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC0.CheckedForeColor = System.Drawing.Color.Yellow
        Me.FC0.CheckedImage = Nothing
        Me.FC0.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC0.ChromeEffect = True
        Me.FC0.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FC0.ClickedColorA = System.Drawing.Color.Yellow
        Me.FC0.ClickedColorB = System.Drawing.Color.Gray
        Me.FC0.ClickedForeColor = System.Drawing.Color.Blue
        Me.FC0.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.FC0.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FC0.DisabledBorderColor = System.Drawing.Color.Black
        Me.FC0.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC0.DisabledColorB = System.Drawing.Color.Gray
        Me.FC0.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.FC0.ForeColor = System.Drawing.Color.White
        Me.FC0.HoverBorderColor = System.Drawing.Color.Yellow
        Me.FC0.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.FC0.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FC0.HoverForeColor = System.Drawing.Color.Yellow
        Me.FC0.Image = Nothing
        Me.FC0.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FC0.Location = New System.Drawing.Point(5, 5)
        Me.FC0.Name = "FC0"
        Me.FC0.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FC0.NormalColorB = System.Drawing.Color.Black
        Me.FC0.RadioButtonGroup = Me.pFC
        Me.FC0.Radius = 4
        Me.FC0.Size = New System.Drawing.Size(40, 24)
        Me.FC0.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.FC0.TabIndex = 0
        Me.FC0.Tag = "0"
        Me.FC0.Text = "00"
        Me.FC0.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.FC0.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.FC0, "Black (0)")
        Me.FC0.UseCompatibleTextRendering = True
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Instant Help"
        '
        'BC7
        '
        Me.BC7.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BC7.BackImage = Nothing
        Me.BC7.Borderwidth = 4
        Me.BC7.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.BC7.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.BC7.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC7.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.BC7.CheckedForeColor = System.Drawing.Color.Yellow
        Me.BC7.CheckedImage = Nothing
        Me.BC7.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC7.ChromeEffect = True
        Me.BC7.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC7.ClickedColorA = System.Drawing.Color.Yellow
        Me.BC7.ClickedColorB = System.Drawing.Color.Gray
        Me.BC7.ClickedForeColor = System.Drawing.Color.Blue
        Me.BC7.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.BC7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BC7.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BC7.DisabledBorderColor = System.Drawing.Color.Black
        Me.BC7.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC7.DisabledColorB = System.Drawing.Color.Gray
        Me.BC7.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.BC7.ForeColor = System.Drawing.Color.White
        Me.BC7.HoverBorderColor = System.Drawing.Color.Yellow
        Me.BC7.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BC7.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BC7.HoverForeColor = System.Drawing.Color.Yellow
        Me.BC7.Image = Nothing
        Me.BC7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC7.Location = New System.Drawing.Point(327, 5)
        Me.BC7.Name = "BC7"
        Me.BC7.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC7.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.BC7.RadioButtonGroup = Me.pBC
        Me.BC7.Radius = 4
        Me.BC7.Size = New System.Drawing.Size(40, 24)
        Me.BC7.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.BC7.TabIndex = 0
        Me.BC7.Tag = "7"
        Me.BC7.Text = "07"
        Me.BC7.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.BC7.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.BC7, "Gray (7)")
        Me.BC7.UseCompatibleTextRendering = True
        '
        'pBC
        '
        Me.pBC.BackColor = System.Drawing.Color.Transparent
        Me.pBC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pBC.Controls.Add(Me.BC7)
        Me.pBC.Controls.Add(Me.BC6)
        Me.pBC.Controls.Add(Me.BC5)
        Me.pBC.Controls.Add(Me.BC4)
        Me.pBC.Controls.Add(Me.BC3)
        Me.pBC.Controls.Add(Me.BC2)
        Me.pBC.Controls.Add(Me.BC1)
        Me.pBC.Controls.Add(Me.BC0)
        Me.pBC.Location = New System.Drawing.Point(47, 427)
        Me.pBC.Name = "pBC"
        Me.pBC.Size = New System.Drawing.Size(382, 40)
        Me.pBC.TabIndex = 17
        '
        'BC6
        '
        Me.BC6.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BC6.BackImage = Nothing
        Me.BC6.Borderwidth = 4
        Me.BC6.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.BC6.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.BC6.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC6.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC6.CheckedForeColor = System.Drawing.Color.Yellow
        Me.BC6.CheckedImage = Nothing
        Me.BC6.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC6.ChromeEffect = True
        Me.BC6.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC6.ClickedColorA = System.Drawing.Color.Yellow
        Me.BC6.ClickedColorB = System.Drawing.Color.Gray
        Me.BC6.ClickedForeColor = System.Drawing.Color.Blue
        Me.BC6.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.BC6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BC6.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BC6.DisabledBorderColor = System.Drawing.Color.Black
        Me.BC6.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC6.DisabledColorB = System.Drawing.Color.Gray
        Me.BC6.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.BC6.ForeColor = System.Drawing.Color.White
        Me.BC6.HoverBorderColor = System.Drawing.Color.Yellow
        Me.BC6.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BC6.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BC6.HoverForeColor = System.Drawing.Color.Yellow
        Me.BC6.Image = Nothing
        Me.BC6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC6.Location = New System.Drawing.Point(281, 5)
        Me.BC6.Name = "BC6"
        Me.BC6.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC6.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC6.RadioButtonGroup = Me.pBC
        Me.BC6.Radius = 4
        Me.BC6.Size = New System.Drawing.Size(40, 24)
        Me.BC6.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.BC6.TabIndex = 0
        Me.BC6.Tag = "6"
        Me.BC6.Text = "06"
        Me.BC6.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.BC6.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.BC6, "Brown (6)")
        Me.BC6.UseCompatibleTextRendering = True
        '
        'BC5
        '
        Me.BC5.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BC5.BackImage = Nothing
        Me.BC5.Borderwidth = 4
        Me.BC5.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.BC5.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.BC5.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC5.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.BC5.CheckedForeColor = System.Drawing.Color.Yellow
        Me.BC5.CheckedImage = Nothing
        Me.BC5.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC5.ChromeEffect = True
        Me.BC5.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC5.ClickedColorA = System.Drawing.Color.Yellow
        Me.BC5.ClickedColorB = System.Drawing.Color.Gray
        Me.BC5.ClickedForeColor = System.Drawing.Color.Blue
        Me.BC5.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.BC5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BC5.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BC5.DisabledBorderColor = System.Drawing.Color.Black
        Me.BC5.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC5.DisabledColorB = System.Drawing.Color.Gray
        Me.BC5.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.BC5.ForeColor = System.Drawing.Color.White
        Me.BC5.HoverBorderColor = System.Drawing.Color.Yellow
        Me.BC5.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BC5.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BC5.HoverForeColor = System.Drawing.Color.Yellow
        Me.BC5.Image = Nothing
        Me.BC5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC5.Location = New System.Drawing.Point(235, 5)
        Me.BC5.Name = "BC5"
        Me.BC5.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC5.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.BC5.RadioButtonGroup = Me.pBC
        Me.BC5.Radius = 4
        Me.BC5.Size = New System.Drawing.Size(40, 24)
        Me.BC5.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.BC5.TabIndex = 0
        Me.BC5.Tag = "5"
        Me.BC5.Text = "05"
        Me.BC5.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.BC5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.BC5, "Dark Magenta (5)")
        Me.BC5.UseCompatibleTextRendering = True
        '
        'BC4
        '
        Me.BC4.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BC4.BackImage = Nothing
        Me.BC4.Borderwidth = 4
        Me.BC4.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.BC4.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.BC4.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC4.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC4.CheckedForeColor = System.Drawing.Color.Yellow
        Me.BC4.CheckedImage = Nothing
        Me.BC4.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC4.ChromeEffect = True
        Me.BC4.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC4.ClickedColorA = System.Drawing.Color.Yellow
        Me.BC4.ClickedColorB = System.Drawing.Color.Gray
        Me.BC4.ClickedForeColor = System.Drawing.Color.Blue
        Me.BC4.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.BC4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BC4.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BC4.DisabledBorderColor = System.Drawing.Color.Black
        Me.BC4.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC4.DisabledColorB = System.Drawing.Color.Gray
        Me.BC4.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.BC4.ForeColor = System.Drawing.Color.White
        Me.BC4.HoverBorderColor = System.Drawing.Color.Yellow
        Me.BC4.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BC4.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BC4.HoverForeColor = System.Drawing.Color.Yellow
        Me.BC4.Image = Nothing
        Me.BC4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC4.Location = New System.Drawing.Point(189, 5)
        Me.BC4.Name = "BC4"
        Me.BC4.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC4.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC4.RadioButtonGroup = Me.pBC
        Me.BC4.Radius = 4
        Me.BC4.Size = New System.Drawing.Size(40, 24)
        Me.BC4.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.BC4.TabIndex = 0
        Me.BC4.Tag = "4"
        Me.BC4.Text = "04"
        Me.BC4.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.BC4.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.BC4, "Dark Red (4)")
        Me.BC4.UseCompatibleTextRendering = True
        '
        'BC3
        '
        Me.BC3.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BC3.BackImage = Nothing
        Me.BC3.Borderwidth = 4
        Me.BC3.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.BC3.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.BC3.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC3.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.BC3.CheckedForeColor = System.Drawing.Color.Yellow
        Me.BC3.CheckedImage = Nothing
        Me.BC3.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC3.ChromeEffect = True
        Me.BC3.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC3.ClickedColorA = System.Drawing.Color.Yellow
        Me.BC3.ClickedColorB = System.Drawing.Color.Gray
        Me.BC3.ClickedForeColor = System.Drawing.Color.Blue
        Me.BC3.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.BC3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BC3.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BC3.DisabledBorderColor = System.Drawing.Color.Black
        Me.BC3.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC3.DisabledColorB = System.Drawing.Color.Gray
        Me.BC3.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.BC3.ForeColor = System.Drawing.Color.White
        Me.BC3.HoverBorderColor = System.Drawing.Color.Yellow
        Me.BC3.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BC3.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BC3.HoverForeColor = System.Drawing.Color.Yellow
        Me.BC3.Image = Nothing
        Me.BC3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC3.Location = New System.Drawing.Point(143, 5)
        Me.BC3.Name = "BC3"
        Me.BC3.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC3.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.BC3.RadioButtonGroup = Me.pBC
        Me.BC3.Radius = 4
        Me.BC3.Size = New System.Drawing.Size(40, 24)
        Me.BC3.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.BC3.TabIndex = 0
        Me.BC3.Tag = "3"
        Me.BC3.Text = "03"
        Me.BC3.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.BC3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.BC3, "Dark Cyan (3)")
        Me.BC3.UseCompatibleTextRendering = True
        '
        'BC2
        '
        Me.BC2.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BC2.BackImage = Nothing
        Me.BC2.Borderwidth = 4
        Me.BC2.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.BC2.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.BC2.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC2.CheckedColorB = System.Drawing.Color.Green
        Me.BC2.CheckedForeColor = System.Drawing.Color.Yellow
        Me.BC2.CheckedImage = Nothing
        Me.BC2.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC2.ChromeEffect = True
        Me.BC2.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC2.ClickedColorA = System.Drawing.Color.Yellow
        Me.BC2.ClickedColorB = System.Drawing.Color.Gray
        Me.BC2.ClickedForeColor = System.Drawing.Color.Blue
        Me.BC2.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.BC2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BC2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BC2.DisabledBorderColor = System.Drawing.Color.Black
        Me.BC2.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC2.DisabledColorB = System.Drawing.Color.Gray
        Me.BC2.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.BC2.ForeColor = System.Drawing.Color.White
        Me.BC2.HoverBorderColor = System.Drawing.Color.Yellow
        Me.BC2.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BC2.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BC2.HoverForeColor = System.Drawing.Color.Yellow
        Me.BC2.Image = Nothing
        Me.BC2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC2.Location = New System.Drawing.Point(97, 5)
        Me.BC2.Name = "BC2"
        Me.BC2.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC2.NormalColorB = System.Drawing.Color.Green
        Me.BC2.RadioButtonGroup = Me.pBC
        Me.BC2.Radius = 4
        Me.BC2.Size = New System.Drawing.Size(40, 24)
        Me.BC2.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.BC2.TabIndex = 0
        Me.BC2.Tag = "2"
        Me.BC2.Text = "02"
        Me.BC2.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.BC2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.BC2, "Dark Green (2)")
        Me.BC2.UseCompatibleTextRendering = True
        '
        'BC1
        '
        Me.BC1.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BC1.BackImage = Nothing
        Me.BC1.Borderwidth = 4
        Me.BC1.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.BC1.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.BC1.CheckedColorA = System.Drawing.Color.Navy
        Me.BC1.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BC1.CheckedForeColor = System.Drawing.Color.Yellow
        Me.BC1.CheckedImage = Nothing
        Me.BC1.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC1.ChromeEffect = True
        Me.BC1.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC1.ClickedColorA = System.Drawing.Color.Yellow
        Me.BC1.ClickedColorB = System.Drawing.Color.Gray
        Me.BC1.ClickedForeColor = System.Drawing.Color.Blue
        Me.BC1.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.BC1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BC1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BC1.DisabledBorderColor = System.Drawing.Color.Black
        Me.BC1.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC1.DisabledColorB = System.Drawing.Color.Gray
        Me.BC1.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.BC1.ForeColor = System.Drawing.Color.White
        Me.BC1.HoverBorderColor = System.Drawing.Color.Yellow
        Me.BC1.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BC1.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BC1.HoverForeColor = System.Drawing.Color.Yellow
        Me.BC1.Image = Nothing
        Me.BC1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC1.Location = New System.Drawing.Point(51, 5)
        Me.BC1.Name = "BC1"
        Me.BC1.NormalColorA = System.Drawing.Color.Navy
        Me.BC1.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BC1.RadioButtonGroup = Me.pBC
        Me.BC1.Radius = 4
        Me.BC1.Size = New System.Drawing.Size(40, 24)
        Me.BC1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.BC1.TabIndex = 0
        Me.BC1.Tag = "1"
        Me.BC1.Text = "01"
        Me.BC1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.BC1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.BC1, "Dark Blue (1)")
        Me.BC1.UseCompatibleTextRendering = True
        '
        'BC0
        '
        Me.BC0.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BC0.BackImage = Nothing
        Me.BC0.Borderwidth = 4
        Me.BC0.ButtonStyle = PellaVik.SpecialButton.ButtonStyles.Rectangle
        Me.BC0.Checked = True
        Me.BC0.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.BC0.CheckedColorA = System.Drawing.Color.Black
        Me.BC0.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC0.CheckedForeColor = System.Drawing.Color.Yellow
        Me.BC0.CheckedImage = Nothing
        Me.BC0.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC0.ChromeEffect = True
        Me.BC0.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BC0.ClickedColorA = System.Drawing.Color.Yellow
        Me.BC0.ClickedColorB = System.Drawing.Color.Gray
        Me.BC0.ClickedForeColor = System.Drawing.Color.Blue
        Me.BC0.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.BC0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BC0.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BC0.DisabledBorderColor = System.Drawing.Color.Black
        Me.BC0.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC0.DisabledColorB = System.Drawing.Color.Gray
        Me.BC0.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.BC0.ForeColor = System.Drawing.Color.White
        Me.BC0.HoverBorderColor = System.Drawing.Color.Yellow
        Me.BC0.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BC0.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BC0.HoverForeColor = System.Drawing.Color.Yellow
        Me.BC0.Image = Nothing
        Me.BC0.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BC0.Location = New System.Drawing.Point(5, 5)
        Me.BC0.Name = "BC0"
        Me.BC0.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BC0.NormalColorB = System.Drawing.Color.Black
        Me.BC0.RadioButtonGroup = Me.pBC
        Me.BC0.Radius = 4
        Me.BC0.Size = New System.Drawing.Size(40, 24)
        Me.BC0.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.BC0.TabIndex = 0
        Me.BC0.Tag = "0"
        Me.BC0.Text = "00"
        Me.BC0.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.BC0.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.BC0, "Black (0)")
        Me.BC0.UseCompatibleTextRendering = True
        '
        'hideCC
        '
        Me.hideCC.BackColor = System.Drawing.Color.Black
        Me.hideCC.BackgroundImage = My.Resources.Resources.unchecked
        Me.hideCC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.hideCC.BackImage = Nothing
        Me.hideCC.Borderwidth = 2
        Me.hideCC.Checked = True
        Me.hideCC.CheckedBorderColor = System.Drawing.Color.Black
        Me.hideCC.CheckedColorA = System.Drawing.Color.Transparent
        Me.hideCC.CheckedColorB = System.Drawing.Color.Transparent
        Me.hideCC.CheckedForeColor = System.Drawing.Color.Yellow
        Me.hideCC.CheckedImage = My.Resources.Resources.checked
        Me.hideCC.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.hideCC.ClickedColorA = System.Drawing.Color.Yellow
        Me.hideCC.ClickedColorB = System.Drawing.Color.Gray
        Me.hideCC.ClickedForeColor = System.Drawing.Color.Blue
        Me.hideCC.ControlStyle = PellaVik.SpecialButton.eControlStyle.CheckBox
        Me.hideCC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hideCC.DialogResult = System.Windows.Forms.DialogResult.None
        Me.hideCC.DisabledBorderColor = System.Drawing.Color.Black
        Me.hideCC.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.hideCC.DisabledColorB = System.Drawing.Color.Gray
        Me.hideCC.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.hideCC.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hideCC.ForeColor = System.Drawing.Color.White
        Me.hideCC.GradientStyle = PellaVik.SpecialButton.GradientStyles.None
        Me.hideCC.HoverBorderColor = System.Drawing.Color.Black
        Me.hideCC.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.hideCC.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.hideCC.HoverForeColor = System.Drawing.Color.Yellow
        Me.hideCC.Image = My.Resources.Resources.unchecked
        Me.hideCC.Location = New System.Drawing.Point(638, 433)
        Me.hideCC.Name = "hideCC"
        Me.hideCC.NormalColorA = System.Drawing.Color.Transparent
        Me.hideCC.NormalColorB = System.Drawing.Color.Transparent
        Me.hideCC.RadioButtonGroup = Nothing
        Me.hideCC.Radius = 4
        Me.hideCC.Size = New System.Drawing.Size(154, 32)
        Me.hideCC.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.hideCC.TabIndex = 18
        Me.hideCC.Text = "  Hide Control Chars"
        Me.hideCC.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.hideCC.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.hideCC, "Hide Control Characters in Preview")
        Me.hideCC.UseCompatibleTextRendering = True
        '
        'r80x25
        '
        Me.r80x25.BackColor = System.Drawing.Color.Black
        Me.r80x25.BackImage = Nothing
        Me.r80x25.Checked = True
        Me.r80x25.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.r80x25.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x25.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x25.CheckedForeColor = System.Drawing.Color.White
        Me.r80x25.CheckedImage = Nothing
        Me.r80x25.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x25.ClickedColorA = System.Drawing.Color.Yellow
        Me.r80x25.ClickedColorB = System.Drawing.Color.Gray
        Me.r80x25.ClickedForeColor = System.Drawing.Color.Blue
        Me.r80x25.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.r80x25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.r80x25.DialogResult = System.Windows.Forms.DialogResult.None
        Me.r80x25.DisabledBorderColor = System.Drawing.Color.Black
        Me.r80x25.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.r80x25.DisabledColorB = System.Drawing.Color.Gray
        Me.r80x25.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.r80x25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r80x25.ForeColor = System.Drawing.Color.White
        Me.r80x25.HoverBorderColor = System.Drawing.Color.Yellow
        Me.r80x25.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x25.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x25.HoverForeColor = System.Drawing.Color.Yellow
        Me.r80x25.Image = Nothing
        Me.r80x25.Location = New System.Drawing.Point(5, 5)
        Me.r80x25.Name = "r80x25"
        Me.r80x25.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.r80x25.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.r80x25.RadioButtonGroup = Me.pMode
        Me.r80x25.Size = New System.Drawing.Size(80, 30)
        Me.r80x25.TabIndex = 0
        Me.r80x25.Tag = "25"
        Me.r80x25.Text = "80x25"
        Me.r80x25.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        Me.ToolTip1.SetToolTip(Me.r80x25, "Display Mode 80x25")
        '
        'pMode
        '
        Me.pMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMode.Controls.Add(Me.r80x50)
        Me.pMode.Controls.Add(Me.r80x25)
        Me.pMode.Location = New System.Drawing.Point(444, 427)
        Me.pMode.Name = "pMode"
        Me.pMode.Size = New System.Drawing.Size(182, 40)
        Me.pMode.TabIndex = 22
        '
        'r80x50
        '
        Me.r80x50.BackColor = System.Drawing.Color.Black
        Me.r80x50.BackImage = Nothing
        Me.r80x50.CheckedBorderColor = System.Drawing.Color.Yellow
        Me.r80x50.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x50.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x50.CheckedForeColor = System.Drawing.Color.White
        Me.r80x50.CheckedImage = Nothing
        Me.r80x50.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x50.ClickedColorA = System.Drawing.Color.Yellow
        Me.r80x50.ClickedColorB = System.Drawing.Color.Gray
        Me.r80x50.ClickedForeColor = System.Drawing.Color.Blue
        Me.r80x50.ControlStyle = PellaVik.SpecialButton.eControlStyle.RadioButton
        Me.r80x50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.r80x50.DialogResult = System.Windows.Forms.DialogResult.None
        Me.r80x50.DisabledBorderColor = System.Drawing.Color.Black
        Me.r80x50.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.r80x50.DisabledColorB = System.Drawing.Color.Gray
        Me.r80x50.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.r80x50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r80x50.ForeColor = System.Drawing.Color.White
        Me.r80x50.HoverBorderColor = System.Drawing.Color.Yellow
        Me.r80x50.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x50.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.r80x50.HoverForeColor = System.Drawing.Color.Yellow
        Me.r80x50.Image = Nothing
        Me.r80x50.Location = New System.Drawing.Point(91, 5)
        Me.r80x50.Name = "r80x50"
        Me.r80x50.NormalColorA = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.r80x50.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.r80x50.RadioButtonGroup = Me.pMode
        Me.r80x50.Size = New System.Drawing.Size(79, 30)
        Me.r80x50.TabIndex = 0
        Me.r80x50.Tag = "50"
        Me.r80x50.Text = "80x50"
        Me.r80x50.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        Me.ToolTip1.SetToolTip(Me.r80x50, "Display Mode 80x50")
        '
        'rFnt
        '
        Me.rFnt.Appearance = System.Windows.Forms.Appearance.Button
        Me.rFnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rFnt.Checked = True
        Me.rFnt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rFnt.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.rFnt.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rFnt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rFnt.ForeColor = System.Drawing.Color.White
        Me.rFnt.Location = New System.Drawing.Point(5, 5)
        Me.rFnt.Margin = New System.Windows.Forms.Padding(0)
        Me.rFnt.Name = "rFnt"
        Me.rFnt.Size = New System.Drawing.Size(40, 24)
        Me.rFnt.TabIndex = 0
        Me.rFnt.TabStop = True
        Me.rFnt.Tag = "f"
        Me.rFnt.Text = "Font"
        Me.rFnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rFnt, "Show Font Set in Preview")
        Me.rFnt.UseVisualStyleBackColor = False
        '
        'rTxt
        '
        Me.rTxt.Appearance = System.Windows.Forms.Appearance.Button
        Me.rTxt.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rTxt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rTxt.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.rTxt.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rTxt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rTxt.ForeColor = System.Drawing.Color.White
        Me.rTxt.Location = New System.Drawing.Point(45, 5)
        Me.rTxt.Margin = New System.Windows.Forms.Padding(0)
        Me.rTxt.Name = "rTxt"
        Me.rTxt.Size = New System.Drawing.Size(40, 24)
        Me.rTxt.TabIndex = 1
        Me.rTxt.Tag = "t"
        Me.rTxt.Text = "Text"
        Me.rTxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rTxt, "Show Custom Text as Preview")
        Me.rTxt.UseVisualStyleBackColor = False
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.Black
        Me.btnReset.BackgroundImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnReset.BackImage = Nothing
        Me.btnReset.Borderwidth = 2
        Me.btnReset.CheckedBorderColor = System.Drawing.Color.Black
        Me.btnReset.CheckedColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnReset.CheckedColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnReset.CheckedForeColor = System.Drawing.Color.Yellow
        Me.btnReset.CheckedImage = Nothing
        Me.btnReset.CheckedImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReset.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnReset.ClickedColorA = System.Drawing.Color.Yellow
        Me.btnReset.ClickedColorB = System.Drawing.Color.Gray
        Me.btnReset.ClickedForeColor = System.Drawing.Color.Blue
        Me.btnReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReset.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnReset.DisabledBorderColor = System.Drawing.Color.Black
        Me.btnReset.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnReset.DisabledColorB = System.Drawing.Color.Gray
        Me.btnReset.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ForeColor = System.Drawing.Color.White
        Me.btnReset.HoverBorderColor = System.Drawing.Color.Black
        Me.btnReset.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnReset.HoverColorB = System.Drawing.Color.Gray
        Me.btnReset.HoverForeColor = System.Drawing.Color.Yellow
        Me.btnReset.Image = Nothing
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReset.Location = New System.Drawing.Point(323, 586)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnReset.NormalColorA = System.Drawing.Color.Silver
        Me.btnReset.NormalColorB = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnReset.RadioButtonGroup = Nothing
        Me.btnReset.Radius = 12
        Me.btnReset.Size = New System.Drawing.Size(72, 42)
        Me.btnReset.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.btnReset.TabIndex = 28
        Me.btnReset.Text = "&Reset"
        Me.btnReset.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnReset.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.btnReset, "Reset to Default Settings")
        Me.btnReset.UseCompatibleTextRendering = True
        '
        'AskConfirmation
        '
        Me.AskConfirmation.BackColor = System.Drawing.Color.Black
        Me.AskConfirmation.BackgroundImage = My.Resources.Resources.unchecked
        Me.AskConfirmation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AskConfirmation.BackImage = Nothing
        Me.AskConfirmation.Borderwidth = 2
        Me.AskConfirmation.Checked = True
        Me.AskConfirmation.CheckedBorderColor = System.Drawing.Color.Black
        Me.AskConfirmation.CheckedColorA = System.Drawing.Color.Transparent
        Me.AskConfirmation.CheckedColorB = System.Drawing.Color.Transparent
        Me.AskConfirmation.CheckedForeColor = System.Drawing.Color.Yellow
        Me.AskConfirmation.CheckedImage = My.Resources.Resources.checked
        Me.AskConfirmation.ClickedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AskConfirmation.ClickedColorA = System.Drawing.Color.Yellow
        Me.AskConfirmation.ClickedColorB = System.Drawing.Color.Gray
        Me.AskConfirmation.ClickedForeColor = System.Drawing.Color.Blue
        Me.AskConfirmation.ControlStyle = PellaVik.SpecialButton.eControlStyle.CheckBox
        Me.AskConfirmation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AskConfirmation.DialogResult = System.Windows.Forms.DialogResult.None
        Me.AskConfirmation.DisabledBorderColor = System.Drawing.Color.Black
        Me.AskConfirmation.DisabledColorA = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AskConfirmation.DisabledColorB = System.Drawing.Color.Gray
        Me.AskConfirmation.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.AskConfirmation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AskConfirmation.ForeColor = System.Drawing.Color.White
        Me.AskConfirmation.GradientStyle = PellaVik.SpecialButton.GradientStyles.None
        Me.AskConfirmation.HoverBorderColor = System.Drawing.Color.Black
        Me.AskConfirmation.HoverColorA = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.AskConfirmation.HoverColorB = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AskConfirmation.HoverForeColor = System.Drawing.Color.Yellow
        Me.AskConfirmation.Image = My.Resources.Resources.unchecked
        Me.AskConfirmation.Location = New System.Drawing.Point(48, 533)
        Me.AskConfirmation.Name = "AskConfirmation"
        Me.AskConfirmation.NormalColorA = System.Drawing.Color.Transparent
        Me.AskConfirmation.NormalColorB = System.Drawing.Color.Transparent
        Me.AskConfirmation.RadioButtonGroup = Nothing
        Me.AskConfirmation.Radius = 4
        Me.AskConfirmation.Size = New System.Drawing.Size(154, 32)
        Me.AskConfirmation.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.AskConfirmation.TabIndex = 29
        Me.AskConfirmation.Text = "     Ask for Confirmations"
        Me.AskConfirmation.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.AskConfirmation.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ToolTip1.SetToolTip(Me.AskConfirmation, "Confirm Removal and Clearing of Fonts List")
        Me.AskConfirmation.UseCompatibleTextRendering = True
        '
        'lblOutline
        '
        Me.lblOutline.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOutline.ForeColor = System.Drawing.Color.Yellow
        Me.lblOutline.Location = New System.Drawing.Point(48, 28)
        Me.lblOutline.Name = "lblOutline"
        Me.lblOutline.Size = New System.Drawing.Size(97, 20)
        Me.lblOutline.TabIndex = 19
        Me.lblOutline.Text = "Outline Style"
        Me.lblOutline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFC
        '
        Me.lblFC.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFC.ForeColor = System.Drawing.Color.Yellow
        Me.lblFC.Location = New System.Drawing.Point(50, 344)
        Me.lblFC.Name = "lblFC"
        Me.lblFC.Size = New System.Drawing.Size(59, 20)
        Me.lblFC.TabIndex = 20
        Me.lblFC.Text = "ForeColor"
        Me.lblFC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBC
        '
        Me.lblBC.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBC.ForeColor = System.Drawing.Color.Yellow
        Me.lblBC.Location = New System.Drawing.Point(50, 407)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(60, 20)
        Me.lblBC.TabIndex = 21
        Me.lblBC.Text = "BackColor"
        Me.lblBC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMode
        '
        Me.lblMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMode.ForeColor = System.Drawing.Color.Yellow
        Me.lblMode.Location = New System.Drawing.Point(450, 407)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(80, 20)
        Me.lblMode.TabIndex = 23
        Me.lblMode.Text = "Display Mode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pText
        '
        Me.pText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pText.Controls.Add(Me.txtText)
        Me.pText.Controls.Add(Me.rTxt)
        Me.pText.Controls.Add(Me.rFnt)
        Me.pText.Location = New System.Drawing.Point(48, 491)
        Me.pText.Name = "pText"
        Me.pText.Size = New System.Drawing.Size(298, 40)
        Me.pText.TabIndex = 24
        '
        'txtText
        '
        Me.txtText.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText.Enabled = False
        Me.txtText.Location = New System.Drawing.Point(95, 6)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(178, 20)
        Me.txtText.TabIndex = 2
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblText.ForeColor = System.Drawing.Color.Yellow
        Me.lblText.Location = New System.Drawing.Point(50, 472)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(72, 20)
        Me.lblText.TabIndex = 25
        Me.lblText.Text = "Preview Text"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'lblSettings
        '
        Me.lblSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSettings.ForeColor = System.Drawing.Color.White
        Me.lblSettings.Location = New System.Drawing.Point(287, 9)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(301, 35)
        Me.lblSettings.TabIndex = 26
        Me.lblSettings.Text = "T o o l   S e t t i n g s"
        '
        'pExists
        '
        Me.pExists.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pExists.Controls.Add(Me.lblExists)
        Me.pExists.Controls.Add(Me.rExistsRen)
        Me.pExists.Controls.Add(Me.rExistsSkip)
        Me.pExists.Controls.Add(Me.rExistsOver)
        Me.pExists.Controls.Add(Me.rExistsAsk)
        Me.pExists.Controls.Add(Me.rExistsDupe)
        Me.pExists.Location = New System.Drawing.Point(423, 479)
        Me.pExists.Name = "pExists"
        Me.pExists.Size = New System.Drawing.Size(395, 152)
        Me.pExists.TabIndex = 27
        '
        'lblExists
        '
        Me.lblExists.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExists.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblExists.Location = New System.Drawing.Point(3, 6)
        Me.lblExists.Name = "lblExists"
        Me.lblExists.Size = New System.Drawing.Size(387, 18)
        Me.lblExists.TabIndex = 28
        Me.lblExists.Text = "Add Fonts. If font with same name already exists in collection:"
        '
        'rExistsRen
        '
        Me.rExistsRen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rExistsRen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rExistsRen.ForeColor = System.Drawing.Color.Silver
        Me.rExistsRen.Location = New System.Drawing.Point(3, 128)
        Me.rExistsRen.Name = "rExistsRen"
        Me.rExistsRen.Size = New System.Drawing.Size(251, 20)
        Me.rExistsRen.TabIndex = 4
        Me.rExistsRen.Tag = "r"
        Me.rExistsRen.Text = "Auto-Rename Duplicate"
        Me.rExistsRen.UseVisualStyleBackColor = True
        '
        'rExistsSkip
        '
        Me.rExistsSkip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rExistsSkip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rExistsSkip.ForeColor = System.Drawing.Color.Silver
        Me.rExistsSkip.Location = New System.Drawing.Point(3, 103)
        Me.rExistsSkip.Name = "rExistsSkip"
        Me.rExistsSkip.Size = New System.Drawing.Size(236, 20)
        Me.rExistsSkip.TabIndex = 3
        Me.rExistsSkip.Tag = "s"
        Me.rExistsSkip.Text = "Always Skip Duplicate"
        Me.rExistsSkip.UseVisualStyleBackColor = True
        '
        'rExistsOver
        '
        Me.rExistsOver.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rExistsOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rExistsOver.ForeColor = System.Drawing.Color.Silver
        Me.rExistsOver.Location = New System.Drawing.Point(3, 78)
        Me.rExistsOver.Name = "rExistsOver"
        Me.rExistsOver.Size = New System.Drawing.Size(258, 20)
        Me.rExistsOver.TabIndex = 2
        Me.rExistsOver.Tag = "o"
        Me.rExistsOver.Text = "Always Overwrite Existing"
        Me.rExistsOver.UseVisualStyleBackColor = True
        '
        'rExistsAsk
        '
        Me.rExistsAsk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rExistsAsk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rExistsAsk.ForeColor = System.Drawing.Color.Silver
        Me.rExistsAsk.Location = New System.Drawing.Point(3, 53)
        Me.rExistsAsk.Name = "rExistsAsk"
        Me.rExistsAsk.Size = New System.Drawing.Size(275, 20)
        Me.rExistsAsk.TabIndex = 1
        Me.rExistsAsk.Tag = "a"
        Me.rExistsAsk.Text = "Always Ask What to Do"
        Me.rExistsAsk.UseVisualStyleBackColor = True
        '
        'rExistsDupe
        '
        Me.rExistsDupe.Checked = True
        Me.rExistsDupe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rExistsDupe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rExistsDupe.ForeColor = System.Drawing.Color.White
        Me.rExistsDupe.Location = New System.Drawing.Point(3, 29)
        Me.rExistsDupe.Name = "rExistsDupe"
        Me.rExistsDupe.Size = New System.Drawing.Size(282, 20)
        Me.rExistsDupe.TabIndex = 0
        Me.rExistsDupe.TabStop = True
        Me.rExistsDupe.Tag = "d"
        Me.rExistsDupe.Text = "Import Duplicate Automatically"
        Me.rExistsDupe.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(830, 650)
        Me.Controls.Add(Me.AskConfirmation)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.pExists)
        Me.Controls.Add(Me.pMode)
        Me.Controls.Add(Me.lblSettings)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.pText)
        Me.Controls.Add(Me.lblBC)
        Me.Controls.Add(Me.lblFC)
        Me.Controls.Add(Me.lblOutline)
        Me.Controls.Add(Me.hideCC)
        Me.Controls.Add(Me.pBC)
        Me.Controls.Add(Me.pFC)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.pOS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FENVALIN Tool Settings"
        Me.pOS.ResumeLayout(False)
        Me.pFC.ResumeLayout(False)
        Me.pBC.ResumeLayout(False)
        Me.pMode.ResumeLayout(False)
        Me.pText.ResumeLayout(False)
        Me.pText.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pExists.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
