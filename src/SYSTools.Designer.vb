<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SYSTools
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
        Me.txtFileInput = New PellaVik.InputFile()
        Me.txtDirectoryOutput = New PellaVik.InputOutputDirectory()
        Me.bUnpack = New System.Windows.Forms.CheckBox()
        Me.btnStart = New PellaVik.GradientFilledButton()
        Me.btnExit = New PellaVik.GradientFilledButton()
        Me.txtNumProc = New PellaVik.MyLabel()
        Me.MyLabel1 = New PellaVik.MyLabel()
        Me.bCreateXML = New System.Windows.Forms.CheckBox()
        Me.bKeepPacked = New System.Windows.Forms.CheckBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtFileInput
        '
        Me.txtFileInput.ButtonBackColor = System.Drawing.SystemColors.Control
        Me.txtFileInput.ButtonFlatAppearance = System.Windows.Forms.FlatStyle.Standard
        Me.txtFileInput.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileInput.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFileInput.ButtonTextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtFileInput.FileDialogTag = Nothing
        Me.txtFileInput.FileName = ""
        Me.txtFileInput.Filter = "Font Files (*.TDFX)|*.TDFX|All Files (*.*)|*.*"
        Me.txtFileInput.InitialDirectory = "C:\Users\Alex\Desktop"
        Me.txtFileInput.LabelBackColor = System.Drawing.Color.Transparent
        Me.txtFileInput.LabelFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileInput.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFileInput.LabelText = "Input File:"
        Me.txtFileInput.Location = New System.Drawing.Point(125, 55)
        Me.txtFileInput.Name = "txtFileInput"
        Me.txtFileInput.offset = 10
        Me.txtFileInput.ReadOnlyChecked = False
        Me.txtFileInput.Size = New System.Drawing.Size(399, 20)
        Me.txtFileInput.TabIndex = 0
        '
        'txtDirectoryOutput
        '
        Me.txtDirectoryOutput.ButtonBackColor = System.Drawing.SystemColors.Control
        Me.txtDirectoryOutput.ButtonFlatAppearance = System.Windows.Forms.FlatStyle.Standard
        Me.txtDirectoryOutput.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirectoryOutput.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDirectoryOutput.ButtonTextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtDirectoryOutput.FolderTag = Nothing
        Me.txtDirectoryOutput.LabelBackColor = System.Drawing.Color.Transparent
        Me.txtDirectoryOutput.LabelFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDirectoryOutput.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtDirectoryOutput.LabelText = "Output Directory:"
        Me.txtDirectoryOutput.Location = New System.Drawing.Point(125, 81)
        Me.txtDirectoryOutput.Name = "txtDirectoryOutput"
        Me.txtDirectoryOutput.offset = 10
        Me.txtDirectoryOutput.RootFolder = "0"
        Me.txtDirectoryOutput.SelectedPath = ""
        Me.txtDirectoryOutput.Size = New System.Drawing.Size(399, 20)
        Me.txtDirectoryOutput.TabIndex = 3
        '
        'bUnpack
        '
        Me.bUnpack.AutoSize = True
        Me.bUnpack.BackColor = System.Drawing.Color.Transparent
        Me.bUnpack.Checked = True
        Me.bUnpack.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bUnpack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bUnpack.Location = New System.Drawing.Point(107, 119)
        Me.bUnpack.Name = "bUnpack"
        Me.bUnpack.Size = New System.Drawing.Size(88, 17)
        Me.bUnpack.TabIndex = 6
        Me.bUnpack.Text = "Unpack Files"
        Me.bUnpack.UseVisualStyleBackColor = False
        '
        'btnStart
        '
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStart.EndColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnStart.EndOffset = 1
        Me.btnStart.FillDirection = GradientFilledButton.GradientFill.FillDirection.TopToBottom
        Me.btnStart.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.White
        Me.btnStart.Location = New System.Drawing.Point(185, 179)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 30)
        Me.btnStart.StartColor = System.Drawing.Color.Lime
        Me.btnStart.StartOffset = 1
        Me.btnStart.TabIndex = 7
        Me.btnStart.Text = "Start"
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.EndColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.EndOffset = 1
        Me.btnExit.FillDirection = GradientFilledButton.GradientFill.FillDirection.TopToBottom
        Me.btnExit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(289, 179)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 30)
        Me.btnExit.StartColor = System.Drawing.Color.Red
        Me.btnExit.StartOffset = 1
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "Exit"
        '
        'txtNumProc
        '
        Me.txtNumProc.BackColor = System.Drawing.Color.Transparent
        Me.txtNumProc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumProc.Location = New System.Drawing.Point(209, 223)
        Me.txtNumProc.Name = "txtNumProc"
        Me.txtNumProc.Size = New System.Drawing.Size(50, 20)
        Me.txtNumProc.TabIndex = 17
        Me.txtNumProc.Text = "0"
        Me.txtNumProc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MyLabel1
        '
        Me.MyLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MyLabel1.Location = New System.Drawing.Point(265, 223)
        Me.MyLabel1.Name = "MyLabel1"
        Me.MyLabel1.Size = New System.Drawing.Size(150, 20)
        Me.MyLabel1.TabIndex = 18
        Me.MyLabel1.Text = "Files Processed"
        Me.MyLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bCreateXML
        '
        Me.bCreateXML.AutoSize = True
        Me.bCreateXML.BackColor = System.Drawing.Color.Transparent
        Me.bCreateXML.Checked = True
        Me.bCreateXML.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bCreateXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bCreateXML.Location = New System.Drawing.Point(107, 142)
        Me.bCreateXML.Name = "bCreateXML"
        Me.bCreateXML.Size = New System.Drawing.Size(115, 17)
        Me.bCreateXML.TabIndex = 23
        Me.bCreateXML.Text = "Create XML (Extra)"
        Me.bCreateXML.UseVisualStyleBackColor = False
        '
        'bKeepPacked
        '
        Me.bKeepPacked.AutoSize = True
        Me.bKeepPacked.BackColor = System.Drawing.Color.Transparent
        Me.bKeepPacked.Checked = True
        Me.bKeepPacked.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bKeepPacked.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bKeepPacked.Location = New System.Drawing.Point(224, 119)
        Me.bKeepPacked.Name = "bKeepPacked"
        Me.bKeepPacked.Size = New System.Drawing.Size(91, 17)
        Me.bKeepPacked.TabIndex = 24
        Me.bKeepPacked.Text = "Keep Packed"
        Me.bKeepPacked.UseVisualStyleBackColor = False
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Navy
        Me.lblHeader.Location = New System.Drawing.Point(108, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(151, 25)
        Me.lblHeader.TabIndex = 29
        Me.lblHeader.Text = ".TDFX Extractor"
        '
        'SYSTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.PellaVik.My.Resources.Resources.ButtonGrayStripe01050
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(619, 261)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.bKeepPacked)
        Me.Controls.Add(Me.bCreateXML)
        Me.Controls.Add(Me.MyLabel1)
        Me.Controls.Add(Me.txtNumProc)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.bUnpack)
        Me.Controls.Add(Me.txtDirectoryOutput)
        Me.Controls.Add(Me.txtFileInput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "SYSTools"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SYSTools"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFileInput As InputFile
    Friend WithEvents txtDirectoryOutput As InputOutputDirectory
    Friend WithEvents bUnpack As System.Windows.Forms.CheckBox
    Friend WithEvents btnStart As GradientFilledButton
    Friend WithEvents btnExit As GradientFilledButton
    Friend WithEvents txtNumProc As MyLabel
    Friend WithEvents MyLabel1 As MyLabel
    Friend WithEvents bCreateXML As System.Windows.Forms.CheckBox
    Friend WithEvents bKeepPacked As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
End Class
