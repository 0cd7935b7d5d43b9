''' <summary>
''' Shows a message and title with one of two button panels and an optional icon, and outlines the
''' client area in a dark border. The parameterised constructor runs the designer setup first, then
''' fills the text and passes the panel and icon choices through their property setters. Those
''' setters swap which panel is visible and which image the icon shows. On load, focus goes to the
''' default button of whichever panel is active.
''' </summary>
Public Class ModalMessage

#Region "Properties"

    Enum eIcon
        None
        Info
        Warning
        Question
        Cancel
    End Enum

    Enum eButtonPanel
        Duplicate = 1
        OkOnly = 2
    End Enum


    ''' <summary>
    ''' Which Panel should be Visible?
    ''' </summary>
    ''' <value>eButtonPanel {Duplicate or OkOnly}</value>
    Public Property ButtonPanel() As eButtonPanel
        Get
            Return _ButtonPanel
        End Get
        Set(ByVal value As eButtonPanel)
            ' The setter acts only on a change. Since the field starts as Duplicate, passing
            ' Duplicate from the constructor does nothing, and the panel visibility set by the
            ' designer stays in effect.
            If Not _ButtonPanel.Equals(value) Then
                _ButtonPanel = value

                Select Case _ButtonPanel
                    Case eButtonPanel.Duplicate
                        pDupeOptions.Visible = True
                        pDupeOptions.BringToFront()
                        pOkOnly.Visible = False

                    Case eButtonPanel.OkOnly
                        pDupeOptions.Visible = False
                        pOkOnly.Visible = True
                        pOkOnly.BringToFront()
                End Select

                ' Repaints the whole form after the panel swap.
                Invalidate()
            End If
        End Set
    End Property

    Private _ButtonPanel As eButtonPanel = eButtonPanel.Duplicate


    ''' <summary>
    ''' What Icon to Use?
    ''' </summary>
    ''' <value>eIcon</value>
    ''' <returns>eIcon type Image</returns>
    Public Property ImgIcon() As eIcon
        Get
            Return _imgIcon
        End Get
        Set(ByVal value As eIcon)
            ' The same change-only rule applies here. Because _imgIcon starts as Info, passing
            ' Info leaves icoWarning with whatever image the designer gave it.
            If Not _imgIcon.Equals(value) Then
                _imgIcon = value

                ' A value outside the enum matches no case and keeps the current image.
                Select Case _imgIcon
                    Case eIcon.None
                        icoWarning.BackgroundImage = Nothing

                    Case eIcon.Cancel
                        icoWarning.BackgroundImage = My.Resources.icoCancel

                    Case eIcon.Info
                        icoWarning.BackgroundImage = My.Resources.icoInfo

                    Case eIcon.Question
                        icoWarning.BackgroundImage = My.Resources.icoQuestion

                    Case eIcon.Warning
                        icoWarning.BackgroundImage = My.Resources.icoWarning
                End Select

                ' Invalidate followed by Refresh makes the icon repaint at once rather than at the
                ' next idle paint.
                icoWarning.Invalidate()
                icoWarning.Refresh()
            End If
        End Set
    End Property

    Private _imgIcon As eIcon = eIcon.Info

#End Region

#Region "Constructors"

    Sub New()

        'This call is required by the designer.
        InitializeComponent()

    End Sub

    Sub New(ByVal Message As String, ByVal Title As String,
            Optional ByVal panel As eButtonPanel = eButtonPanel.Duplicate,
            Optional ByVal ico As eIcon = eIcon.Info)

        ' This must run first so the designer controls exist before Msg, MsgTitle and the property
        ' setters use them.
        Me.New()

        Me.Msg.Text = Message
        Me.MsgTitle.Text = Title
        Me.ButtonPanel = panel
        Me.ImgIcon = ico

    End Sub

    Private Sub ModalMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Reads the field directly. A value matching neither case leaves the form's default active
        ' control.
        Select Case Me._ButtonPanel
            Case eButtonPanel.Duplicate
                Me.ActiveControl = Me.btnOver
            Case eButtonPanel.OkOnly
                Me.ActiveControl = Me.btnOkay
        End Select

    End Sub

#End Region

#Region "Paint Event?"


    Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaint(pe)

        ' The border is drawn around the whole client area; a partial repaint redraws the part of it
        ' that lies in the repainted strip.
        If pe.ClipRectangle.IntersectsWith(ClientRectangle) Then

            ' Each side is 2 pixels wide. In DrawBorder's left, top, right, bottom order, the
            ' shades darken from 25 down to 5.
            Call ControlPaint.DrawBorder(pe.Graphics, ClientRectangle,
                                        Color.FromArgb(&HFF, 25, 25, 25), 2, ButtonBorderStyle.Solid,
                                        Color.FromArgb(&HFF, 20, 20, 20), 2, ButtonBorderStyle.Solid,
                                        Color.FromArgb(&HFF, 10, 10, 10), 2, ButtonBorderStyle.Solid,
                                        Color.FromArgb(&HFF, 5, 5, 5), 2, ButtonBorderStyle.Solid)

        End If

    End Sub


#End Region

End Class
