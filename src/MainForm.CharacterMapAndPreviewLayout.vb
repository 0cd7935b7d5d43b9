Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Form Maker "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        '
        'c93
        '
        Me.c93.Appearance = System.Windows.Forms.Appearance.Button
        Me.c93.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c93.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c93.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c93.ForeColor = System.Drawing.Color.White
        Me.c93.Location = New System.Drawing.Point(195, 0)
        Me.c93.Margin = New System.Windows.Forms.Padding(0)
        Me.c93.Name = "c93"
        Me.c93.Size = New System.Drawing.Size(15, 23)
        Me.c93.TabIndex = 13
        Me.c93.Text = "]"
        Me.c93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c93, "Right Square Bracket (ASC:93)")
        Me.c93.UseCompatibleTextRendering = True
        Me.c93.UseMnemonic = False
        Me.c93.UseVisualStyleBackColor = False
        '
        'c92
        '
        Me.c92.Appearance = System.Windows.Forms.Appearance.Button
        Me.c92.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c92.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c92.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c92.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c92.ForeColor = System.Drawing.Color.White
        Me.c92.Location = New System.Drawing.Point(180, 0)
        Me.c92.Margin = New System.Windows.Forms.Padding(0)
        Me.c92.Name = "c92"
        Me.c92.Size = New System.Drawing.Size(15, 23)
        Me.c92.TabIndex = 12
        Me.c92.Text = "\"
        Me.c92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c92, "Backslash (ASC:92)")
        Me.c92.UseCompatibleTextRendering = True
        Me.c92.UseMnemonic = False
        Me.c92.UseVisualStyleBackColor = False
        '
        'c91
        '
        Me.c91.Appearance = System.Windows.Forms.Appearance.Button
        Me.c91.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c91.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c91.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c91.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c91.ForeColor = System.Drawing.Color.White
        Me.c91.Location = New System.Drawing.Point(165, 0)
        Me.c91.Margin = New System.Windows.Forms.Padding(0)
        Me.c91.Name = "c91"
        Me.c91.Size = New System.Drawing.Size(15, 23)
        Me.c91.TabIndex = 11
        Me.c91.Text = "["
        Me.c91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c91, "Left Square Bracket (ASC:91)")
        Me.c91.UseCompatibleTextRendering = True
        Me.c91.UseMnemonic = False
        Me.c91.UseVisualStyleBackColor = False
        '
        'c64
        '
        Me.c64.Appearance = System.Windows.Forms.Appearance.Button
        Me.c64.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c64.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c64.ForeColor = System.Drawing.Color.White
        Me.c64.Location = New System.Drawing.Point(463, 0)
        Me.c64.Margin = New System.Windows.Forms.Padding(0)
        Me.c64.Name = "c64"
        Me.c64.Size = New System.Drawing.Size(17, 23)
        Me.c64.TabIndex = 31
        Me.c64.Text = "@"
        Me.c64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c64, "At Sign/Email Sign (ASC:64)")
        Me.c64.UseCompatibleTextRendering = True
        Me.c64.UseMnemonic = False
        Me.c64.UseVisualStyleBackColor = False
        '
        'c63
        '
        Me.c63.Appearance = System.Windows.Forms.Appearance.Button
        Me.c63.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c63.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c63.ForeColor = System.Drawing.Color.White
        Me.c63.Location = New System.Drawing.Point(448, 0)
        Me.c63.Margin = New System.Windows.Forms.Padding(0)
        Me.c63.Name = "c63"
        Me.c63.Size = New System.Drawing.Size(15, 23)
        Me.c63.TabIndex = 30
        Me.c63.Text = "?"
        Me.c63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c63, "Question Mark (ASC:63)")
        Me.c63.UseCompatibleTextRendering = True
        Me.c63.UseMnemonic = False
        Me.c63.UseVisualStyleBackColor = False
        '
        'c62
        '
        Me.c62.Appearance = System.Windows.Forms.Appearance.Button
        Me.c62.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c62.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c62.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c62.ForeColor = System.Drawing.Color.White
        Me.c62.Location = New System.Drawing.Point(433, 0)
        Me.c62.Margin = New System.Windows.Forms.Padding(0)
        Me.c62.Name = "c62"
        Me.c62.Size = New System.Drawing.Size(15, 23)
        Me.c62.TabIndex = 29
        Me.c62.Text = ">"
        Me.c62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c62, "Greater Than Sign (ASC:62)")
        Me.c62.UseCompatibleTextRendering = True
        Me.c62.UseMnemonic = False
        Me.c62.UseVisualStyleBackColor = False
        '
        'c61
        '
        Me.c61.Appearance = System.Windows.Forms.Appearance.Button
        Me.c61.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c61.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c61.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c61.ForeColor = System.Drawing.Color.White
        Me.c61.Location = New System.Drawing.Point(417, 0)
        Me.c61.Margin = New System.Windows.Forms.Padding(0)
        Me.c61.Name = "c61"
        Me.c61.Size = New System.Drawing.Size(15, 23)
        Me.c61.TabIndex = 28
        Me.c61.Text = "="
        Me.c61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c61, "Equal Sign (ASC:61)")
        Me.c61.UseCompatibleTextRendering = True
        Me.c61.UseMnemonic = False
        Me.c61.UseVisualStyleBackColor = False
        '
        'c60
        '
        Me.c60.Appearance = System.Windows.Forms.Appearance.Button
        Me.c60.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c60.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c60.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c60.ForeColor = System.Drawing.Color.White
        Me.c60.Location = New System.Drawing.Point(403, 0)
        Me.c60.Margin = New System.Windows.Forms.Padding(0)
        Me.c60.Name = "c60"
        Me.c60.Size = New System.Drawing.Size(15, 23)
        Me.c60.TabIndex = 27
        Me.c60.Text = "<"
        Me.c60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c60, "Less Than Sign (ASC:60)")
        Me.c60.UseCompatibleTextRendering = True
        Me.c60.UseMnemonic = False
        Me.c60.UseVisualStyleBackColor = False
        '
        'c59
        '
        Me.c59.Appearance = System.Windows.Forms.Appearance.Button
        Me.c59.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c59.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c59.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c59.ForeColor = System.Drawing.Color.White
        Me.c59.Location = New System.Drawing.Point(389, 0)
        Me.c59.Margin = New System.Windows.Forms.Padding(0)
        Me.c59.Name = "c59"
        Me.c59.Size = New System.Drawing.Size(14, 23)
        Me.c59.TabIndex = 26
        Me.c59.Text = ";"
        Me.c59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c59, "Semicolon (ASC:59)")
        Me.c59.UseCompatibleTextRendering = True
        Me.c59.UseMnemonic = False
        Me.c59.UseVisualStyleBackColor = False
        '
        'c58
        '
        Me.c58.Appearance = System.Windows.Forms.Appearance.Button
        Me.c58.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c58.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c58.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c58.ForeColor = System.Drawing.Color.White
        Me.c58.Location = New System.Drawing.Point(375, 0)
        Me.c58.Margin = New System.Windows.Forms.Padding(0)
        Me.c58.Name = "c58"
        Me.c58.Size = New System.Drawing.Size(14, 23)
        Me.c58.TabIndex = 25
        Me.c58.Text = ":"
        Me.c58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c58, "Colon/Double Point (ASC:58)")
        Me.c58.UseCompatibleTextRendering = True
        Me.c58.UseMnemonic = False
        Me.c58.UseVisualStyleBackColor = False
        '
        'c57
        '
        Me.c57.Appearance = System.Windows.Forms.Appearance.Button
        Me.c57.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c57.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c57.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c57.ForeColor = System.Drawing.Color.White
        Me.c57.Location = New System.Drawing.Point(360, 0)
        Me.c57.Margin = New System.Windows.Forms.Padding(0)
        Me.c57.Name = "c57"
        Me.c57.Size = New System.Drawing.Size(15, 22)
        Me.c57.TabIndex = 24
        Me.c57.Text = "9"
        Me.c57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c57, "Number Nine (ASC:57)")
        Me.c57.UseCompatibleTextRendering = True
        Me.c57.UseMnemonic = False
        Me.c57.UseVisualStyleBackColor = False
        '
        'c56
        '
        Me.c56.Appearance = System.Windows.Forms.Appearance.Button
        Me.c56.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c56.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c56.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c56.ForeColor = System.Drawing.Color.White
        Me.c56.Location = New System.Drawing.Point(345, 0)
        Me.c56.Margin = New System.Windows.Forms.Padding(0)
        Me.c56.Name = "c56"
        Me.c56.Size = New System.Drawing.Size(15, 22)
        Me.c56.TabIndex = 23
        Me.c56.Text = "8"
        Me.c56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c56, "Number Eight (ASC:56)")
        Me.c56.UseCompatibleTextRendering = True
        Me.c56.UseMnemonic = False
        Me.c56.UseVisualStyleBackColor = False
        '
        'c55
        '
        Me.c55.Appearance = System.Windows.Forms.Appearance.Button
        Me.c55.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c55.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c55.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c55.ForeColor = System.Drawing.Color.White
        Me.c55.Location = New System.Drawing.Point(330, 0)
        Me.c55.Margin = New System.Windows.Forms.Padding(0)
        Me.c55.Name = "c55"
        Me.c55.Size = New System.Drawing.Size(15, 22)
        Me.c55.TabIndex = 22
        Me.c55.Text = "7"
        Me.c55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c55, "Number Seven (ASC:55)")
        Me.c55.UseCompatibleTextRendering = True
        Me.c55.UseMnemonic = False
        Me.c55.UseVisualStyleBackColor = False
        '
        'c54
        '
        Me.c54.Appearance = System.Windows.Forms.Appearance.Button
        Me.c54.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c54.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c54.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c54.ForeColor = System.Drawing.Color.White
        Me.c54.Location = New System.Drawing.Point(315, 0)
        Me.c54.Margin = New System.Windows.Forms.Padding(0)
        Me.c54.Name = "c54"
        Me.c54.Size = New System.Drawing.Size(15, 22)
        Me.c54.TabIndex = 21
        Me.c54.Text = "6"
        Me.c54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c54, "Number Six (ASC:54)")
        Me.c54.UseCompatibleTextRendering = True
        Me.c54.UseMnemonic = False
        Me.c54.UseVisualStyleBackColor = False
        '
        'c53
        '
        Me.c53.Appearance = System.Windows.Forms.Appearance.Button
        Me.c53.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c53.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c53.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c53.ForeColor = System.Drawing.Color.White
        Me.c53.Location = New System.Drawing.Point(300, 0)
        Me.c53.Margin = New System.Windows.Forms.Padding(0)
        Me.c53.Name = "c53"
        Me.c53.Size = New System.Drawing.Size(15, 22)
        Me.c53.TabIndex = 20
        Me.c53.Text = "5"
        Me.c53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c53, "Number Five (ASC:53)")
        Me.c53.UseCompatibleTextRendering = True
        Me.c53.UseMnemonic = False
        Me.c53.UseVisualStyleBackColor = False
        '
        'c52
        '
        Me.c52.Appearance = System.Windows.Forms.Appearance.Button
        Me.c52.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c52.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c52.ForeColor = System.Drawing.Color.White
        Me.c52.Location = New System.Drawing.Point(285, 0)
        Me.c52.Margin = New System.Windows.Forms.Padding(0)
        Me.c52.Name = "c52"
        Me.c52.Size = New System.Drawing.Size(15, 22)
        Me.c52.TabIndex = 19
        Me.c52.Text = "4"
        Me.c52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c52, "Number Four (ASC:52)")
        Me.c52.UseCompatibleTextRendering = True
        Me.c52.UseMnemonic = False
        Me.c52.UseVisualStyleBackColor = False
        '
        'c51
        '
        Me.c51.Appearance = System.Windows.Forms.Appearance.Button
        Me.c51.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c51.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c51.ForeColor = System.Drawing.Color.White
        Me.c51.Location = New System.Drawing.Point(270, 0)
        Me.c51.Margin = New System.Windows.Forms.Padding(0)
        Me.c51.Name = "c51"
        Me.c51.Size = New System.Drawing.Size(15, 22)
        Me.c51.TabIndex = 18
        Me.c51.Text = "3"
        Me.c51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c51, "Number Three (ASC:51)")
        Me.c51.UseCompatibleTextRendering = True
        Me.c51.UseMnemonic = False
        Me.c51.UseVisualStyleBackColor = False
        '
        'c50
        '
        Me.c50.Appearance = System.Windows.Forms.Appearance.Button
        Me.c50.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c50.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c50.ForeColor = System.Drawing.Color.White
        Me.c50.Location = New System.Drawing.Point(255, 0)
        Me.c50.Margin = New System.Windows.Forms.Padding(0)
        Me.c50.Name = "c50"
        Me.c50.Size = New System.Drawing.Size(15, 22)
        Me.c50.TabIndex = 17
        Me.c50.Text = "2"
        Me.c50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c50, "Number Two (ASC:50)")
        Me.c50.UseCompatibleTextRendering = True
        Me.c50.UseMnemonic = False
        Me.c50.UseVisualStyleBackColor = False
        '
        'c49
        '
        Me.c49.Appearance = System.Windows.Forms.Appearance.Button
        Me.c49.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c49.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c49.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c49.ForeColor = System.Drawing.Color.White
        Me.c49.Location = New System.Drawing.Point(240, 0)
        Me.c49.Margin = New System.Windows.Forms.Padding(0)
        Me.c49.Name = "c49"
        Me.c49.Size = New System.Drawing.Size(15, 22)
        Me.c49.TabIndex = 16
        Me.c49.Text = "1"
        Me.c49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c49, "Number One (ASC:49)")
        Me.c49.UseCompatibleTextRendering = True
        Me.c49.UseMnemonic = False
        Me.c49.UseVisualStyleBackColor = False
        '
        'c48
        '
        Me.c48.Appearance = System.Windows.Forms.Appearance.Button
        Me.c48.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c48.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c48.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c48.ForeColor = System.Drawing.Color.White
        Me.c48.Location = New System.Drawing.Point(225, 0)
        Me.c48.Margin = New System.Windows.Forms.Padding(0)
        Me.c48.Name = "c48"
        Me.c48.Size = New System.Drawing.Size(15, 22)
        Me.c48.TabIndex = 15
        Me.c48.Text = "0"
        Me.c48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c48, "Number Zero (ASC:48)")
        Me.c48.UseCompatibleTextRendering = True
        Me.c48.UseMnemonic = False
        Me.c48.UseVisualStyleBackColor = False
        '
        'c47
        '
        Me.c47.Appearance = System.Windows.Forms.Appearance.Button
        Me.c47.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c47.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c47.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c47.ForeColor = System.Drawing.Color.White
        Me.c47.Location = New System.Drawing.Point(210, 0)
        Me.c47.Margin = New System.Windows.Forms.Padding(0)
        Me.c47.Name = "c47"
        Me.c47.Size = New System.Drawing.Size(15, 22)
        Me.c47.TabIndex = 14
        Me.c47.Text = "/"
        Me.c47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c47, "Slash/Division Sign (ASC:47)")
        Me.c47.UseCompatibleTextRendering = True
        Me.c47.UseMnemonic = False
        Me.c47.UseVisualStyleBackColor = False
        '
        'c46
        '
        Me.c46.Appearance = System.Windows.Forms.Appearance.Button
        Me.c46.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c46.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c46.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.c46.ForeColor = System.Drawing.Color.White
        Me.c46.Location = New System.Drawing.Point(195, 0)
        Me.c46.Margin = New System.Windows.Forms.Padding(0)
        Me.c46.Name = "c46"
        Me.c46.Size = New System.Drawing.Size(15, 22)
        Me.c46.TabIndex = 13
        Me.c46.Text = "."
        Me.c46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c46, "Dot/Point/Period (ASC:46)")
        Me.c46.UseCompatibleTextRendering = True
        Me.c46.UseMnemonic = False
        Me.c46.UseVisualStyleBackColor = False
        '
        'c45
        '
        Me.c45.Appearance = System.Windows.Forms.Appearance.Button
        Me.c45.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c45.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c45.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c45.ForeColor = System.Drawing.Color.White
        Me.c45.Location = New System.Drawing.Point(180, 0)
        Me.c45.Margin = New System.Windows.Forms.Padding(0)
        Me.c45.Name = "c45"
        Me.c45.Size = New System.Drawing.Size(15, 22)
        Me.c45.TabIndex = 12
        Me.c45.Text = "-"
        Me.c45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c45, "Dash/Hyphen/Minus Sign (ASC:45)")
        Me.c45.UseCompatibleTextRendering = True
        Me.c45.UseMnemonic = False
        Me.c45.UseVisualStyleBackColor = False
        '
        'c44
        '
        Me.c44.Appearance = System.Windows.Forms.Appearance.Button
        Me.c44.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c44.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c44.ForeColor = System.Drawing.Color.White
        Me.c44.Location = New System.Drawing.Point(165, 0)
        Me.c44.Margin = New System.Windows.Forms.Padding(0)
        Me.c44.Name = "c44"
        Me.c44.Size = New System.Drawing.Size(15, 22)
        Me.c44.TabIndex = 11
        Me.c44.Text = ","
        Me.c44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c44, "Comma (ASC:44)")
        Me.c44.UseCompatibleTextRendering = True
        Me.c44.UseMnemonic = False
        Me.c44.UseVisualStyleBackColor = False
        '
        'c43
        '
        Me.c43.Appearance = System.Windows.Forms.Appearance.Button
        Me.c43.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c43.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c43.ForeColor = System.Drawing.Color.White
        Me.c43.Location = New System.Drawing.Point(150, 0)
        Me.c43.Margin = New System.Windows.Forms.Padding(0)
        Me.c43.Name = "c43"
        Me.c43.Size = New System.Drawing.Size(15, 22)
        Me.c43.TabIndex = 10
        Me.c43.Text = "+"
        Me.c43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c43, "Plus Sign (ASC:43)")
        Me.c43.UseCompatibleTextRendering = True
        Me.c43.UseMnemonic = False
        Me.c43.UseVisualStyleBackColor = False
        '
        'c42
        '
        Me.c42.Appearance = System.Windows.Forms.Appearance.Button
        Me.c42.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c42.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c42.ForeColor = System.Drawing.Color.White
        Me.c42.Location = New System.Drawing.Point(135, 0)
        Me.c42.Margin = New System.Windows.Forms.Padding(0)
        Me.c42.Name = "c42"
        Me.c42.Size = New System.Drawing.Size(15, 22)
        Me.c42.TabIndex = 9
        Me.c42.Text = "*"
        Me.c42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c42, "Asterix/Star (ASC:42)")
        Me.c42.UseCompatibleTextRendering = True
        Me.c42.UseMnemonic = False
        Me.c42.UseVisualStyleBackColor = False
        '
        'c41
        '
        Me.c41.Appearance = System.Windows.Forms.Appearance.Button
        Me.c41.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c41.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c41.ForeColor = System.Drawing.Color.White
        Me.c41.Location = New System.Drawing.Point(120, 0)
        Me.c41.Margin = New System.Windows.Forms.Padding(0)
        Me.c41.Name = "c41"
        Me.c41.Size = New System.Drawing.Size(15, 22)
        Me.c41.TabIndex = 8
        Me.c41.Text = ")"
        Me.c41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c41, "Right Bracket (ASC:41)")
        Me.c41.UseCompatibleTextRendering = True
        Me.c41.UseMnemonic = False
        Me.c41.UseVisualStyleBackColor = False
        '
        'c40
        '
        Me.c40.Appearance = System.Windows.Forms.Appearance.Button
        Me.c40.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c40.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c40.ForeColor = System.Drawing.Color.White
        Me.c40.Location = New System.Drawing.Point(105, 0)
        Me.c40.Margin = New System.Windows.Forms.Padding(0)
        Me.c40.Name = "c40"
        Me.c40.Size = New System.Drawing.Size(15, 22)
        Me.c40.TabIndex = 7
        Me.c40.Text = "("
        Me.c40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c40, "Left Bracket (ASC:40)")
        Me.c40.UseCompatibleTextRendering = True
        Me.c40.UseMnemonic = False
        Me.c40.UseVisualStyleBackColor = False
        '
        'c39
        '
        Me.c39.Appearance = System.Windows.Forms.Appearance.Button
        Me.c39.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c39.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c39.ForeColor = System.Drawing.Color.White
        Me.c39.Location = New System.Drawing.Point(90, 0)
        Me.c39.Margin = New System.Windows.Forms.Padding(0)
        Me.c39.Name = "c39"
        Me.c39.Size = New System.Drawing.Size(15, 22)
        Me.c39.TabIndex = 6
        Me.c39.Text = "'"
        Me.c39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c39, "Apostrophy (ASC:39)")
        Me.c39.UseCompatibleTextRendering = True
        Me.c39.UseMnemonic = False
        Me.c39.UseVisualStyleBackColor = False
        '
        'c38
        '
        Me.c38.Appearance = System.Windows.Forms.Appearance.Button
        Me.c38.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c38.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c38.ForeColor = System.Drawing.Color.White
        Me.c38.Location = New System.Drawing.Point(75, 0)
        Me.c38.Margin = New System.Windows.Forms.Padding(0)
        Me.c38.Name = "c38"
        Me.c38.Size = New System.Drawing.Size(15, 22)
        Me.c38.TabIndex = 5
        Me.c38.Text = "&"
        Me.c38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c38, "Ampersand (ASC:38)")
        Me.c38.UseCompatibleTextRendering = True
        Me.c38.UseMnemonic = False
        Me.c38.UseVisualStyleBackColor = False
        '
        'c37
        '
        Me.c37.Appearance = System.Windows.Forms.Appearance.Button
        Me.c37.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c37.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c37.ForeColor = System.Drawing.Color.White
        Me.c37.Location = New System.Drawing.Point(60, 0)
        Me.c37.Margin = New System.Windows.Forms.Padding(0)
        Me.c37.Name = "c37"
        Me.c37.Size = New System.Drawing.Size(15, 22)
        Me.c37.TabIndex = 4
        Me.c37.Text = "%"
        Me.c37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c37, "Percent (ASC:37)")
        Me.c37.UseCompatibleTextRendering = True
        Me.c37.UseMnemonic = False
        Me.c37.UseVisualStyleBackColor = False
        '
        'c34
        '
        Me.c34.Appearance = System.Windows.Forms.Appearance.Button
        Me.c34.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c34.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c34.ForeColor = System.Drawing.Color.White
        Me.c34.Location = New System.Drawing.Point(15, 0)
        Me.c34.Margin = New System.Windows.Forms.Padding(0)
        Me.c34.Name = "c34"
        Me.c34.Size = New System.Drawing.Size(15, 22)
        Me.c34.TabIndex = 3
        Me.c34.Text = """"
        Me.c34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c34, "Quotes (ASC:34)")
        Me.c34.UseCompatibleTextRendering = True
        Me.c34.UseMnemonic = False
        Me.c34.UseVisualStyleBackColor = False
        '
        'c36
        '
        Me.c36.Appearance = System.Windows.Forms.Appearance.Button
        Me.c36.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c36.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c36.ForeColor = System.Drawing.Color.White
        Me.c36.Location = New System.Drawing.Point(45, 0)
        Me.c36.Margin = New System.Windows.Forms.Padding(0)
        Me.c36.Name = "c36"
        Me.c36.Size = New System.Drawing.Size(15, 22)
        Me.c36.TabIndex = 2
        Me.c36.Text = "$"
        Me.c36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c36, "Dollar Sign (ASC:36)")
        Me.c36.UseCompatibleTextRendering = True
        Me.c36.UseMnemonic = False
        Me.c36.UseVisualStyleBackColor = False
        '
        'c35
        '
        Me.c35.Appearance = System.Windows.Forms.Appearance.Button
        Me.c35.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c35.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c35.ForeColor = System.Drawing.Color.White
        Me.c35.Location = New System.Drawing.Point(30, 0)
        Me.c35.Margin = New System.Windows.Forms.Padding(0)
        Me.c35.Name = "c35"
        Me.c35.Size = New System.Drawing.Size(15, 22)
        Me.c35.TabIndex = 1
        Me.c35.Text = "#"
        Me.c35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c35, "Pound/Number Sign (ASC:35)")
        Me.c35.UseCompatibleTextRendering = True
        Me.c35.UseMnemonic = False
        Me.c35.UseVisualStyleBackColor = False
        '
        'c33
        '
        Me.c33.Appearance = System.Windows.Forms.Appearance.Button
        Me.c33.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c33.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c33.ForeColor = System.Drawing.Color.White
        Me.c33.Location = New System.Drawing.Point(0, 0)
        Me.c33.Margin = New System.Windows.Forms.Padding(0)
        Me.c33.Name = "c33"
        Me.c33.Size = New System.Drawing.Size(15, 22)
        Me.c33.TabIndex = 0
        Me.c33.Text = "!"
        Me.c33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.c33, "Exclamation Mark (ASC:33)")
        Me.c33.UseCompatibleTextRendering = True
        Me.c33.UseMnemonic = False
        Me.c33.UseVisualStyleBackColor = False
        '
        'btnMinimizeForm
        '
        Me.btnMinimizeForm.BackColor = System.Drawing.Color.Black
        Me.btnMinimizeForm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMinimizeForm.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnMinimizeForm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnMinimizeForm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinimizeForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimizeForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinimizeForm.ForeColor = System.Drawing.Color.White
        Me.btnMinimizeForm.Location = New System.Drawing.Point(762, 3)
        Me.btnMinimizeForm.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMinimizeForm.Name = "btnMinimizeForm"
        Me.btnMinimizeForm.Size = New System.Drawing.Size(20, 20)
        Me.btnMinimizeForm.TabIndex = 75
        Me.btnMinimizeForm.Text = "-"
        Me.btnMinimizeForm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.btnMinimizeForm, "Minimize the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Font Tool")
        Me.btnMinimizeForm.UseCompatibleTextRendering = True
        Me.btnMinimizeForm.UseMnemonic = False
        Me.btnMinimizeForm.UseVisualStyleBackColor = False
        '
        'btnCloseForm
        '
        Me.btnCloseForm.BackColor = System.Drawing.Color.Black
        Me.btnCloseForm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseForm.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnCloseForm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnCloseForm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCloseForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseForm.ForeColor = System.Drawing.Color.White
        Me.btnCloseForm.Location = New System.Drawing.Point(788, 3)
        Me.btnCloseForm.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCloseForm.Name = "btnCloseForm"
        Me.btnCloseForm.Size = New System.Drawing.Size(20, 20)
        Me.btnCloseForm.TabIndex = 76
        Me.btnCloseForm.Text = "X"
        Me.btnCloseForm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.btnCloseForm, "Quit the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Font Tool")
        Me.btnCloseForm.UseCompatibleTextRendering = True
        Me.btnCloseForm.UseMnemonic = False
        Me.btnCloseForm.UseVisualStyleBackColor = False
        '
        'pPreview
        '
        Me.pPreview.AutoScroll = True
        Me.pPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pPreview.BackColor = System.Drawing.Color.Black
        Me.pPreview.Controls.Add(Me.preview)
        Me.pPreview.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pPreview.Location = New System.Drawing.Point(0, 271)
        Me.pPreview.Name = "pPreview"
        Me.pPreview.Size = New System.Drawing.Size(814, 305)
        Me.pPreview.TabIndex = 5
        '
        'preview
        '
        Me.preview.Location = New System.Drawing.Point(5, 5)
        Me.preview.Name = "preview"
        Me.preview.Size = New System.Drawing.Size(640, 341)
        Me.preview.TabIndex = 0
        Me.preview.TabStop = False
        '
        'pCols1
        '
        Me.pCols1.Controls.Add(Me.ucF)
        Me.pCols1.Controls.Add(Me.lblcolF)
        Me.pCols1.Controls.Add(Me.lblcolE)
        Me.pCols1.Controls.Add(Me.ucE)
        Me.pCols1.Controls.Add(Me.ucD)
        Me.pCols1.Controls.Add(Me.lblcolD)
        Me.pCols1.Controls.Add(Me.lblcolC)
        Me.pCols1.Controls.Add(Me.ucC)
        Me.pCols1.Controls.Add(Me.ucB)
        Me.pCols1.Controls.Add(Me.lblcolB)
        Me.pCols1.Controls.Add(Me.lblcol0A)
        Me.pCols1.Controls.Add(Me.ucA)
        Me.pCols1.Controls.Add(Me.uc9)
        Me.pCols1.Controls.Add(Me.lblcol9)
        Me.pCols1.Controls.Add(Me.lblcol8)
        Me.pCols1.Controls.Add(Me.uc8)
        Me.pCols1.Controls.Add(Me.uc7)
        Me.pCols1.Controls.Add(Me.lblcol7)
        Me.pCols1.Controls.Add(Me.lblcol6)
        Me.pCols1.Controls.Add(Me.uc6)
        Me.pCols1.Controls.Add(Me.uc5)
        Me.pCols1.Controls.Add(Me.lblcol5)
        Me.pCols1.Controls.Add(Me.lblcol4)
        Me.pCols1.Controls.Add(Me.uc4)
        Me.pCols1.Controls.Add(Me.uc3)
        Me.pCols1.Controls.Add(Me.lblcol3)
        Me.pCols1.Controls.Add(Me.lblcol2)
        Me.pCols1.Controls.Add(Me.uc2)
        Me.pCols1.Controls.Add(Me.uc1)
        Me.pCols1.Controls.Add(Me.lblcol1)
        Me.pCols1.Controls.Add(Me.lblcol0)
        Me.pCols1.Controls.Add(Me.uc0)
        Me.pCols1.Location = New System.Drawing.Point(716, 219)
        Me.pCols1.Name = "pCols1"
        Me.pCols1.Size = New System.Drawing.Size(85, 46)
        Me.pCols1.TabIndex = 3
        '
        'pchrs2
        '
        Me.pchrs2.Controls.Add(Me.c126)
        Me.pchrs2.Controls.Add(Me.c125)
        Me.pchrs2.Controls.Add(Me.c124)
        Me.pchrs2.Controls.Add(Me.c123)
        Me.pchrs2.Controls.Add(Me.c122)
        Me.pchrs2.Controls.Add(Me.c121)
        Me.pchrs2.Controls.Add(Me.c120)
        Me.pchrs2.Controls.Add(Me.c119)
        Me.pchrs2.Controls.Add(Me.c118)
        Me.pchrs2.Controls.Add(Me.c117)
        Me.pchrs2.Controls.Add(Me.c116)
        Me.pchrs2.Controls.Add(Me.c115)
        Me.pchrs2.Controls.Add(Me.c114)
        Me.pchrs2.Controls.Add(Me.c113)
        Me.pchrs2.Controls.Add(Me.c112)
        Me.pchrs2.Controls.Add(Me.c111)
        Me.pchrs2.Controls.Add(Me.c110)
        Me.pchrs2.Controls.Add(Me.c109)
        Me.pchrs2.Controls.Add(Me.c108)
        Me.pchrs2.Controls.Add(Me.c107)
        Me.pchrs2.Controls.Add(Me.c106)
        Me.pchrs2.Controls.Add(Me.c105)
        Me.pchrs2.Controls.Add(Me.c104)
        Me.pchrs2.Controls.Add(Me.c103)
        Me.pchrs2.Controls.Add(Me.c102)
        Me.pchrs2.Controls.Add(Me.c101)
        Me.pchrs2.Controls.Add(Me.c100)
        Me.pchrs2.Controls.Add(Me.c99)
        Me.pchrs2.Controls.Add(Me.c98)
        Me.pchrs2.Controls.Add(Me.c97)
        Me.pchrs2.Controls.Add(Me.c96)
        Me.pchrs2.Controls.Add(Me.c95)
        Me.pchrs2.Controls.Add(Me.c94)
        Me.pchrs2.Controls.Add(Me.c93)
        Me.pchrs2.Controls.Add(Me.c92)
        Me.pchrs2.Controls.Add(Me.c91)
        Me.pchrs2.Controls.Add(Me.c90)
        Me.pchrs2.Controls.Add(Me.c89)
        Me.pchrs2.Controls.Add(Me.c88)
        Me.pchrs2.Controls.Add(Me.c87)
        Me.pchrs2.Controls.Add(Me.c86)
        Me.pchrs2.Controls.Add(Me.c85)
        Me.pchrs2.Controls.Add(Me.c84)
        Me.pchrs2.Controls.Add(Me.c81)
        Me.pchrs2.Controls.Add(Me.c83)
        Me.pchrs2.Controls.Add(Me.c82)
        Me.pchrs2.Controls.Add(Me.c80)
        Me.pchrs2.Location = New System.Drawing.Point(3, 241)
        Me.pchrs2.Name = "pchrs2"
        Me.pchrs2.Size = New System.Drawing.Size(710, 23)
        Me.pchrs2.TabIndex = 2
        '
        'c122
        '
        Me.c122.Appearance = System.Windows.Forms.Appearance.Button
        Me.c122.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c122.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c122.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c122.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c122.ForeColor = System.Drawing.Color.White
        Me.c122.Location = New System.Drawing.Point(630, 0)
        Me.c122.Margin = New System.Windows.Forms.Padding(0)
        Me.c122.Name = "c122"
        Me.c122.Size = New System.Drawing.Size(15, 23)
        Me.c122.TabIndex = 42
        Me.c122.Text = "z"
        Me.c122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c122.UseCompatibleTextRendering = True
        Me.c122.UseMnemonic = False
        Me.c122.UseVisualStyleBackColor = False
        '
        'c121
        '
        Me.c121.Appearance = System.Windows.Forms.Appearance.Button
        Me.c121.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c121.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c121.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c121.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c121.ForeColor = System.Drawing.Color.White
        Me.c121.Location = New System.Drawing.Point(615, 0)
        Me.c121.Margin = New System.Windows.Forms.Padding(0)
        Me.c121.Name = "c121"
        Me.c121.Size = New System.Drawing.Size(15, 23)
        Me.c121.TabIndex = 41
        Me.c121.Text = "y"
        Me.c121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c121.UseCompatibleTextRendering = True
        Me.c121.UseMnemonic = False
        Me.c121.UseVisualStyleBackColor = False
        '
        'c120
        '
        Me.c120.Appearance = System.Windows.Forms.Appearance.Button
        Me.c120.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c120.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c120.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c120.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c120.ForeColor = System.Drawing.Color.White
        Me.c120.Location = New System.Drawing.Point(600, 0)
        Me.c120.Margin = New System.Windows.Forms.Padding(0)
        Me.c120.Name = "c120"
        Me.c120.Size = New System.Drawing.Size(15, 23)
        Me.c120.TabIndex = 40
        Me.c120.Text = "x"
        Me.c120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c120.UseCompatibleTextRendering = True
        Me.c120.UseMnemonic = False
        Me.c120.UseVisualStyleBackColor = False
        '
        'c119
        '
        Me.c119.Appearance = System.Windows.Forms.Appearance.Button
        Me.c119.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c119.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c119.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c119.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c119.ForeColor = System.Drawing.Color.White
        Me.c119.Location = New System.Drawing.Point(584, 0)
        Me.c119.Margin = New System.Windows.Forms.Padding(0)
        Me.c119.Name = "c119"
        Me.c119.Size = New System.Drawing.Size(16, 23)
        Me.c119.TabIndex = 39
        Me.c119.Text = "w"
        Me.c119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c119.UseCompatibleTextRendering = True
        Me.c119.UseMnemonic = False
        Me.c119.UseVisualStyleBackColor = False
        '
        'c118
        '
        Me.c118.Appearance = System.Windows.Forms.Appearance.Button
        Me.c118.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c118.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c118.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c118.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c118.ForeColor = System.Drawing.Color.White
        Me.c118.Location = New System.Drawing.Point(569, 0)
        Me.c118.Margin = New System.Windows.Forms.Padding(0)
        Me.c118.Name = "c118"
        Me.c118.Size = New System.Drawing.Size(15, 23)
        Me.c118.TabIndex = 38
        Me.c118.Text = "v"
        Me.c118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c118.UseCompatibleTextRendering = True
        Me.c118.UseMnemonic = False
        Me.c118.UseVisualStyleBackColor = False
        '
        'c117
        '
        Me.c117.Appearance = System.Windows.Forms.Appearance.Button
        Me.c117.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c117.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c117.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c117.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c117.ForeColor = System.Drawing.Color.White
        Me.c117.Location = New System.Drawing.Point(554, 0)
        Me.c117.Margin = New System.Windows.Forms.Padding(0)
        Me.c117.Name = "c117"
    End Sub

#End Region

End Class
