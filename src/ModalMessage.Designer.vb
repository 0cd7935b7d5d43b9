<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModalMessage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.btnOver = New System.Windows.Forms.Button()
        Me.btnSkip = New System.Windows.Forms.Button()
        Me.btnDupe = New System.Windows.Forms.Button()
        Me.btnRen = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MsgTitle = New System.Windows.Forms.Label()
        Me.pDupeOptions = New System.Windows.Forms.FlowLayoutPanel()
        Me.pOkOnly = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOkay = New System.Windows.Forms.Button()
        Me.Msg = New System.Windows.Forms.RichTextBox()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pDupeOptions.SuspendLayout()
        Me.pOkOnly.SuspendLayout()
        Me.SuspendLayout()
        '
        'icoWarning
        '
        Me.icoWarning.BackgroundImage = My.Resources.Resources.icoInfo
        Me.icoWarning.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.icoWarning.Location = New System.Drawing.Point(6, 32)
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.Size = New System.Drawing.Size(74, 67)
        Me.icoWarning.TabIndex = 1
        Me.icoWarning.TabStop = False
        '
        'btnOver
        '
        Me.btnOver.AutoEllipsis = True
        Me.btnOver.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOver.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOver.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnOver.FlatAppearance.BorderSize = 0
        Me.btnOver.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOver.ForeColor = System.Drawing.Color.White
        Me.btnOver.Location = New System.Drawing.Point(163, 3)
        Me.btnOver.Name = "btnOver"
        Me.btnOver.Size = New System.Drawing.Size(135, 31)
        Me.btnOver.TabIndex = 1
        Me.btnOver.Text = "&Overwrite Existing"
        Me.btnOver.UseCompatibleTextRendering = True
        Me.btnOver.UseVisualStyleBackColor = False
        '
        'btnSkip
        '
        Me.btnSkip.AutoEllipsis = True
        Me.btnSkip.BackColor = System.Drawing.Color.Navy
        Me.btnSkip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSkip.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnSkip.FlatAppearance.BorderSize = 0
        Me.btnSkip.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSkip.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkip.ForeColor = System.Drawing.Color.White
        Me.btnSkip.Location = New System.Drawing.Point(304, 3)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(76, 31)
        Me.btnSkip.TabIndex = 4
        Me.btnSkip.Text = "&Skip"
        Me.btnSkip.UseCompatibleTextRendering = True
        Me.btnSkip.UseVisualStyleBackColor = False
        '
        'btnDupe
        '
        Me.btnDupe.AutoEllipsis = True
        Me.btnDupe.BackColor = System.Drawing.Color.Maroon
        Me.btnDupe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDupe.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.btnDupe.FlatAppearance.BorderSize = 0
        Me.btnDupe.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDupe.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDupe.ForeColor = System.Drawing.Color.White
        Me.btnDupe.Location = New System.Drawing.Point(386, 3)
        Me.btnDupe.Name = "btnDupe"
        Me.btnDupe.Size = New System.Drawing.Size(111, 31)
        Me.btnDupe.TabIndex = 2
        Me.btnDupe.Text = "&Ignore && Add"
        Me.btnDupe.UseCompatibleTextRendering = True
        Me.btnDupe.UseVisualStyleBackColor = False
        '
        'btnRen
        '
        Me.btnRen.AutoEllipsis = True
        Me.btnRen.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnRen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRen.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.btnRen.FlatAppearance.BorderSize = 0
        Me.btnRen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRen.ForeColor = System.Drawing.Color.White
        Me.btnRen.Location = New System.Drawing.Point(3, 3)
        Me.btnRen.Name = "btnRen"
        Me.btnRen.Size = New System.Drawing.Size(154, 31)
        Me.btnRen.TabIndex = 3
        Me.btnRen.Text = "Auto-&Rename && Add"
        Me.btnRen.UseCompatibleTextRendering = True
        Me.btnRen.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.AutoEllipsis = True
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Yellow
        Me.Button1.Location = New System.Drawing.Point(500, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 31)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "&Abort"
        Me.Button1.UseCompatibleTextRendering = True
        Me.Button1.UseVisualStyleBackColor = False
        '
        'MsgTitle
        '
        Me.MsgTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgTitle.ForeColor = System.Drawing.Color.White
        Me.MsgTitle.Location = New System.Drawing.Point(90, 5)
        Me.MsgTitle.Name = "MsgTitle"
        Me.MsgTitle.Size = New System.Drawing.Size(440, 22)
        Me.MsgTitle.TabIndex = 11
        Me.MsgTitle.Text = "Message Title"
        '
        'pDupeOptions
        '
        Me.pDupeOptions.BackColor = System.Drawing.Color.Transparent
        Me.pDupeOptions.Controls.Add(Me.btnRen)
        Me.pDupeOptions.Controls.Add(Me.btnOver)
        Me.pDupeOptions.Controls.Add(Me.btnSkip)
        Me.pDupeOptions.Controls.Add(Me.btnDupe)
        Me.pDupeOptions.Controls.Add(Me.Button1)
        Me.pDupeOptions.Location = New System.Drawing.Point(6, 124)
        Me.pDupeOptions.Name = "pDupeOptions"
        Me.pDupeOptions.Size = New System.Drawing.Size(577, 40)
        Me.pDupeOptions.TabIndex = 12
        '
        'pOkOnly
        '
        Me.pOkOnly.BackColor = System.Drawing.Color.Transparent
        Me.pOkOnly.Controls.Add(Me.btnOkay)
        Me.pOkOnly.Location = New System.Drawing.Point(6, 124)
        Me.pOkOnly.Name = "pOkOnly"
        Me.pOkOnly.Size = New System.Drawing.Size(577, 40)
        Me.pOkOnly.TabIndex = 13
        Me.pOkOnly.Visible = False
        '
        'btnOkay
        '
        Me.btnOkay.AutoEllipsis = True
        Me.btnOkay.BackColor = System.Drawing.Color.Green
        Me.btnOkay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOkay.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnOkay.FlatAppearance.BorderSize = 0
        Me.btnOkay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOkay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOkay.ForeColor = System.Drawing.Color.White
        Me.btnOkay.Location = New System.Drawing.Point(3, 3)
        Me.btnOkay.Name = "btnOkay"
        Me.btnOkay.Size = New System.Drawing.Size(135, 31)
        Me.btnOkay.TabIndex = 2
        Me.btnOkay.Text = "&Okay"
        Me.btnOkay.UseCompatibleTextRendering = True
        Me.btnOkay.UseVisualStyleBackColor = False
        '
        'Msg
        '
        Me.Msg.AcceptsTab = True
        Me.Msg.BackColor = System.Drawing.Color.White
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Msg.DetectUrls = False
        Me.Msg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Msg.ForeColor = System.Drawing.Color.Navy
        Me.Msg.Location = New System.Drawing.Point(86, 32)
        Me.Msg.Margin = New System.Windows.Forms.Padding(5)
        Me.Msg.Name = "Msg"
        Me.Msg.ReadOnly = True
        Me.Msg.RightMargin = 490
        Me.Msg.Size = New System.Drawing.Size(494, 86)
        Me.Msg.TabIndex = 14
        Me.Msg.Text = "Your Custom Message Here"
        '
        'ModalMessage
        '
        Me.AcceptButton = Me.btnOver
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.CancelButton = Me.btnSkip
        Me.ClientSize = New System.Drawing.Size(595, 165)
        Me.ControlBox = False
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.pDupeOptions)
        Me.Controls.Add(Me.MsgTitle)
        Me.Controls.Add(Me.icoWarning)
        Me.Controls.Add(Me.pOkOnly)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModalMessage"
        Me.Opacity = 0.95R
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pDupeOptions.ResumeLayout(False)
        Me.pOkOnly.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents icoWarning As System.Windows.Forms.PictureBox
    Friend WithEvents btnOver As System.Windows.Forms.Button
    Friend WithEvents btnSkip As System.Windows.Forms.Button
    Friend WithEvents btnDupe As System.Windows.Forms.Button
    Friend WithEvents btnRen As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MsgTitle As System.Windows.Forms.Label
    Friend WithEvents pDupeOptions As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pOkOnly As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnOkay As System.Windows.Forms.Button
    Friend WithEvents Msg As System.Windows.Forms.RichTextBox
End Class
