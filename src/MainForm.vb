' Declares the designer-managed half of MainForm: the controls the form hosts, the container of
' designer components it disposes, and a few fields shared by the class's members. Every control
' field is declared WithEvents, so methods of this class can bind to its events with Handles
' clauses. Dispose releases the designer container before the base form releases its own
' resources.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' base form's resources are still released.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True).
            ' When called from the finalizer, other managed objects may already be finalized, so
            ' they are left alone. The Nothing check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The check boxes c33 through c69 are all present, 37 in total, though c34 to c36 are declared
    ''' out of order; declaration order has no effect on behaviour.
    ''' </summary>
    Friend WithEvents c69 As System.Windows.Forms.CheckBox
    Friend WithEvents c68 As System.Windows.Forms.CheckBox
    Friend WithEvents c67 As System.Windows.Forms.CheckBox
    Friend WithEvents c66 As System.Windows.Forms.CheckBox
    Friend WithEvents c65 As System.Windows.Forms.CheckBox
    Friend WithEvents c64 As System.Windows.Forms.CheckBox
    Friend WithEvents c63 As System.Windows.Forms.CheckBox
    Friend WithEvents c62 As System.Windows.Forms.CheckBox
    Friend WithEvents c61 As System.Windows.Forms.CheckBox
    Friend WithEvents c60 As System.Windows.Forms.CheckBox
    Friend WithEvents c59 As System.Windows.Forms.CheckBox
    Friend WithEvents c58 As System.Windows.Forms.CheckBox
    Friend WithEvents c57 As System.Windows.Forms.CheckBox
    Friend WithEvents c56 As System.Windows.Forms.CheckBox
    Friend WithEvents c55 As System.Windows.Forms.CheckBox
    Friend WithEvents c54 As System.Windows.Forms.CheckBox
    Friend WithEvents c53 As System.Windows.Forms.CheckBox
    Friend WithEvents c52 As System.Windows.Forms.CheckBox
    Friend WithEvents c51 As System.Windows.Forms.CheckBox
    Friend WithEvents c50 As System.Windows.Forms.CheckBox
    Friend WithEvents c49 As System.Windows.Forms.CheckBox
    Friend WithEvents c48 As System.Windows.Forms.CheckBox
    Friend WithEvents c47 As System.Windows.Forms.CheckBox
    Friend WithEvents c46 As System.Windows.Forms.CheckBox
    Friend WithEvents c45 As System.Windows.Forms.CheckBox
    Friend WithEvents c44 As System.Windows.Forms.CheckBox
    Friend WithEvents c43 As System.Windows.Forms.CheckBox
    Friend WithEvents c42 As System.Windows.Forms.CheckBox
    Friend WithEvents c41 As System.Windows.Forms.CheckBox
    Friend WithEvents c40 As System.Windows.Forms.CheckBox
    Friend WithEvents c39 As System.Windows.Forms.CheckBox
    Friend WithEvents c38 As System.Windows.Forms.CheckBox
    Friend WithEvents c37 As System.Windows.Forms.CheckBox
    Friend WithEvents c34 As System.Windows.Forms.CheckBox
    Friend WithEvents c36 As System.Windows.Forms.CheckBox
    Friend WithEvents c35 As System.Windows.Forms.CheckBox
    Friend WithEvents c33 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update these controls
    ''' without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ExportFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Num As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeIcon As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents UsedCharsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSysTools As System.Windows.Forms.Button

#Region "Properties"
    Friend oldValue As eFontType

    ''' <summary>
    ''' fromIndex and dragIndex default to 0, and dragRect defaults to an empty Rectangle at the
    ''' origin. Code that reads them before they are assigned sees index 0 and a zero-size
    ''' rectangle, not a sentinel value.
    ''' </summary>
    Friend fromIndex As Integer
    Friend dragIndex As Integer
    Friend dragRect As Rectangle

#End Region

#Region "Focus Handles"
    ''' <summary>
    ''' Both Points default to (0,0) until assigned. Unlike the Friend fields above, they are
    ''' Private, so only MainForm's own members can read or change them.
    ''' </summary>
    Private formStartLoc As Point
    Private mouseStartPos As Point

#End Region

End Class
