Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.c117.Margin = New System.Windows.Forms.Padding(0)
        Me.c117.Name = "c117"
        Me.c117.Size = New System.Drawing.Size(15, 23)
        Me.c117.TabIndex = 37
        Me.c117.Text = "u"
        Me.c117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c117.UseCompatibleTextRendering = True
        Me.c117.UseMnemonic = False
        Me.c117.UseVisualStyleBackColor = False
        '
        'c116
        '
        Me.c116.Appearance = System.Windows.Forms.Appearance.Button
        Me.c116.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c116.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c116.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c116.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c116.ForeColor = System.Drawing.Color.White
        Me.c116.Location = New System.Drawing.Point(540, 0)
        Me.c116.Margin = New System.Windows.Forms.Padding(0)
        Me.c116.Name = "c116"
        Me.c116.Size = New System.Drawing.Size(14, 23)
        Me.c116.TabIndex = 36
        Me.c116.Text = "t"
        Me.c116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c116.UseCompatibleTextRendering = True
        Me.c116.UseMnemonic = False
        Me.c116.UseVisualStyleBackColor = False
        '
        'c115
        '
        Me.c115.Appearance = System.Windows.Forms.Appearance.Button
        Me.c115.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c115.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c115.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c115.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c115.ForeColor = System.Drawing.Color.White
        Me.c115.Location = New System.Drawing.Point(525, 0)
        Me.c115.Margin = New System.Windows.Forms.Padding(0)
        Me.c115.Name = "c115"
        Me.c115.Size = New System.Drawing.Size(15, 23)
        Me.c115.TabIndex = 35
        Me.c115.Text = "s"
        Me.c115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c115.UseCompatibleTextRendering = True
        Me.c115.UseMnemonic = False
        Me.c115.UseVisualStyleBackColor = False
        '
        'c114
        '
        Me.c114.Appearance = System.Windows.Forms.Appearance.Button
        Me.c114.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c114.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c114.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c114.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c114.ForeColor = System.Drawing.Color.White
        Me.c114.Location = New System.Drawing.Point(510, 0)
        Me.c114.Margin = New System.Windows.Forms.Padding(0)
        Me.c114.Name = "c114"
        Me.c114.Size = New System.Drawing.Size(15, 23)
        Me.c114.TabIndex = 34
        Me.c114.Text = "r"
        Me.c114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c114.UseCompatibleTextRendering = True
        Me.c114.UseMnemonic = False
        Me.c114.UseVisualStyleBackColor = False
        '
        'c113
        '
        Me.c113.Appearance = System.Windows.Forms.Appearance.Button
        Me.c113.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c113.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c113.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c113.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c113.ForeColor = System.Drawing.Color.White
        Me.c113.Location = New System.Drawing.Point(495, 0)
        Me.c113.Margin = New System.Windows.Forms.Padding(0)
        Me.c113.Name = "c113"
        Me.c113.Size = New System.Drawing.Size(15, 23)
        Me.c113.TabIndex = 33
        Me.c113.Text = "q"
        Me.c113.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c113.UseCompatibleTextRendering = True
        Me.c113.UseMnemonic = False
        Me.c113.UseVisualStyleBackColor = False
        '
        'c112
        '
        Me.c112.Appearance = System.Windows.Forms.Appearance.Button
        Me.c112.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c112.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c112.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c112.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c112.ForeColor = System.Drawing.Color.White
        Me.c112.Location = New System.Drawing.Point(480, 0)
        Me.c112.Margin = New System.Windows.Forms.Padding(0)
        Me.c112.Name = "c112"
        Me.c112.Size = New System.Drawing.Size(15, 23)
        Me.c112.TabIndex = 32
        Me.c112.Text = "p"
        Me.c112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c112.UseCompatibleTextRendering = True
        Me.c112.UseMnemonic = False
        Me.c112.UseVisualStyleBackColor = False
        '
        'c111
        '
        Me.c111.Appearance = System.Windows.Forms.Appearance.Button
        Me.c111.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c111.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c111.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c111.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c111.ForeColor = System.Drawing.Color.White
        Me.c111.Location = New System.Drawing.Point(465, 0)
        Me.c111.Margin = New System.Windows.Forms.Padding(0)
        Me.c111.Name = "c111"
        Me.c111.Size = New System.Drawing.Size(15, 23)
        Me.c111.TabIndex = 31
        Me.c111.Text = "o"
        Me.c111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c111.UseCompatibleTextRendering = True
        Me.c111.UseMnemonic = False
        Me.c111.UseVisualStyleBackColor = False
        '
        'c110
        '
        Me.c110.Appearance = System.Windows.Forms.Appearance.Button
        Me.c110.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c110.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c110.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c110.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c110.ForeColor = System.Drawing.Color.White
        Me.c110.Location = New System.Drawing.Point(450, 0)
        Me.c110.Margin = New System.Windows.Forms.Padding(0)
        Me.c110.Name = "c110"
        Me.c110.Size = New System.Drawing.Size(15, 23)
        Me.c110.TabIndex = 30
        Me.c110.Text = "n"
        Me.c110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c110.UseCompatibleTextRendering = True
        Me.c110.UseMnemonic = False
        Me.c110.UseVisualStyleBackColor = False
        '
        'c109
        '
        Me.c109.Appearance = System.Windows.Forms.Appearance.Button
        Me.c109.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c109.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c109.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c109.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c109.ForeColor = System.Drawing.Color.White
        Me.c109.Location = New System.Drawing.Point(433, 0)
        Me.c109.Margin = New System.Windows.Forms.Padding(0)
        Me.c109.Name = "c109"
        Me.c109.Size = New System.Drawing.Size(17, 23)
        Me.c109.TabIndex = 29
        Me.c109.Text = "m"
        Me.c109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c109.UseCompatibleTextRendering = True
        Me.c109.UseMnemonic = False
        Me.c109.UseVisualStyleBackColor = False
        '
        'c108
        '
        Me.c108.Appearance = System.Windows.Forms.Appearance.Button
        Me.c108.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c108.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c108.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c108.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c108.ForeColor = System.Drawing.Color.White
        Me.c108.Location = New System.Drawing.Point(419, 0)
        Me.c108.Margin = New System.Windows.Forms.Padding(0)
        Me.c108.Name = "c108"
        Me.c108.Size = New System.Drawing.Size(14, 23)
        Me.c108.TabIndex = 28
        Me.c108.Text = "l"
        Me.c108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c108.UseCompatibleTextRendering = True
        Me.c108.UseMnemonic = False
        Me.c108.UseVisualStyleBackColor = False
        '
        'c107
        '
        Me.c107.Appearance = System.Windows.Forms.Appearance.Button
        Me.c107.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c107.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c107.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c107.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c107.ForeColor = System.Drawing.Color.White
        Me.c107.Location = New System.Drawing.Point(404, 0)
        Me.c107.Margin = New System.Windows.Forms.Padding(0)
        Me.c107.Name = "c107"
        Me.c107.Size = New System.Drawing.Size(15, 23)
        Me.c107.TabIndex = 27
        Me.c107.Text = "k"
        Me.c107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c107.UseCompatibleTextRendering = True
        Me.c107.UseMnemonic = False
        Me.c107.UseVisualStyleBackColor = False
        '
        'c106
        '
        Me.c106.Appearance = System.Windows.Forms.Appearance.Button
        Me.c106.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c106.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c106.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c106.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c106.ForeColor = System.Drawing.Color.White
        Me.c106.Location = New System.Drawing.Point(389, 0)
        Me.c106.Margin = New System.Windows.Forms.Padding(0)
        Me.c106.Name = "c106"
        Me.c106.Size = New System.Drawing.Size(15, 23)
        Me.c106.TabIndex = 26
        Me.c106.Text = "j"
        Me.c106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c106.UseCompatibleTextRendering = True
        Me.c106.UseMnemonic = False
        Me.c106.UseVisualStyleBackColor = False
        '
        'c105
        '
        Me.c105.Appearance = System.Windows.Forms.Appearance.Button
        Me.c105.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c105.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c105.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c105.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c105.ForeColor = System.Drawing.Color.White
        Me.c105.Location = New System.Drawing.Point(375, 0)
        Me.c105.Margin = New System.Windows.Forms.Padding(0)
        Me.c105.Name = "c105"
        Me.c105.Size = New System.Drawing.Size(14, 23)
        Me.c105.TabIndex = 25
        Me.c105.Text = "i"
        Me.c105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c105.UseCompatibleTextRendering = True
        Me.c105.UseMnemonic = False
        Me.c105.UseVisualStyleBackColor = False
        '
        'c104
        '
        Me.c104.Appearance = System.Windows.Forms.Appearance.Button
        Me.c104.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c104.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c104.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c104.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c104.ForeColor = System.Drawing.Color.White
        Me.c104.Location = New System.Drawing.Point(360, 0)
        Me.c104.Margin = New System.Windows.Forms.Padding(0)
        Me.c104.Name = "c104"
        Me.c104.Size = New System.Drawing.Size(15, 23)
        Me.c104.TabIndex = 24
        Me.c104.Text = "h"
        Me.c104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c104.UseCompatibleTextRendering = True
        Me.c104.UseMnemonic = False
        Me.c104.UseVisualStyleBackColor = False
        '
        'c103
        '
        Me.c103.Appearance = System.Windows.Forms.Appearance.Button
        Me.c103.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c103.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c103.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c103.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c103.ForeColor = System.Drawing.Color.White
        Me.c103.Location = New System.Drawing.Point(345, 0)
        Me.c103.Margin = New System.Windows.Forms.Padding(0)
        Me.c103.Name = "c103"
        Me.c103.Size = New System.Drawing.Size(15, 23)
        Me.c103.TabIndex = 23
        Me.c103.Text = "g"
        Me.c103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c103.UseCompatibleTextRendering = True
        Me.c103.UseMnemonic = False
        Me.c103.UseVisualStyleBackColor = False
        '
        'c102
        '
        Me.c102.Appearance = System.Windows.Forms.Appearance.Button
        Me.c102.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c102.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c102.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c102.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c102.ForeColor = System.Drawing.Color.White
        Me.c102.Location = New System.Drawing.Point(330, 0)
        Me.c102.Margin = New System.Windows.Forms.Padding(0)
        Me.c102.Name = "c102"
        Me.c102.Size = New System.Drawing.Size(15, 23)
        Me.c102.TabIndex = 22
        Me.c102.Text = "f"
        Me.c102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c102.UseCompatibleTextRendering = True
        Me.c102.UseMnemonic = False
        Me.c102.UseVisualStyleBackColor = False
        '
        'c101
        '
        Me.c101.Appearance = System.Windows.Forms.Appearance.Button
        Me.c101.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c101.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c101.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c101.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c101.ForeColor = System.Drawing.Color.White
        Me.c101.Location = New System.Drawing.Point(315, 0)
        Me.c101.Margin = New System.Windows.Forms.Padding(0)
        Me.c101.Name = "c101"
        Me.c101.Size = New System.Drawing.Size(15, 23)
        Me.c101.TabIndex = 21
        Me.c101.Text = "e"
        Me.c101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c101.UseCompatibleTextRendering = True
        Me.c101.UseMnemonic = False
        Me.c101.UseVisualStyleBackColor = False
        '
        'c100
        '
        Me.c100.Appearance = System.Windows.Forms.Appearance.Button
        Me.c100.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c100.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c100.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c100.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c100.ForeColor = System.Drawing.Color.White
        Me.c100.Location = New System.Drawing.Point(300, 0)
        Me.c100.Margin = New System.Windows.Forms.Padding(0)
        Me.c100.Name = "c100"
        Me.c100.Size = New System.Drawing.Size(15, 23)
        Me.c100.TabIndex = 20
        Me.c100.Text = "d"
        Me.c100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c100.UseCompatibleTextRendering = True
        Me.c100.UseMnemonic = False
        Me.c100.UseVisualStyleBackColor = False
        '
        'c99
        '
        Me.c99.Appearance = System.Windows.Forms.Appearance.Button
        Me.c99.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c99.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c99.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c99.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c99.ForeColor = System.Drawing.Color.White
        Me.c99.Location = New System.Drawing.Point(285, 0)
        Me.c99.Margin = New System.Windows.Forms.Padding(0)
        Me.c99.Name = "c99"
        Me.c99.Size = New System.Drawing.Size(15, 23)
        Me.c99.TabIndex = 19
        Me.c99.Text = "c"
        Me.c99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c99.UseCompatibleTextRendering = True
        Me.c99.UseMnemonic = False
        Me.c99.UseVisualStyleBackColor = False
        '
        'c98
        '
        Me.c98.Appearance = System.Windows.Forms.Appearance.Button
        Me.c98.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c98.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c98.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c98.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c98.ForeColor = System.Drawing.Color.White
        Me.c98.Location = New System.Drawing.Point(270, 0)
        Me.c98.Margin = New System.Windows.Forms.Padding(0)
        Me.c98.Name = "c98"
        Me.c98.Size = New System.Drawing.Size(15, 23)
        Me.c98.TabIndex = 18
        Me.c98.Text = "b"
        Me.c98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c98.UseCompatibleTextRendering = True
        Me.c98.UseMnemonic = False
        Me.c98.UseVisualStyleBackColor = False
        '
        'c97
        '
        Me.c97.Appearance = System.Windows.Forms.Appearance.Button
        Me.c97.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c97.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c97.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c97.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c97.ForeColor = System.Drawing.Color.White
        Me.c97.Location = New System.Drawing.Point(255, 0)
        Me.c97.Margin = New System.Windows.Forms.Padding(0)
        Me.c97.Name = "c97"
        Me.c97.Size = New System.Drawing.Size(15, 23)
        Me.c97.TabIndex = 17
        Me.c97.Text = "a"
        Me.c97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c97.UseCompatibleTextRendering = True
        Me.c97.UseMnemonic = False
        Me.c97.UseVisualStyleBackColor = False
        '
        'c90
        '
        Me.c90.Appearance = System.Windows.Forms.Appearance.Button
        Me.c90.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c90.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c90.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c90.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c90.ForeColor = System.Drawing.Color.White
        Me.c90.Location = New System.Drawing.Point(150, 0)
        Me.c90.Margin = New System.Windows.Forms.Padding(0)
        Me.c90.Name = "c90"
        Me.c90.Size = New System.Drawing.Size(15, 23)
        Me.c90.TabIndex = 10
        Me.c90.Text = "Z"
        Me.c90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c90.UseCompatibleTextRendering = True
        Me.c90.UseMnemonic = False
        Me.c90.UseVisualStyleBackColor = False
        '
        'c89
        '
        Me.c89.Appearance = System.Windows.Forms.Appearance.Button
        Me.c89.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c89.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c89.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c89.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c89.ForeColor = System.Drawing.Color.White
        Me.c89.Location = New System.Drawing.Point(135, 0)
        Me.c89.Margin = New System.Windows.Forms.Padding(0)
        Me.c89.Name = "c89"
        Me.c89.Size = New System.Drawing.Size(15, 23)
        Me.c89.TabIndex = 9
        Me.c89.Text = "Y"
        Me.c89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c89.UseCompatibleTextRendering = True
        Me.c89.UseMnemonic = False
        Me.c89.UseVisualStyleBackColor = False
        '
        'c88
        '
        Me.c88.Appearance = System.Windows.Forms.Appearance.Button
        Me.c88.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c88.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c88.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c88.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c88.ForeColor = System.Drawing.Color.White
        Me.c88.Location = New System.Drawing.Point(121, 0)
        Me.c88.Margin = New System.Windows.Forms.Padding(0)
        Me.c88.Name = "c88"
        Me.c88.Size = New System.Drawing.Size(14, 23)
        Me.c88.TabIndex = 8
        Me.c88.Text = "X"
        Me.c88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c88.UseCompatibleTextRendering = True
        Me.c88.UseMnemonic = False
        Me.c88.UseVisualStyleBackColor = False
        '
        'c87
        '
        Me.c87.Appearance = System.Windows.Forms.Appearance.Button
        Me.c87.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c87.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c87.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c87.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c87.ForeColor = System.Drawing.Color.White
        Me.c87.Location = New System.Drawing.Point(104, 0)
        Me.c87.Margin = New System.Windows.Forms.Padding(0)
        Me.c87.Name = "c87"
        Me.c87.Size = New System.Drawing.Size(17, 23)
        Me.c87.TabIndex = 7
        Me.c87.Text = "W"
        Me.c87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c87.UseCompatibleTextRendering = True
        Me.c87.UseMnemonic = False
        Me.c87.UseVisualStyleBackColor = False
        '
        'c86
        '
        Me.c86.Appearance = System.Windows.Forms.Appearance.Button
        Me.c86.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c86.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c86.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c86.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c86.ForeColor = System.Drawing.Color.White
        Me.c86.Location = New System.Drawing.Point(90, 0)
        Me.c86.Margin = New System.Windows.Forms.Padding(0)
        Me.c86.Name = "c86"
        Me.c86.Size = New System.Drawing.Size(14, 23)
        Me.c86.TabIndex = 6
        Me.c86.Text = "V"
        Me.c86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c86.UseCompatibleTextRendering = True
        Me.c86.UseMnemonic = False
        Me.c86.UseVisualStyleBackColor = False
        '
        'c85
        '
        Me.c85.Appearance = System.Windows.Forms.Appearance.Button
        Me.c85.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c85.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c85.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c85.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c85.ForeColor = System.Drawing.Color.White
        Me.c85.Location = New System.Drawing.Point(75, 0)
        Me.c85.Margin = New System.Windows.Forms.Padding(0)
        Me.c85.Name = "c85"
        Me.c85.Size = New System.Drawing.Size(15, 23)
        Me.c85.TabIndex = 5
        Me.c85.Text = "U"
        Me.c85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c85.UseCompatibleTextRendering = True
        Me.c85.UseMnemonic = False
        Me.c85.UseVisualStyleBackColor = False
        '
        'c84
        '
        Me.c84.Appearance = System.Windows.Forms.Appearance.Button
        Me.c84.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c84.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c84.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c84.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c84.ForeColor = System.Drawing.Color.White
        Me.c84.Location = New System.Drawing.Point(60, 0)
        Me.c84.Margin = New System.Windows.Forms.Padding(0)
        Me.c84.Name = "c84"
        Me.c84.Size = New System.Drawing.Size(15, 23)
        Me.c84.TabIndex = 4
        Me.c84.Text = "T"
        Me.c84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c84.UseCompatibleTextRendering = True
        Me.c84.UseMnemonic = False
        Me.c84.UseVisualStyleBackColor = False
        '
        'c81
        '
        Me.c81.Appearance = System.Windows.Forms.Appearance.Button
        Me.c81.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c81.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c81.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c81.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c81.ForeColor = System.Drawing.Color.White
        Me.c81.Location = New System.Drawing.Point(15, 0)
        Me.c81.Margin = New System.Windows.Forms.Padding(0)
        Me.c81.Name = "c81"
        Me.c81.Size = New System.Drawing.Size(15, 23)
        Me.c81.TabIndex = 3
        Me.c81.Text = "Q"
        Me.c81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c81.UseCompatibleTextRendering = True
        Me.c81.UseMnemonic = False
        Me.c81.UseVisualStyleBackColor = False
        '
        'c83
        '
        Me.c83.Appearance = System.Windows.Forms.Appearance.Button
        Me.c83.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c83.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c83.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c83.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c83.ForeColor = System.Drawing.Color.White
        Me.c83.Location = New System.Drawing.Point(45, 0)
        Me.c83.Margin = New System.Windows.Forms.Padding(0)
        Me.c83.Name = "c83"
        Me.c83.Size = New System.Drawing.Size(15, 23)
        Me.c83.TabIndex = 2
        Me.c83.Text = "S"
        Me.c83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c83.UseCompatibleTextRendering = True
        Me.c83.UseMnemonic = False
        Me.c83.UseVisualStyleBackColor = False
        '
        'c82
        '
        Me.c82.Appearance = System.Windows.Forms.Appearance.Button
        Me.c82.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c82.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c82.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c82.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c82.ForeColor = System.Drawing.Color.White
        Me.c82.Location = New System.Drawing.Point(30, 0)
        Me.c82.Margin = New System.Windows.Forms.Padding(0)
        Me.c82.Name = "c82"
        Me.c82.Size = New System.Drawing.Size(15, 23)
        Me.c82.TabIndex = 1
        Me.c82.Text = "R"
        Me.c82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c82.UseCompatibleTextRendering = True
        Me.c82.UseMnemonic = False
        Me.c82.UseVisualStyleBackColor = False
        '
        'c80
        '
        Me.c80.Appearance = System.Windows.Forms.Appearance.Button
        Me.c80.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c80.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c80.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c80.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c80.ForeColor = System.Drawing.Color.White
        Me.c80.Location = New System.Drawing.Point(0, 0)
        Me.c80.Margin = New System.Windows.Forms.Padding(0)
        Me.c80.Name = "c80"
        Me.c80.Size = New System.Drawing.Size(15, 23)
        Me.c80.TabIndex = 0
        Me.c80.Text = "P"
        Me.c80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c80.UseCompatibleTextRendering = True
        Me.c80.UseMnemonic = False
        Me.c80.UseVisualStyleBackColor = False
        '
        'pchrs1
        '
        Me.pchrs1.Controls.Add(Me.c79)
        Me.pchrs1.Controls.Add(Me.c78)
        Me.pchrs1.Controls.Add(Me.c77)
        Me.pchrs1.Controls.Add(Me.c76)
        Me.pchrs1.Controls.Add(Me.c75)
        Me.pchrs1.Controls.Add(Me.c74)
        Me.pchrs1.Controls.Add(Me.c73)
        Me.pchrs1.Controls.Add(Me.c72)
        Me.pchrs1.Controls.Add(Me.c71)
        Me.pchrs1.Controls.Add(Me.c70)
        Me.pchrs1.Controls.Add(Me.c69)
        Me.pchrs1.Controls.Add(Me.c68)
        Me.pchrs1.Controls.Add(Me.c67)
        Me.pchrs1.Controls.Add(Me.c66)
        Me.pchrs1.Controls.Add(Me.c65)
        Me.pchrs1.Controls.Add(Me.c64)
        Me.pchrs1.Controls.Add(Me.c63)
        Me.pchrs1.Controls.Add(Me.c62)
        Me.pchrs1.Controls.Add(Me.c61)
        Me.pchrs1.Controls.Add(Me.c60)
        Me.pchrs1.Controls.Add(Me.c59)
        Me.pchrs1.Controls.Add(Me.c58)
        Me.pchrs1.Controls.Add(Me.c57)
        Me.pchrs1.Controls.Add(Me.c56)
        Me.pchrs1.Controls.Add(Me.c55)
        Me.pchrs1.Controls.Add(Me.c54)
        Me.pchrs1.Controls.Add(Me.c53)
        Me.pchrs1.Controls.Add(Me.c52)
        Me.pchrs1.Controls.Add(Me.c51)
        Me.pchrs1.Controls.Add(Me.c50)
        Me.pchrs1.Controls.Add(Me.c49)
        Me.pchrs1.Controls.Add(Me.c48)
        Me.pchrs1.Controls.Add(Me.c47)
        Me.pchrs1.Controls.Add(Me.c46)
        Me.pchrs1.Controls.Add(Me.c45)
        Me.pchrs1.Controls.Add(Me.c44)
        Me.pchrs1.Controls.Add(Me.c43)
        Me.pchrs1.Controls.Add(Me.c42)
        Me.pchrs1.Controls.Add(Me.c41)
        Me.pchrs1.Controls.Add(Me.c40)
        Me.pchrs1.Controls.Add(Me.c39)
        Me.pchrs1.Controls.Add(Me.c38)
        Me.pchrs1.Controls.Add(Me.c37)
        Me.pchrs1.Controls.Add(Me.c34)
        Me.pchrs1.Controls.Add(Me.c36)
        Me.pchrs1.Controls.Add(Me.c35)
        Me.pchrs1.Controls.Add(Me.c33)
        Me.pchrs1.Location = New System.Drawing.Point(3, 218)
        Me.pchrs1.Name = "pchrs1"
        Me.pchrs1.Size = New System.Drawing.Size(710, 23)
        Me.pchrs1.TabIndex = 1
        '
        'c79
        '
        Me.c79.Appearance = System.Windows.Forms.Appearance.Button
        Me.c79.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c79.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.c79.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c79.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c79.ForeColor = System.Drawing.Color.White
        Me.c79.Location = New System.Drawing.Point(690, 0)
        Me.c79.Margin = New System.Windows.Forms.Padding(0)
        Me.c79.Name = "c79"
        Me.c79.Size = New System.Drawing.Size(16, 23)
        Me.c79.TabIndex = 46
        Me.c79.Text = "O"
        Me.c79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c79.UseCompatibleTextRendering = True
        Me.c79.UseMnemonic = False
        Me.c79.UseVisualStyleBackColor = False
        '
        'c78
        '
        Me.c78.Appearance = System.Windows.Forms.Appearance.Button
        Me.c78.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c78.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c78.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c78.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c78.ForeColor = System.Drawing.Color.White
        Me.c78.Location = New System.Drawing.Point(675, 0)
        Me.c78.Margin = New System.Windows.Forms.Padding(0)
        Me.c78.Name = "c78"
        Me.c78.Size = New System.Drawing.Size(15, 23)
        Me.c78.TabIndex = 45
        Me.c78.Text = "N"
        Me.c78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c78.UseCompatibleTextRendering = True
        Me.c78.UseMnemonic = False
        Me.c78.UseVisualStyleBackColor = False
        '
        'c77
        '
        Me.c77.Appearance = System.Windows.Forms.Appearance.Button
        Me.c77.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c77.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c77.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c77.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c77.ForeColor = System.Drawing.Color.White
        Me.c77.Location = New System.Drawing.Point(658, 0)
        Me.c77.Margin = New System.Windows.Forms.Padding(0)
        Me.c77.Name = "c77"
        Me.c77.Size = New System.Drawing.Size(17, 23)
        Me.c77.TabIndex = 44
        Me.c77.Text = "M"
        Me.c77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c77.UseCompatibleTextRendering = True
        Me.c77.UseMnemonic = False
        Me.c77.UseVisualStyleBackColor = False
        '
        'c76
        '
        Me.c76.Appearance = System.Windows.Forms.Appearance.Button
        Me.c76.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c76.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c76.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c76.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c76.ForeColor = System.Drawing.Color.White
        Me.c76.Location = New System.Drawing.Point(643, 0)
        Me.c76.Margin = New System.Windows.Forms.Padding(0)
        Me.c76.Name = "c76"
        Me.c76.Size = New System.Drawing.Size(15, 23)
        Me.c76.TabIndex = 43
        Me.c76.Text = "L"
        Me.c76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c76.UseCompatibleTextRendering = True
        Me.c76.UseMnemonic = False
        Me.c76.UseVisualStyleBackColor = False
        '
        'c75
        '
        Me.c75.Appearance = System.Windows.Forms.Appearance.Button
        Me.c75.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c75.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c75.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c75.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c75.ForeColor = System.Drawing.Color.White
        Me.c75.Location = New System.Drawing.Point(628, 0)
        Me.c75.Margin = New System.Windows.Forms.Padding(0)
        Me.c75.Name = "c75"
        Me.c75.Size = New System.Drawing.Size(15, 23)
        Me.c75.TabIndex = 42
        Me.c75.Text = "K"
        Me.c75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c75.UseCompatibleTextRendering = True
        Me.c75.UseMnemonic = False
        Me.c75.UseVisualStyleBackColor = False
        '
        'c74
        '
        Me.c74.Appearance = System.Windows.Forms.Appearance.Button
        Me.c74.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c74.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c74.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c74.ForeColor = System.Drawing.Color.White
        Me.c74.Location = New System.Drawing.Point(613, 0)
        Me.c74.Margin = New System.Windows.Forms.Padding(0)
        Me.c74.Name = "c74"
        Me.c74.Size = New System.Drawing.Size(15, 23)
        Me.c74.TabIndex = 41
        Me.c74.Text = "J"
        Me.c74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c74.UseCompatibleTextRendering = True
        Me.c74.UseMnemonic = False
        Me.c74.UseVisualStyleBackColor = False
        '
        'c73
        '
        Me.c73.Appearance = System.Windows.Forms.Appearance.Button
        Me.c73.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c73.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c73.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c73.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c73.ForeColor = System.Drawing.Color.White
        Me.c73.Location = New System.Drawing.Point(600, 0)
        Me.c73.Margin = New System.Windows.Forms.Padding(0)
        Me.c73.Name = "c73"
        Me.c73.Size = New System.Drawing.Size(13, 23)
        Me.c73.TabIndex = 40
        Me.c73.Text = "I"
        Me.c73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c73.UseCompatibleTextRendering = True
        Me.c73.UseMnemonic = False
        Me.c73.UseVisualStyleBackColor = False
        '
        'c72
        '
        Me.c72.Appearance = System.Windows.Forms.Appearance.Button
        Me.c72.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c72.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c72.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c72.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c72.ForeColor = System.Drawing.Color.White
        Me.c72.Location = New System.Drawing.Point(585, 0)
        Me.c72.Margin = New System.Windows.Forms.Padding(0)
        Me.c72.Name = "c72"
        Me.c72.Size = New System.Drawing.Size(15, 23)
        Me.c72.TabIndex = 39
        Me.c72.Text = "H"
        Me.c72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c72.UseCompatibleTextRendering = True
        Me.c72.UseMnemonic = False
        Me.c72.UseVisualStyleBackColor = False
        '
        'c71
        '
        Me.c71.Appearance = System.Windows.Forms.Appearance.Button
        Me.c71.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c71.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c71.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c71.ForeColor = System.Drawing.Color.White
        Me.c71.Location = New System.Drawing.Point(570, 0)
        Me.c71.Margin = New System.Windows.Forms.Padding(0)
        Me.c71.Name = "c71"
        Me.c71.Size = New System.Drawing.Size(15, 23)
        Me.c71.TabIndex = 38
        Me.c71.Text = "G"
        Me.c71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c71.UseCompatibleTextRendering = True
        Me.c71.UseMnemonic = False
        Me.c71.UseVisualStyleBackColor = False
        '
        'c70
        '
        Me.c70.Appearance = System.Windows.Forms.Appearance.Button
        Me.c70.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c70.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c70.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c70.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c70.ForeColor = System.Drawing.Color.White
        Me.c70.Location = New System.Drawing.Point(555, 0)
        Me.c70.Margin = New System.Windows.Forms.Padding(0)
        Me.c70.Name = "c70"
        Me.c70.Size = New System.Drawing.Size(15, 23)
        Me.c70.TabIndex = 37
        Me.c70.Text = "F"
        Me.c70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c70.UseCompatibleTextRendering = True
        Me.c70.UseMnemonic = False
        Me.c70.UseVisualStyleBackColor = False
        '
        'c69
        '
        Me.c69.Appearance = System.Windows.Forms.Appearance.Button
        Me.c69.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c69.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c69.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c69.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c69.ForeColor = System.Drawing.Color.White
        Me.c69.Location = New System.Drawing.Point(540, 0)
        Me.c69.Margin = New System.Windows.Forms.Padding(0)
        Me.c69.Name = "c69"
        Me.c69.Size = New System.Drawing.Size(15, 23)
        Me.c69.TabIndex = 36
        Me.c69.Text = "E"
        Me.c69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c69.UseCompatibleTextRendering = True
        Me.c69.UseMnemonic = False
        Me.c69.UseVisualStyleBackColor = False
        '
        'c68
        '
        Me.c68.Appearance = System.Windows.Forms.Appearance.Button
        Me.c68.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c68.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c68.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c68.ForeColor = System.Drawing.Color.White
        Me.c68.Location = New System.Drawing.Point(525, 0)
        Me.c68.Margin = New System.Windows.Forms.Padding(0)
        Me.c68.Name = "c68"
        Me.c68.Size = New System.Drawing.Size(15, 23)
        Me.c68.TabIndex = 35
        Me.c68.Text = "D"
        Me.c68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c68.UseCompatibleTextRendering = True
        Me.c68.UseMnemonic = False
        Me.c68.UseVisualStyleBackColor = False
        '
        'c67
        '
        Me.c67.Appearance = System.Windows.Forms.Appearance.Button
        Me.c67.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c67.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c67.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c67.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c67.ForeColor = System.Drawing.Color.White
        Me.c67.Location = New System.Drawing.Point(510, 0)
        Me.c67.Margin = New System.Windows.Forms.Padding(0)
        Me.c67.Name = "c67"
        Me.c67.Size = New System.Drawing.Size(15, 23)
        Me.c67.TabIndex = 34
        Me.c67.Text = "C"
        Me.c67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c67.UseCompatibleTextRendering = True
        Me.c67.UseMnemonic = False
        Me.c67.UseVisualStyleBackColor = False
        '
        'c66
        '
        Me.c66.Appearance = System.Windows.Forms.Appearance.Button
        Me.c66.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c66.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c66.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c66.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c66.ForeColor = System.Drawing.Color.White
        Me.c66.Location = New System.Drawing.Point(495, 0)
        Me.c66.Margin = New System.Windows.Forms.Padding(0)
        Me.c66.Name = "c66"
        Me.c66.Size = New System.Drawing.Size(15, 23)
        Me.c66.TabIndex = 33
        Me.c66.Text = "B"
        Me.c66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c66.UseCompatibleTextRendering = True
        Me.c66.UseMnemonic = False
        Me.c66.UseVisualStyleBackColor = False
        '
        'c65
        '
        Me.c65.Appearance = System.Windows.Forms.Appearance.Button
        Me.c65.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.c65.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.c65.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c65.ForeColor = System.Drawing.Color.White
        Me.c65.Location = New System.Drawing.Point(480, 0)
        Me.c65.Margin = New System.Windows.Forms.Padding(0)
        Me.c65.Name = "c65"
        Me.c65.Size = New System.Drawing.Size(15, 23)
        Me.c65.TabIndex = 32
        Me.c65.Text = "A"
        Me.c65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.c65.UseCompatibleTextRendering = True
        Me.c65.UseMnemonic = False
        Me.c65.UseVisualStyleBackColor = False
        '
        'selExport
        '
        Me.selExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.selExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.selExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.selExport.Items.AddRange(New Object() {"FENVALIN", "ATEF", "PNG", "BMP", "GIF", "ICO", "EMF", "JPG", "TIF", "WMF", "ANS", "ASC", "PCB", "AVT", "WC2", "WC3", "BIN"})
        Me.selExport.Location = New System.Drawing.Point(600, 168)
        Me.selExport.Name = "selExport"
        Me.selExport.Size = New System.Drawing.Size(60, 21)
        Me.selExport.TabIndex = 8
        '
        'lblExport
        '
        Me.lblExport.BackColor = System.Drawing.Color.Transparent
        Me.lblExport.Font = New System.Drawing.Font("Franklin Gothic Medium", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExport.ForeColor = System.Drawing.Color.White
        Me.lblExport.Location = New System.Drawing.Point(595, 193)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.Size = New System.Drawing.Size(80, 15)
        Me.lblExport.TabIndex = 9
        Me.lblExport.Text = "Type"
        Me.lblExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExport.UseCompatibleTextRendering = True
        Me.lblExport.UseMnemonic = False
        '
        'lblCnt
        '
        Me.lblCnt.BackColor = System.Drawing.Color.Transparent
        Me.lblCnt.ForeColor = System.Drawing.Color.White
        Me.lblCnt.Location = New System.Drawing.Point(133, 183)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(75, 15)
        Me.lblCnt.TabIndex = 15
        Me.lblCnt.Text = "00/00"
        Me.lblCnt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCnt.UseCompatibleTextRendering = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'btnSysTools
        '
        Me.btnSysTools.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

End Class
