Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grdFonts As PellaVik.MyGrid
    Friend WithEvents FENVALINFontBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents btnQuit As PellaVik.SpecialButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pPreview As System.Windows.Forms.Panel
    Friend WithEvents preview As System.Windows.Forms.PictureBox
    Friend WithEvents btnExport As PellaVik.SpecialButton
    Friend WithEvents selExport As System.Windows.Forms.ComboBox
    Friend WithEvents lblExport As System.Windows.Forms.Label
    Friend WithEvents btnUp As PellaVik.SpecialButton
    Friend WithEvents btnDown As PellaVik.SpecialButton
    Friend WithEvents btnSave As PellaVik.SpecialButton
    Friend WithEvents btnAdd As PellaVik.SpecialButton
    Friend WithEvents btnDel As PellaVik.SpecialButton
    Friend WithEvents lblCnt As System.Windows.Forms.Label
    Friend WithEvents btnSett As PellaVik.SpecialButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnClear As PellaVik.SpecialButton
    Friend WithEvents btnAbout As PellaVik.SpecialButton
    Friend WithEvents pCols1 As System.Windows.Forms.Panel
    Friend WithEvents ucF As System.Windows.Forms.CheckBox
    Friend WithEvents lblcolF As System.Windows.Forms.CheckBox
    Friend WithEvents lblcolE As System.Windows.Forms.CheckBox
    Friend WithEvents ucE As System.Windows.Forms.CheckBox
    Friend WithEvents ucD As System.Windows.Forms.CheckBox
    Friend WithEvents lblcolD As System.Windows.Forms.CheckBox
    Friend WithEvents lblcolC As System.Windows.Forms.CheckBox
    Friend WithEvents ucC As System.Windows.Forms.CheckBox
    Friend WithEvents ucB As System.Windows.Forms.CheckBox
    Friend WithEvents lblcolB As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol0A As System.Windows.Forms.CheckBox
    Friend WithEvents ucA As System.Windows.Forms.CheckBox
    Friend WithEvents uc9 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol9 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol8 As System.Windows.Forms.CheckBox
    Friend WithEvents uc8 As System.Windows.Forms.CheckBox
    Friend WithEvents uc7 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol7 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol6 As System.Windows.Forms.CheckBox
    Friend WithEvents uc6 As System.Windows.Forms.CheckBox
    Friend WithEvents uc5 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol5 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol4 As System.Windows.Forms.CheckBox
    Friend WithEvents uc4 As System.Windows.Forms.CheckBox
    Friend WithEvents uc3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol2 As System.Windows.Forms.CheckBox
    Friend WithEvents uc2 As System.Windows.Forms.CheckBox
    Friend WithEvents uc1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcol0 As System.Windows.Forms.CheckBox
    Friend WithEvents uc0 As System.Windows.Forms.CheckBox
    Friend WithEvents pchrs2 As System.Windows.Forms.Panel
    Friend WithEvents c126 As System.Windows.Forms.CheckBox
    Friend WithEvents c125 As System.Windows.Forms.CheckBox
    Friend WithEvents c124 As System.Windows.Forms.CheckBox
    Friend WithEvents c123 As System.Windows.Forms.CheckBox
    Friend WithEvents c122 As System.Windows.Forms.CheckBox
    Friend WithEvents c121 As System.Windows.Forms.CheckBox
    Friend WithEvents c120 As System.Windows.Forms.CheckBox
    Friend WithEvents c119 As System.Windows.Forms.CheckBox
    Friend WithEvents c118 As System.Windows.Forms.CheckBox
    Friend WithEvents c117 As System.Windows.Forms.CheckBox
    Friend WithEvents c116 As System.Windows.Forms.CheckBox
    Friend WithEvents c115 As System.Windows.Forms.CheckBox
    Friend WithEvents c114 As System.Windows.Forms.CheckBox
    Friend WithEvents c113 As System.Windows.Forms.CheckBox
    Friend WithEvents c112 As System.Windows.Forms.CheckBox
    Friend WithEvents c111 As System.Windows.Forms.CheckBox
    Friend WithEvents c110 As System.Windows.Forms.CheckBox
    Friend WithEvents c109 As System.Windows.Forms.CheckBox
    Friend WithEvents c108 As System.Windows.Forms.CheckBox
    Friend WithEvents c107 As System.Windows.Forms.CheckBox
    Friend WithEvents c106 As System.Windows.Forms.CheckBox
    Friend WithEvents c105 As System.Windows.Forms.CheckBox
    Friend WithEvents c104 As System.Windows.Forms.CheckBox
    Friend WithEvents c103 As System.Windows.Forms.CheckBox
    Friend WithEvents c102 As System.Windows.Forms.CheckBox
    Friend WithEvents c101 As System.Windows.Forms.CheckBox
    Friend WithEvents c100 As System.Windows.Forms.CheckBox
    Friend WithEvents c99 As System.Windows.Forms.CheckBox
    Friend WithEvents c98 As System.Windows.Forms.CheckBox
    Friend WithEvents c97 As System.Windows.Forms.CheckBox
    Friend WithEvents c96 As System.Windows.Forms.CheckBox
    Friend WithEvents c95 As System.Windows.Forms.CheckBox
    Friend WithEvents c94 As System.Windows.Forms.CheckBox
    Friend WithEvents c93 As System.Windows.Forms.CheckBox
    Friend WithEvents c92 As System.Windows.Forms.CheckBox
    Friend WithEvents c91 As System.Windows.Forms.CheckBox
    Friend WithEvents c90 As System.Windows.Forms.CheckBox
    Friend WithEvents c89 As System.Windows.Forms.CheckBox
    Friend WithEvents c88 As System.Windows.Forms.CheckBox
    Friend WithEvents c87 As System.Windows.Forms.CheckBox
    Friend WithEvents c86 As System.Windows.Forms.CheckBox
    Friend WithEvents c85 As System.Windows.Forms.CheckBox
    Friend WithEvents c84 As System.Windows.Forms.CheckBox
    Friend WithEvents c81 As System.Windows.Forms.CheckBox
    Friend WithEvents c83 As System.Windows.Forms.CheckBox
    Friend WithEvents c82 As System.Windows.Forms.CheckBox
    Friend WithEvents c80 As System.Windows.Forms.CheckBox
    Friend WithEvents pchrs1 As System.Windows.Forms.Panel
    Friend WithEvents c79 As System.Windows.Forms.CheckBox
    Friend WithEvents c78 As System.Windows.Forms.CheckBox
    Friend WithEvents c77 As System.Windows.Forms.CheckBox
    Friend WithEvents c76 As System.Windows.Forms.CheckBox
    Friend WithEvents c75 As System.Windows.Forms.CheckBox
    Friend WithEvents c74 As System.Windows.Forms.CheckBox
    Friend WithEvents c73 As System.Windows.Forms.CheckBox
    Friend WithEvents c72 As System.Windows.Forms.CheckBox
    Friend WithEvents c71 As System.Windows.Forms.CheckBox
    Friend WithEvents c70 As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.btnSysTools.BackColor = System.Drawing.Color.Black
        Me.btnSysTools.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSysTools.ForeColor = System.Drawing.Color.White
        Me.btnSysTools.Location = New System.Drawing.Point(3, 183)
        Me.btnSysTools.Name = "btnSysTools"
        Me.btnSysTools.Size = New System.Drawing.Size(120, 24)
        Me.btnSysTools.Text = "Collection Tool"
        Me.ToolTip1.SetToolTip(Me.btnSysTools, "Unpack a .TDFX Collection")
        '
        'the ten command buttons, in two columns right of the list
        '
        Dim aButtons() As PellaVik.SpecialButton = {Me.btnAdd, Me.btnDel, Me.btnUp, Me.btnDown, Me.btnClear, Me.btnSave, Me.btnSett, Me.btnAbout, Me.btnQuit, Me.btnExport}
        Dim aTexts() As String = {"&Add", "&Remove", "&Up", "&Down", "&Clear", "&Save", "Se&ttings", "A&bout", "&Quit", "&Export"}
        Dim aTips() As String = {"Add Fonts to the List", "Remove the Selected Fonts", "Move the Selected Fonts Up", "Move the Selected Fonts Down", "Remove all Fonts", "Save the List", "Change the Settings", "About this Program", "Quit", "Export the Selected Font"}
        For i As Integer = 0 To aButtons.Length - 1
            With aButtons(i)
                .Name = "btn" & aTexts(i).Replace("&", "")
                .Text = aTexts(i)
                .Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                .ForeColor = System.Drawing.Color.White
                .NormalColorA = System.Drawing.Color.Silver
                .NormalColorB = System.Drawing.Color.FromArgb(64, 64, 64)
                .HoverColorA = System.Drawing.Color.FromArgb(64, 64, 64)
                .HoverColorB = System.Drawing.Color.Gray
                .HoverForeColor = System.Drawing.Color.Yellow
                .ClickedColorA = System.Drawing.Color.Yellow
                .ClickedColorB = System.Drawing.Color.Gray
                .ClickedForeColor = System.Drawing.Color.Blue
                .DisabledColorA = System.Drawing.Color.FromArgb(64, 64, 64)
                .DisabledColorB = System.Drawing.Color.Gray
                .DisabledForeColor = System.Drawing.Color.DarkGray
                .Borderwidth = 2
                .Radius = 8
                .GradientStyle = SpecialButton.GradientStyles.Vertical
                .Cursor = System.Windows.Forms.Cursors.Hand
                .Location = New System.Drawing.Point(600 + (i Mod 2) * 106, 30 + (i \ 2) * 28)
                .Size = New System.Drawing.Size(100, 24)
                .TabIndex = 20 + i
            End With
            Me.ToolTip1.SetToolTip(aButtons(i), aTips(i))
        Next
        Me.btnExport.Location = New System.Drawing.Point(680, 166)
        Me.btnExport.Size = New System.Drawing.Size(80, 24)
        '
        'grdFonts
        '
        Me.Num.HeaderText = "#"
        Me.Num.Name = "Num"
        Me.Num.Width = 20
        Me.TitleDataGridViewTextBoxColumn.DataPropertyName = "Title"
        Me.TitleDataGridViewTextBoxColumn.HeaderText = "Title"
        Me.TitleDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.TitleDataGridViewTextBoxColumn.Width = 110
        Me.TabsDataGridViewTextBoxColumn.DataPropertyName = "Tabs"
        Me.TabsDataGridViewTextBoxColumn.HeaderText = "Sp."
        Me.TabsDataGridViewTextBoxColumn.Width = 30
        Me.TypeDataGridViewTextBoxColumn.DataPropertyName = "Type"
        Me.TypeDataGridViewTextBoxColumn.HeaderText = "Type"
        Me.TypeDataGridViewTextBoxColumn.Width = 60
        Me.TypeIcon.DataPropertyName = "TypeIcon"
        Me.TypeIcon.HeaderText = ""
        Me.TypeIcon.Width = 22
        Me.UsedCharsDataGridViewTextBoxColumn.DataPropertyName = "UsedChars"
        Me.UsedCharsDataGridViewTextBoxColumn.HeaderText = "Characters"
        Me.UsedCharsDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        For Each oColumn As System.Windows.Forms.DataGridViewColumn In New System.Windows.Forms.DataGridViewColumn() {Me.Num, Me.TitleDataGridViewTextBoxColumn, Me.TabsDataGridViewTextBoxColumn, Me.TypeIcon, Me.UsedCharsDataGridViewTextBoxColumn}
            oColumn.ReadOnly = True
        Next
        Me.grdFonts.AutoGenerateColumns = False
        Me.grdFonts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Num, Me.TitleDataGridViewTextBoxColumn, Me.TabsDataGridViewTextBoxColumn, Me.TypeDataGridViewTextBoxColumn, Me.TypeIcon, Me.UsedCharsDataGridViewTextBoxColumn})
        Me.grdFonts.AllowUserToAddRows = False
        Me.grdFonts.AllowUserToDeleteRows = False
        Me.grdFonts.AllowUserToResizeRows = False
        Me.grdFonts.BackgroundColor = System.Drawing.Color.Black
        Me.grdFonts.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(0, 0, 32)
        Me.grdFonts.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.grdFonts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdFonts.EnableHeadersVisualStyles = False
        Me.grdFonts.Location = New System.Drawing.Point(3, 28)
        Me.grdFonts.MultiSelect = True
        Me.grdFonts.Name = "grdFonts"
        Me.grdFonts.RowHeadersVisible = False
        Me.grdFonts.RowTemplate.Height = 18
        Me.grdFonts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFonts.Size = New System.Drawing.Size(590, 150)
        Me.grdFonts.TabIndex = 1
        '
        'lblS
        '
        Me.lblS = New System.Windows.Forms.Label()
        Me.lblS.BackColor = System.Drawing.Color.DarkRed
        Me.lblS.ForeColor = System.Drawing.Color.Gold
        Me.lblS.Location = New System.Drawing.Point(220, 183)
        Me.lblS.Name = "lblS"
        Me.lblS.Size = New System.Drawing.Size(150, 15)
        Me.lblS.Visible = False
        Me.SearchTimer.Interval = 1500
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(24, 24, 48)
        Me.ClientSize = New System.Drawing.Size(814, 576)
        Me.Controls.Add(Me.pchrs1)
        Me.Controls.Add(Me.pchrs2)
        Me.Controls.Add(Me.pCols1)
        Me.Controls.Add(Me.selExport)
        Me.Controls.Add(Me.lblExport)
        Me.Controls.Add(Me.lblCnt)
        Me.Controls.Add(Me.lblS)
        Me.Controls.Add(Me.btnSysTools)
        Me.Controls.AddRange(aButtons)
        Me.Controls.Add(Me.grdFonts)
        Me.Controls.Add(Me.btnMinimizeForm)
        Me.Controls.Add(Me.btnCloseForm)
        Me.Controls.Add(Me.pPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pPreview.ResumeLayout(False)
        CType(Me.preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pCols1.ResumeLayout(False)
        Me.pchrs2.ResumeLayout(False)
        Me.pchrs1.ResumeLayout(False)
        CType(Me.grdFonts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FENVALINFontBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
