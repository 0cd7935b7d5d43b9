Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ucF = New System.Windows.Forms.CheckBox()
        Me.lblcolF = New System.Windows.Forms.CheckBox()
        Me.lblcolE = New System.Windows.Forms.CheckBox()
        Me.ucE = New System.Windows.Forms.CheckBox()
        Me.ucD = New System.Windows.Forms.CheckBox()
        Me.lblcolD = New System.Windows.Forms.CheckBox()
        Me.lblcolC = New System.Windows.Forms.CheckBox()
        Me.ucC = New System.Windows.Forms.CheckBox()
        Me.ucB = New System.Windows.Forms.CheckBox()
        Me.lblcolB = New System.Windows.Forms.CheckBox()
        Me.lblcol0A = New System.Windows.Forms.CheckBox()
        Me.ucA = New System.Windows.Forms.CheckBox()
        Me.uc9 = New System.Windows.Forms.CheckBox()
        Me.lblcol9 = New System.Windows.Forms.CheckBox()
        Me.lblcol8 = New System.Windows.Forms.CheckBox()
        Me.uc8 = New System.Windows.Forms.CheckBox()
        Me.uc7 = New System.Windows.Forms.CheckBox()
        Me.lblcol7 = New System.Windows.Forms.CheckBox()
        Me.lblcol6 = New System.Windows.Forms.CheckBox()
        Me.uc6 = New System.Windows.Forms.CheckBox()
        Me.uc5 = New System.Windows.Forms.CheckBox()
        Me.lblcol5 = New System.Windows.Forms.CheckBox()
        Me.lblcol4 = New System.Windows.Forms.CheckBox()
        Me.uc4 = New System.Windows.Forms.CheckBox()
        Me.uc3 = New System.Windows.Forms.CheckBox()
        Me.lblcol3 = New System.Windows.Forms.CheckBox()
        Me.lblcol2 = New System.Windows.Forms.CheckBox()
        Me.uc2 = New System.Windows.Forms.CheckBox()
        Me.uc1 = New System.Windows.Forms.CheckBox()
        Me.lblcol1 = New System.Windows.Forms.CheckBox()
        Me.lblcol0 = New System.Windows.Forms.CheckBox()
        Me.uc0 = New System.Windows.Forms.CheckBox()
        Me.c126 = New System.Windows.Forms.CheckBox()
        Me.c125 = New System.Windows.Forms.CheckBox()
        Me.c124 = New System.Windows.Forms.CheckBox()
        Me.c123 = New System.Windows.Forms.CheckBox()
        Me.c96 = New System.Windows.Forms.CheckBox()
        Me.c95 = New System.Windows.Forms.CheckBox()
        Me.c94 = New System.Windows.Forms.CheckBox()
        Me.c93 = New System.Windows.Forms.CheckBox()
        Me.c92 = New System.Windows.Forms.CheckBox()
        Me.c91 = New System.Windows.Forms.CheckBox()
        Me.c64 = New System.Windows.Forms.CheckBox()
        Me.c63 = New System.Windows.Forms.CheckBox()
        Me.c62 = New System.Windows.Forms.CheckBox()
        Me.c61 = New System.Windows.Forms.CheckBox()
        Me.c60 = New System.Windows.Forms.CheckBox()
        Me.c59 = New System.Windows.Forms.CheckBox()
        Me.c58 = New System.Windows.Forms.CheckBox()
        Me.c57 = New System.Windows.Forms.CheckBox()
        Me.c56 = New System.Windows.Forms.CheckBox()
        Me.c55 = New System.Windows.Forms.CheckBox()
        Me.c54 = New System.Windows.Forms.CheckBox()
        Me.c53 = New System.Windows.Forms.CheckBox()
        Me.c52 = New System.Windows.Forms.CheckBox()
        Me.c51 = New System.Windows.Forms.CheckBox()
        Me.c50 = New System.Windows.Forms.CheckBox()
        Me.c49 = New System.Windows.Forms.CheckBox()
        Me.c48 = New System.Windows.Forms.CheckBox()
        Me.c47 = New System.Windows.Forms.CheckBox()
        Me.c46 = New System.Windows.Forms.CheckBox()
        Me.c45 = New System.Windows.Forms.CheckBox()
        Me.c44 = New System.Windows.Forms.CheckBox()
        Me.c43 = New System.Windows.Forms.CheckBox()
        Me.c42 = New System.Windows.Forms.CheckBox()
        Me.c41 = New System.Windows.Forms.CheckBox()
        Me.c40 = New System.Windows.Forms.CheckBox()
        Me.c39 = New System.Windows.Forms.CheckBox()
        Me.c38 = New System.Windows.Forms.CheckBox()
        Me.c37 = New System.Windows.Forms.CheckBox()
        Me.c34 = New System.Windows.Forms.CheckBox()
        Me.c36 = New System.Windows.Forms.CheckBox()
        Me.c35 = New System.Windows.Forms.CheckBox()
        Me.c33 = New System.Windows.Forms.CheckBox()
        Me.btnMinimizeForm = New System.Windows.Forms.Button()
        Me.btnCloseForm = New System.Windows.Forms.Button()
        Me.pPreview = New System.Windows.Forms.Panel()
        Me.preview = New System.Windows.Forms.PictureBox()
        Me.pCols1 = New System.Windows.Forms.Panel()
        Me.pchrs2 = New System.Windows.Forms.Panel()
        Me.c122 = New System.Windows.Forms.CheckBox()
        Me.c121 = New System.Windows.Forms.CheckBox()
        Me.c120 = New System.Windows.Forms.CheckBox()
        Me.c119 = New System.Windows.Forms.CheckBox()
        Me.c118 = New System.Windows.Forms.CheckBox()
        Me.c117 = New System.Windows.Forms.CheckBox()
        Me.c116 = New System.Windows.Forms.CheckBox()
        Me.c115 = New System.Windows.Forms.CheckBox()
        Me.c114 = New System.Windows.Forms.CheckBox()
        Me.c113 = New System.Windows.Forms.CheckBox()
        Me.c112 = New System.Windows.Forms.CheckBox()
        Me.c111 = New System.Windows.Forms.CheckBox()
        Me.c110 = New System.Windows.Forms.CheckBox()
        Me.c109 = New System.Windows.Forms.CheckBox()
        Me.c108 = New System.Windows.Forms.CheckBox()
        Me.c107 = New System.Windows.Forms.CheckBox()
        Me.c106 = New System.Windows.Forms.CheckBox()
        Me.c105 = New System.Windows.Forms.CheckBox()
        Me.c104 = New System.Windows.Forms.CheckBox()
        Me.c103 = New System.Windows.Forms.CheckBox()
        Me.c102 = New System.Windows.Forms.CheckBox()
        Me.c101 = New System.Windows.Forms.CheckBox()
        Me.c100 = New System.Windows.Forms.CheckBox()
        Me.c99 = New System.Windows.Forms.CheckBox()
        Me.c98 = New System.Windows.Forms.CheckBox()
        Me.c97 = New System.Windows.Forms.CheckBox()
        Me.c90 = New System.Windows.Forms.CheckBox()
        Me.c89 = New System.Windows.Forms.CheckBox()
        Me.c88 = New System.Windows.Forms.CheckBox()
        Me.c87 = New System.Windows.Forms.CheckBox()
        Me.c86 = New System.Windows.Forms.CheckBox()
        Me.c85 = New System.Windows.Forms.CheckBox()
        Me.c84 = New System.Windows.Forms.CheckBox()
        Me.c81 = New System.Windows.Forms.CheckBox()
        Me.c83 = New System.Windows.Forms.CheckBox()
        Me.c82 = New System.Windows.Forms.CheckBox()
        Me.c80 = New System.Windows.Forms.CheckBox()
        Me.pchrs1 = New System.Windows.Forms.Panel()
        Me.c79 = New System.Windows.Forms.CheckBox()
        Me.c78 = New System.Windows.Forms.CheckBox()
        Me.c77 = New System.Windows.Forms.CheckBox()
        Me.c76 = New System.Windows.Forms.CheckBox()
        Me.c75 = New System.Windows.Forms.CheckBox()
        Me.c74 = New System.Windows.Forms.CheckBox()
        Me.c73 = New System.Windows.Forms.CheckBox()
        Me.c72 = New System.Windows.Forms.CheckBox()
        Me.c71 = New System.Windows.Forms.CheckBox()
        Me.c70 = New System.Windows.Forms.CheckBox()
        Me.c69 = New System.Windows.Forms.CheckBox()
        Me.c68 = New System.Windows.Forms.CheckBox()
        Me.c67 = New System.Windows.Forms.CheckBox()
        Me.c66 = New System.Windows.Forms.CheckBox()
        Me.c65 = New System.Windows.Forms.CheckBox()
        Me.selExport = New System.Windows.Forms.ComboBox()
        Me.lblExport = New System.Windows.Forms.Label()
        Me.lblCnt = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ExportFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnSysTools = New System.Windows.Forms.Button()
        Me.btnAbout = New PellaVik.SpecialButton()
        Me.btnClear = New PellaVik.SpecialButton()
        Me.btnSett = New PellaVik.SpecialButton()
        Me.btnDel = New PellaVik.SpecialButton()
        Me.btnAdd = New PellaVik.SpecialButton()
        Me.btnSave = New PellaVik.SpecialButton()
        Me.btnDown = New PellaVik.SpecialButton()
        Me.btnUp = New PellaVik.SpecialButton()
        Me.btnExport = New PellaVik.SpecialButton()
        Me.btnQuit = New PellaVik.SpecialButton()
        Me.grdFonts = New PellaVik.MyGrid()
        Me.Num = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TitleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.UsedCharsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FENVALINFontBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pPreview.SuspendLayout()
        CType(Me.preview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCols1.SuspendLayout()
        Me.pchrs2.SuspendLayout()
        Me.pchrs1.SuspendLayout()
        CType(Me.grdFonts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FENVALINFontBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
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
        'ucF
        '
        Me.ucF.Appearance = System.Windows.Forms.Appearance.Button
        Me.ucF.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ucF.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.ucF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucF.ForeColor = System.Drawing.Color.White
        Me.ucF.Location = New System.Drawing.Point(70, 30)
        Me.ucF.Margin = New System.Windows.Forms.Padding(0)
        Me.ucF.Name = "ucF"
        Me.ucF.Size = New System.Drawing.Size(10, 10)
        Me.ucF.TabIndex = 78
        Me.ucF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.ucF, "Color: White (15)")
        Me.ucF.UseCompatibleTextRendering = True
        Me.ucF.UseMnemonic = False
        Me.ucF.UseVisualStyleBackColor = False
        '
        'lblcolF
        '
        Me.lblcolF.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcolF.AutoCheck = False
        Me.lblcolF.BackColor = System.Drawing.Color.White
        Me.lblcolF.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcolF.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcolF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcolF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcolF.ForeColor = System.Drawing.Color.White
        Me.lblcolF.Location = New System.Drawing.Point(70, 20)
        Me.lblcolF.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcolF.Name = "lblcolF"
        Me.lblcolF.Size = New System.Drawing.Size(10, 10)
        Me.lblcolF.TabIndex = 77
        Me.lblcolF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcolF, "Color: White (15)")
        Me.lblcolF.UseCompatibleTextRendering = True
        Me.lblcolF.UseMnemonic = False
        Me.lblcolF.UseVisualStyleBackColor = False
        '
        'lblcolE
        '
        Me.lblcolE.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcolE.AutoCheck = False
        Me.lblcolE.BackColor = System.Drawing.Color.Yellow
        Me.lblcolE.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcolE.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcolE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcolE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcolE.ForeColor = System.Drawing.Color.White
        Me.lblcolE.Location = New System.Drawing.Point(70, 10)
        Me.lblcolE.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcolE.Name = "lblcolE"
        Me.lblcolE.Size = New System.Drawing.Size(10, 10)
        Me.lblcolE.TabIndex = 76
        Me.lblcolE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcolE, "Color: Yellow (14)")
        Me.lblcolE.UseCompatibleTextRendering = True
        Me.lblcolE.UseMnemonic = False
        Me.lblcolE.UseVisualStyleBackColor = False
        '
        'ucE
        '
        Me.ucE.Appearance = System.Windows.Forms.Appearance.Button
        Me.ucE.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ucE.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.ucE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucE.ForeColor = System.Drawing.Color.White
        Me.ucE.Location = New System.Drawing.Point(70, 0)
        Me.ucE.Margin = New System.Windows.Forms.Padding(0)
        Me.ucE.Name = "ucE"
        Me.ucE.Size = New System.Drawing.Size(10, 10)
        Me.ucE.TabIndex = 75
        Me.ucE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.ucE, "Color: Yellow (14)")
        Me.ucE.UseCompatibleTextRendering = True
        Me.ucE.UseMnemonic = False
        Me.ucE.UseVisualStyleBackColor = False
        '
        'ucD
        '
        Me.ucD.Appearance = System.Windows.Forms.Appearance.Button
        Me.ucD.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ucD.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.ucD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucD.ForeColor = System.Drawing.Color.White
        Me.ucD.Location = New System.Drawing.Point(60, 30)
        Me.ucD.Margin = New System.Windows.Forms.Padding(0)
        Me.ucD.Name = "ucD"
        Me.ucD.Size = New System.Drawing.Size(10, 10)
        Me.ucD.TabIndex = 74
        Me.ucD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.ucD, "Color: Magenta (13)")
        Me.ucD.UseCompatibleTextRendering = True
        Me.ucD.UseMnemonic = False
        Me.ucD.UseVisualStyleBackColor = False
        '
        'lblcolD
        '
        Me.lblcolD.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcolD.AutoCheck = False
        Me.lblcolD.BackColor = System.Drawing.Color.Magenta
        Me.lblcolD.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcolD.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcolD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcolD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcolD.ForeColor = System.Drawing.Color.White
        Me.lblcolD.Location = New System.Drawing.Point(60, 20)
        Me.lblcolD.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcolD.Name = "lblcolD"
        Me.lblcolD.Size = New System.Drawing.Size(10, 10)
        Me.lblcolD.TabIndex = 73
        Me.lblcolD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcolD, "Color: Magenta (13)")
        Me.lblcolD.UseCompatibleTextRendering = True
        Me.lblcolD.UseMnemonic = False
        Me.lblcolD.UseVisualStyleBackColor = False
        '
        'lblcolC
        '
        Me.lblcolC.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcolC.AutoCheck = False
        Me.lblcolC.BackColor = System.Drawing.Color.Red
        Me.lblcolC.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcolC.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcolC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcolC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcolC.ForeColor = System.Drawing.Color.White
        Me.lblcolC.Location = New System.Drawing.Point(60, 10)
        Me.lblcolC.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcolC.Name = "lblcolC"
        Me.lblcolC.Size = New System.Drawing.Size(10, 10)
        Me.lblcolC.TabIndex = 72
        Me.lblcolC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcolC, "Color: Red (12)")
        Me.lblcolC.UseCompatibleTextRendering = True
        Me.lblcolC.UseMnemonic = False
        Me.lblcolC.UseVisualStyleBackColor = False
        '
        'ucC
        '
        Me.ucC.Appearance = System.Windows.Forms.Appearance.Button
        Me.ucC.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ucC.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.ucC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucC.ForeColor = System.Drawing.Color.White
        Me.ucC.Location = New System.Drawing.Point(60, 0)
        Me.ucC.Margin = New System.Windows.Forms.Padding(0)
        Me.ucC.Name = "ucC"
        Me.ucC.Size = New System.Drawing.Size(10, 10)
        Me.ucC.TabIndex = 71
        Me.ucC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.ucC, "Color: Red (12)")
        Me.ucC.UseCompatibleTextRendering = True
        Me.ucC.UseMnemonic = False
        Me.ucC.UseVisualStyleBackColor = False
        '
        'ucB
        '
        Me.ucB.Appearance = System.Windows.Forms.Appearance.Button
        Me.ucB.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ucB.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.ucB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucB.ForeColor = System.Drawing.Color.White
        Me.ucB.Location = New System.Drawing.Point(50, 30)
        Me.ucB.Margin = New System.Windows.Forms.Padding(0)
        Me.ucB.Name = "ucB"
        Me.ucB.Size = New System.Drawing.Size(10, 10)
        Me.ucB.TabIndex = 70
        Me.ucB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.ucB, "Color: Cyan (11)")
        Me.ucB.UseCompatibleTextRendering = True
        Me.ucB.UseMnemonic = False
        Me.ucB.UseVisualStyleBackColor = False
        '
        'lblcolB
        '
        Me.lblcolB.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcolB.AutoCheck = False
        Me.lblcolB.BackColor = System.Drawing.Color.Cyan
        Me.lblcolB.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcolB.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcolB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcolB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcolB.ForeColor = System.Drawing.Color.White
        Me.lblcolB.Location = New System.Drawing.Point(50, 20)
        Me.lblcolB.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcolB.Name = "lblcolB"
        Me.lblcolB.Size = New System.Drawing.Size(10, 10)
        Me.lblcolB.TabIndex = 69
        Me.lblcolB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcolB, "Color: Cyan (11)")
        Me.lblcolB.UseCompatibleTextRendering = True
        Me.lblcolB.UseMnemonic = False
        Me.lblcolB.UseVisualStyleBackColor = False
        '
        'lblcol0A
        '
        Me.lblcol0A.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol0A.AutoCheck = False
        Me.lblcol0A.BackColor = System.Drawing.Color.Lime
        Me.lblcol0A.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol0A.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol0A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol0A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol0A.ForeColor = System.Drawing.Color.White
        Me.lblcol0A.Location = New System.Drawing.Point(50, 10)
        Me.lblcol0A.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol0A.Name = "lblcol0A"
        Me.lblcol0A.Size = New System.Drawing.Size(10, 10)
        Me.lblcol0A.TabIndex = 68
        Me.lblcol0A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol0A, "Color: Green (10)")
        Me.lblcol0A.UseCompatibleTextRendering = True
        Me.lblcol0A.UseMnemonic = False
        Me.lblcol0A.UseVisualStyleBackColor = False
        '
        'ucA
        '
        Me.ucA.Appearance = System.Windows.Forms.Appearance.Button
        Me.ucA.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ucA.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.ucA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucA.ForeColor = System.Drawing.Color.White
        Me.ucA.Location = New System.Drawing.Point(50, 0)
        Me.ucA.Margin = New System.Windows.Forms.Padding(0)
        Me.ucA.Name = "ucA"
        Me.ucA.Size = New System.Drawing.Size(10, 10)
        Me.ucA.TabIndex = 67
        Me.ucA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.ucA, "Color: Green (10)")
        Me.ucA.UseCompatibleTextRendering = True
        Me.ucA.UseMnemonic = False
        Me.ucA.UseVisualStyleBackColor = False
        '
        'uc9
        '
        Me.uc9.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc9.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc9.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc9.ForeColor = System.Drawing.Color.White
        Me.uc9.Location = New System.Drawing.Point(40, 30)
        Me.uc9.Margin = New System.Windows.Forms.Padding(0)
        Me.uc9.Name = "uc9"
        Me.uc9.Size = New System.Drawing.Size(10, 10)
        Me.uc9.TabIndex = 66
        Me.uc9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc9, "Color: Blue (9)")
        Me.uc9.UseCompatibleTextRendering = True
        Me.uc9.UseMnemonic = False
        Me.uc9.UseVisualStyleBackColor = False
        '
        'lblcol9
        '
        Me.lblcol9.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol9.AutoCheck = False
        Me.lblcol9.BackColor = System.Drawing.Color.Blue
        Me.lblcol9.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol9.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol9.ForeColor = System.Drawing.Color.White
        Me.lblcol9.Location = New System.Drawing.Point(40, 20)
        Me.lblcol9.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol9.Name = "lblcol9"
        Me.lblcol9.Size = New System.Drawing.Size(10, 10)
        Me.lblcol9.TabIndex = 65
        Me.lblcol9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol9, "Color: Blue (9)")
        Me.lblcol9.UseCompatibleTextRendering = True
        Me.lblcol9.UseMnemonic = False
        Me.lblcol9.UseVisualStyleBackColor = False
        '
        'lblcol8
        '
        Me.lblcol8.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol8.AutoCheck = False
        Me.lblcol8.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.lblcol8.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol8.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol8.ForeColor = System.Drawing.Color.White
        Me.lblcol8.Location = New System.Drawing.Point(40, 10)
        Me.lblcol8.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol8.Name = "lblcol8"
        Me.lblcol8.Size = New System.Drawing.Size(10, 10)
        Me.lblcol8.TabIndex = 64
        Me.lblcol8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol8, "Color: Dark Gray (8)")
        Me.lblcol8.UseCompatibleTextRendering = True
        Me.lblcol8.UseMnemonic = False
        Me.lblcol8.UseVisualStyleBackColor = False
        '
        'uc8
        '
        Me.uc8.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc8.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc8.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc8.ForeColor = System.Drawing.Color.White
        Me.uc8.Location = New System.Drawing.Point(40, 0)
        Me.uc8.Margin = New System.Windows.Forms.Padding(0)
        Me.uc8.Name = "uc8"
        Me.uc8.Size = New System.Drawing.Size(10, 10)
        Me.uc8.TabIndex = 63
        Me.uc8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc8, "Color: Dark Gray (8)")
        Me.uc8.UseCompatibleTextRendering = True
        Me.uc8.UseMnemonic = False
        Me.uc8.UseVisualStyleBackColor = False
        '
        'uc7
        '
        Me.uc7.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc7.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc7.ForeColor = System.Drawing.Color.White
        Me.uc7.Location = New System.Drawing.Point(30, 30)
        Me.uc7.Margin = New System.Windows.Forms.Padding(0)
        Me.uc7.Name = "uc7"
        Me.uc7.Size = New System.Drawing.Size(10, 10)
        Me.uc7.TabIndex = 62
        Me.uc7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc7, "Color: Gray (7)")
        Me.uc7.UseCompatibleTextRendering = True
        Me.uc7.UseMnemonic = False
        Me.uc7.UseVisualStyleBackColor = False
        '
        'lblcol7
        '
        Me.lblcol7.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol7.AutoCheck = False
        Me.lblcol7.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblcol7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol7.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol7.ForeColor = System.Drawing.Color.White
        Me.lblcol7.Location = New System.Drawing.Point(30, 20)
        Me.lblcol7.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol7.Name = "lblcol7"
        Me.lblcol7.Size = New System.Drawing.Size(10, 10)
        Me.lblcol7.TabIndex = 61
        Me.lblcol7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol7, "Color: Gray (7)")
        Me.lblcol7.UseCompatibleTextRendering = True
        Me.lblcol7.UseMnemonic = False
        Me.lblcol7.UseVisualStyleBackColor = False
        '
        'lblcol6
        '
        Me.lblcol6.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol6.AutoCheck = False
        Me.lblcol6.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcol6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol6.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol6.ForeColor = System.Drawing.Color.White
        Me.lblcol6.Location = New System.Drawing.Point(30, 10)
        Me.lblcol6.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol6.Name = "lblcol6"
        Me.lblcol6.Size = New System.Drawing.Size(10, 10)
        Me.lblcol6.TabIndex = 60
        Me.lblcol6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol6, "Color: Brown (6)")
        Me.lblcol6.UseCompatibleTextRendering = True
        Me.lblcol6.UseMnemonic = False
        Me.lblcol6.UseVisualStyleBackColor = False
        '
        'uc6
        '
        Me.uc6.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc6.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc6.ForeColor = System.Drawing.Color.White
        Me.uc6.Location = New System.Drawing.Point(30, 0)
        Me.uc6.Margin = New System.Windows.Forms.Padding(0)
        Me.uc6.Name = "uc6"
        Me.uc6.Size = New System.Drawing.Size(10, 10)
        Me.uc6.TabIndex = 59
        Me.uc6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc6, "Color: Brown (6)")
        Me.uc6.UseCompatibleTextRendering = True
        Me.uc6.UseMnemonic = False
        Me.uc6.UseVisualStyleBackColor = False
        '
        'uc5
        '
        Me.uc5.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc5.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc5.ForeColor = System.Drawing.Color.White
        Me.uc5.Location = New System.Drawing.Point(20, 30)
        Me.uc5.Margin = New System.Windows.Forms.Padding(0)
        Me.uc5.Name = "uc5"
        Me.uc5.Size = New System.Drawing.Size(10, 10)
        Me.uc5.TabIndex = 58
        Me.uc5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc5, "Color: Dark Magenta (5)")
        Me.uc5.UseCompatibleTextRendering = True
        Me.uc5.UseMnemonic = False
        Me.uc5.UseVisualStyleBackColor = False
        '
        'lblcol5
        '
        Me.lblcol5.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol5.AutoCheck = False
        Me.lblcol5.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.lblcol5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol5.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol5.ForeColor = System.Drawing.Color.White
        Me.lblcol5.Location = New System.Drawing.Point(20, 20)
        Me.lblcol5.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol5.Name = "lblcol5"
        Me.lblcol5.Size = New System.Drawing.Size(10, 10)
        Me.lblcol5.TabIndex = 57
        Me.lblcol5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol5, "Color: Dark Magenta (5)")
        Me.lblcol5.UseCompatibleTextRendering = True
        Me.lblcol5.UseMnemonic = False
        Me.lblcol5.UseVisualStyleBackColor = False
        '
        'lblcol4
        '
        Me.lblcol4.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol4.AutoCheck = False
        Me.lblcol4.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcol4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol4.ForeColor = System.Drawing.Color.White
        Me.lblcol4.Location = New System.Drawing.Point(20, 10)
        Me.lblcol4.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol4.Name = "lblcol4"
        Me.lblcol4.Size = New System.Drawing.Size(10, 10)
        Me.lblcol4.TabIndex = 56
        Me.lblcol4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol4, "Color: Dark Red (4)")
        Me.lblcol4.UseCompatibleTextRendering = True
        Me.lblcol4.UseMnemonic = False
        Me.lblcol4.UseVisualStyleBackColor = False
        '
        'uc4
        '
        Me.uc4.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc4.ForeColor = System.Drawing.Color.White
        Me.uc4.Location = New System.Drawing.Point(20, 0)
        Me.uc4.Margin = New System.Windows.Forms.Padding(0)
        Me.uc4.Name = "uc4"
        Me.uc4.Size = New System.Drawing.Size(10, 10)
        Me.uc4.TabIndex = 55
        Me.uc4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc4, "Color: Dark Red (4)")
        Me.uc4.UseCompatibleTextRendering = True
        Me.uc4.UseMnemonic = False
        Me.uc4.UseVisualStyleBackColor = False
        '
        'uc3
        '
        Me.uc3.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc3.ForeColor = System.Drawing.Color.White
        Me.uc3.Location = New System.Drawing.Point(10, 30)
        Me.uc3.Margin = New System.Windows.Forms.Padding(0)
        Me.uc3.Name = "uc3"
        Me.uc3.Size = New System.Drawing.Size(10, 10)
        Me.uc3.TabIndex = 54
        Me.uc3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc3, "Color: Dark Cyan (3)")
        Me.uc3.UseCompatibleTextRendering = True
        Me.uc3.UseMnemonic = False
        Me.uc3.UseVisualStyleBackColor = False
        '
        'lblcol3
        '
        Me.lblcol3.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol3.AutoCheck = False
        Me.lblcol3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.lblcol3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol3.ForeColor = System.Drawing.Color.White
        Me.lblcol3.Location = New System.Drawing.Point(10, 20)
        Me.lblcol3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol3.Name = "lblcol3"
        Me.lblcol3.Size = New System.Drawing.Size(10, 10)
        Me.lblcol3.TabIndex = 53
        Me.lblcol3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol3, "Color: Dark Cyan (3)")
        Me.lblcol3.UseCompatibleTextRendering = True
        Me.lblcol3.UseMnemonic = False
        Me.lblcol3.UseVisualStyleBackColor = False
        '
        'lblcol2
        '
        Me.lblcol2.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol2.AutoCheck = False
        Me.lblcol2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcol2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.lblcol2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol2.ForeColor = System.Drawing.Color.White
        Me.lblcol2.Location = New System.Drawing.Point(10, 10)
        Me.lblcol2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol2.Name = "lblcol2"
        Me.lblcol2.Size = New System.Drawing.Size(10, 10)
        Me.lblcol2.TabIndex = 52
        Me.lblcol2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol2, "Color: Dark Green (2)")
        Me.lblcol2.UseCompatibleTextRendering = True
        Me.lblcol2.UseMnemonic = False
        Me.lblcol2.UseVisualStyleBackColor = False
        '
        'uc2
        '
        Me.uc2.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc2.ForeColor = System.Drawing.Color.White
        Me.uc2.Location = New System.Drawing.Point(10, 0)
        Me.uc2.Margin = New System.Windows.Forms.Padding(0)
        Me.uc2.Name = "uc2"
        Me.uc2.Size = New System.Drawing.Size(10, 10)
        Me.uc2.TabIndex = 51
        Me.uc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc2, "Color: Dark Green (2)")
        Me.uc2.UseCompatibleTextRendering = True
        Me.uc2.UseMnemonic = False
        Me.uc2.UseVisualStyleBackColor = False
        '
        'uc1
        '
        Me.uc1.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc1.ForeColor = System.Drawing.Color.White
        Me.uc1.Location = New System.Drawing.Point(0, 30)
        Me.uc1.Margin = New System.Windows.Forms.Padding(0)
        Me.uc1.Name = "uc1"
        Me.uc1.Size = New System.Drawing.Size(10, 10)
        Me.uc1.TabIndex = 50
        Me.uc1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc1, "Color: Dark Blue (1)")
        Me.uc1.UseCompatibleTextRendering = True
        Me.uc1.UseMnemonic = False
        Me.uc1.UseVisualStyleBackColor = False
        '
        'lblcol1
        '
        Me.lblcol1.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol1.AutoCheck = False
        Me.lblcol1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.lblcol1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcol1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol1.ForeColor = System.Drawing.Color.White
        Me.lblcol1.Location = New System.Drawing.Point(0, 20)
        Me.lblcol1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol1.Name = "lblcol1"
        Me.lblcol1.Size = New System.Drawing.Size(10, 10)
        Me.lblcol1.TabIndex = 49
        Me.lblcol1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol1, "Color: Dark Blue (1)")
        Me.lblcol1.UseCompatibleTextRendering = True
        Me.lblcol1.UseMnemonic = False
        Me.lblcol1.UseVisualStyleBackColor = False
        '
        'lblcol0
        '
        Me.lblcol0.Appearance = System.Windows.Forms.Appearance.Button
        Me.lblcol0.AutoCheck = False
        Me.lblcol0.BackColor = System.Drawing.Color.Black
        Me.lblcol0.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcol0.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.lblcol0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblcol0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcol0.ForeColor = System.Drawing.Color.White
        Me.lblcol0.Location = New System.Drawing.Point(0, 10)
        Me.lblcol0.Margin = New System.Windows.Forms.Padding(0)
        Me.lblcol0.Name = "lblcol0"
        Me.lblcol0.Size = New System.Drawing.Size(10, 10)
        Me.lblcol0.TabIndex = 48
        Me.lblcol0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblcol0, "Color: Black (0)")
        Me.lblcol0.UseCompatibleTextRendering = True
        Me.lblcol0.UseMnemonic = False
        Me.lblcol0.UseVisualStyleBackColor = False
        '
        'uc0
        '
        Me.uc0.Appearance = System.Windows.Forms.Appearance.Button
        Me.uc0.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.uc0.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.uc0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uc0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uc0.ForeColor = System.Drawing.Color.White
        Me.uc0.Location = New System.Drawing.Point(0, 0)
        Me.uc0.Margin = New System.Windows.Forms.Padding(0)
        Me.uc0.Name = "uc0"
        Me.uc0.Size = New System.Drawing.Size(10, 10)
        Me.uc0.TabIndex = 47
        Me.uc0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.uc0, "Color: Black (0)")
        Me.uc0.UseCompatibleTextRendering = True
        Me.uc0.UseMnemonic = False
        Me.uc0.UseVisualStyleBackColor = False
        '
        'c126
        '
        Me.c126.Appearance = System.Windows.Forms.Appearance.Button
        Me.c126.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c126.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c126.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c126.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c126.ForeColor = System.Drawing.Color.White
        Me.c126.Location = New System.Drawing.Point(690, 0)
        Me.c126.Margin = New System.Windows.Forms.Padding(0)
        Me.c126.Name = "c126"
        Me.c126.Size = New System.Drawing.Size(16, 23)
        Me.c126.TabIndex = 46
        Me.c126.Text = "~"
        Me.c126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c126, "Tilde (ASC:126)")
        Me.c126.UseCompatibleTextRendering = True
        Me.c126.UseMnemonic = False
        Me.c126.UseVisualStyleBackColor = False
        '
        'c125
        '
        Me.c125.Appearance = System.Windows.Forms.Appearance.Button
        Me.c125.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c125.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c125.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c125.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c125.ForeColor = System.Drawing.Color.White
        Me.c125.Location = New System.Drawing.Point(675, 0)
        Me.c125.Margin = New System.Windows.Forms.Padding(0)
        Me.c125.Name = "c125"
        Me.c125.Size = New System.Drawing.Size(15, 23)
        Me.c125.TabIndex = 45
        Me.c125.Text = "}"
        Me.c125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c125, "Right Curly Bracket (ASC:125)")
        Me.c125.UseCompatibleTextRendering = True
        Me.c125.UseMnemonic = False
        Me.c125.UseVisualStyleBackColor = False
        '
        'c124
        '
        Me.c124.Appearance = System.Windows.Forms.Appearance.Button
        Me.c124.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c124.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c124.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c124.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c124.ForeColor = System.Drawing.Color.White
        Me.c124.Location = New System.Drawing.Point(660, 0)
        Me.c124.Margin = New System.Windows.Forms.Padding(0)
        Me.c124.Name = "c124"
        Me.c124.Size = New System.Drawing.Size(15, 23)
        Me.c124.TabIndex = 44
        Me.c124.Text = "|"
        Me.c124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c124, "Pipe/Vertical Line (ASC:124)")
        Me.c124.UseCompatibleTextRendering = True
        Me.c124.UseMnemonic = False
        Me.c124.UseVisualStyleBackColor = False
        '
        'c123
        '
        Me.c123.Appearance = System.Windows.Forms.Appearance.Button
        Me.c123.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c123.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c123.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c123.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c123.ForeColor = System.Drawing.Color.White
        Me.c123.Location = New System.Drawing.Point(645, 0)
        Me.c123.Margin = New System.Windows.Forms.Padding(0)
        Me.c123.Name = "c123"
        Me.c123.Size = New System.Drawing.Size(15, 23)
        Me.c123.TabIndex = 43
        Me.c123.Text = "{"
        Me.c123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c123, "Left Curly Bracket (ASC:123)")
        Me.c123.UseCompatibleTextRendering = True
        Me.c123.UseMnemonic = False
        Me.c123.UseVisualStyleBackColor = False
        '
        'c96
        '
        Me.c96.Appearance = System.Windows.Forms.Appearance.Button
        Me.c96.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c96.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c96.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c96.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c96.ForeColor = System.Drawing.Color.White
        Me.c96.Location = New System.Drawing.Point(240, 0)
        Me.c96.Margin = New System.Windows.Forms.Padding(0)
        Me.c96.Name = "c96"
        Me.c96.Size = New System.Drawing.Size(15, 23)
        Me.c96.TabIndex = 16
        Me.c96.Text = "`"
        Me.c96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c96, "Single Quote/Grave Accent (ASC:96)")
        Me.c96.UseCompatibleTextRendering = True
        Me.c96.UseMnemonic = False
        Me.c96.UseVisualStyleBackColor = False
        '
        'c95
        '
        Me.c95.Appearance = System.Windows.Forms.Appearance.Button
        Me.c95.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c95.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c95.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c95.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c95.ForeColor = System.Drawing.Color.White
        Me.c95.Location = New System.Drawing.Point(225, 0)
        Me.c95.Margin = New System.Windows.Forms.Padding(0)
        Me.c95.Name = "c95"
        Me.c95.Size = New System.Drawing.Size(15, 23)
        Me.c95.TabIndex = 15
        Me.c95.Text = "_"
        Me.c95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c95, "Underscore/Underline (ASC:95)")
        Me.c95.UseCompatibleTextRendering = True
        Me.c95.UseMnemonic = False
        Me.c95.UseVisualStyleBackColor = False
        '
        'c94
        '
        Me.c94.Appearance = System.Windows.Forms.Appearance.Button
        Me.c94.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c94.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c94.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c94.ForeColor = System.Drawing.Color.White
        Me.c94.Location = New System.Drawing.Point(210, 0)
        Me.c94.Margin = New System.Windows.Forms.Padding(0)
        Me.c94.Name = "c94"
        Me.c94.Size = New System.Drawing.Size(15, 23)
        Me.c94.TabIndex = 14
        Me.c94.Text = "^"
        Me.c94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c94, "Circumflex Ascent (ASC:94)")
        Me.c94.UseCompatibleTextRendering = True
        Me.c94.UseMnemonic = False
        Me.c94.UseVisualStyleBackColor = False
        '
        'c93
        '
        Me.c93.Appearance = System.Windows.Forms.Appearance.Button
        Me.c93.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c93.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c93.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c93.ForeColor = System.Drawing.Color.White
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
