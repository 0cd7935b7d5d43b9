' Settings form that holds four rExists radio buttons, two SpecialButton controls and a group of
' Friend fields with starting values; the constructor builds its controls through
' InitializeComponent, and Dispose releases the components container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rExistsSkip As System.Windows.Forms.RadioButton
    Friend WithEvents rExistsOver As System.Windows.Forms.RadioButton
    Friend WithEvents rExistsAsk As System.Windows.Forms.RadioButton
    Friend WithEvents rExistsDupe As System.Windows.Forms.RadioButton
    Friend WithEvents btnReset As SpecialButton
    Friend WithEvents AskConfirmation As SpecialButton

    ''' <summary>
    ''' Friend fields with starting values that code elsewhere in the assembly can read or overwrite
    ''' directly.
    ''' </summary>
    Friend locSelectedOutline As Integer = 0
    Friend locSelectedForeColor As Byte = 0
    Friend locSelectedBackColor As Byte = 0
    Friend locHideCtrlChars As Boolean = False
    Friend locAskConfirmation As Boolean = False
    Friend locDisplayMode As Integer = 25
    Friend locPreview As String = "f" '"f"ont or "t"ext
    Friend locPreviewText As String = "My Text"
    Friend locExists As String = "d"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only an explicit Dispose call disposes the components container; it is skipped if
            ' the container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is always disposed, even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
