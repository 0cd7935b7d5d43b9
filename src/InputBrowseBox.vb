''' <summary>
''' Common part of InputFile and InputOutputDirectory: a label, a text box holding the path and a
''' browse button on the right. The derived class opens its own dialog in Browse.
''' </summary>
Public MustInherit Class InputBrowseBox
    Inherits UserControl

    Protected WithEvents lblCaption As New Label
    Protected WithEvents txtPath As New TextBox
    Protected WithEvents btnBrowse As New Button
    Private iOffset As Integer = 10

    Public Sub New()
        lblCaption.AutoSize = True
        btnBrowse.Text = "..."
        btnBrowse.Width = 25
        ' Lets the form's background show around the label and the button.
        Me.BackColor = Color.Transparent
        Me.Controls.Add(lblCaption)
        Me.Controls.Add(txtPath)
        Me.Controls.Add(btnBrowse)
    End Sub

    ''' <summary>
    ''' Opens the dialog and, when the user confirms, puts the chosen path into Text.
    ''' </summary>
    Protected MustOverride Sub Browse()

#Region "Properties"
    ''' <summary>
    ''' The path shown in the text box.
    ''' </summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return txtPath.Text
        End Get
        Set(ByVal value As String)
            txtPath.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gap in pixels between the right edge of the label and the start of the text box.
    ''' </summary>
    Public Property offset As Integer
        Get
            Return iOffset
        End Get
        Set(ByVal value As Integer)
            iOffset = value
            PerformLayout()
        End Set
    End Property

    Public Property LabelText As String
        Get
            Return lblCaption.Text
        End Get
        Set(ByVal value As String)
            lblCaption.Text = value
            PerformLayout()
        End Set
    End Property

    Public Property LabelFont As Font
        Get
            Return lblCaption.Font
        End Get
        Set(ByVal value As Font)
            lblCaption.Font = value
            PerformLayout()
        End Set
    End Property

    Public Property LabelForeColor As Color
        Get
            Return lblCaption.ForeColor
        End Get
        Set(ByVal value As Color)
            lblCaption.ForeColor = value
        End Set
    End Property

    Public Property LabelBackColor As Color
        Get
            Return lblCaption.BackColor
        End Get
        Set(ByVal value As Color)
            lblCaption.BackColor = value
        End Set
    End Property

    Public Property ButtonBackColor As Color
        Get
            Return btnBrowse.BackColor
        End Get
        Set(ByVal value As Color)
            btnBrowse.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' The FlatStyle of the browse button.
    ''' </summary>
    Public Property ButtonFlatAppearance As FlatStyle
        Get
            Return btnBrowse.FlatStyle
        End Get
        Set(ByVal value As FlatStyle)
            btnBrowse.FlatStyle = value
        End Set
    End Property

    Public Property ButtonFont As Font
        Get
            Return btnBrowse.Font
        End Get
        Set(ByVal value As Font)
            btnBrowse.Font = value
        End Set
    End Property

    Public Property ButtonForeColor As Color
        Get
            Return btnBrowse.ForeColor
        End Get
        Set(ByVal value As Color)
            btnBrowse.ForeColor = value
        End Set
    End Property

    Public Property ButtonTextAlign As ContentAlignment
        Get
            Return btnBrowse.TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            btnBrowse.TextAlign = value
        End Set
    End Property
#End Region

#Region "Layout and Events"
    ''' <summary>
    ''' Label on the left, browse button on the right, the text box filling the space between.
    ''' Everything is centred vertically.
    ''' </summary>
    Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
        MyBase.OnLayout(e)
        lblCaption.Location = New Point(0, (Me.Height - lblCaption.Height) \ 2)
        btnBrowse.Height = Me.Height
        btnBrowse.Location = New Point(Me.Width - btnBrowse.Width, 0)
        txtPath.Left = lblCaption.Right + iOffset
        txtPath.Width = Math.Max(0, btnBrowse.Left - 2 - txtPath.Left)
        txtPath.Top = (Me.Height - txtPath.Height) \ 2
    End Sub

    ''' <summary>
    ''' Focus given to the control goes on to the text box.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        txtPath.Focus()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
        Browse()
    End Sub
#End Region
End Class
