Partial Class frmCellEditor
    Inherits System.Windows.Forms.Form

    Public WithEvents Textbox1 As New TextBox
    Public WithEvents Button1 As New SpecialButton
    Public WithEvents Button2 As New SpecialButton
    Public WithEvents Label1 As New Label

End Class
