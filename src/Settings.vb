''' <summary>
''' The program's settings, stored by SettingsTemplate under the assembly title. The defaults are
''' those frmSettings resets to.
''' </summary>
Public Class Settings
    Inherits SettingsTemplate

    Public Property DefaultAskConfirmation As Boolean = True
    Public Property DefaultBackColor As Integer = 0
    Public Property DefaultDisplayMode As Integer = 25
    ''' <summary>
    ''' What to do with a title already in the list: a(sk), d(uplicate), o(verwrite), s(kip) or
    ''' r(ename).
    ''' </summary>
    Public Property DefaultExists As String = "d"
    Public Property DefaultExport As String = "FENVALIN"
    Public Property DefaultExportDirectory As String = ""
    Public Property DefaultForeColor As Integer = 7
    Public Property DefaultHideCtrlChrs As Boolean = True
    Public Property DefaultOpenDirectory As String = ""
    Public Property DefaultOutlineStyle As Integer = 9
    ''' <summary>
    ''' "f" previews the whole font, "t" the DefaultPreviewText.
    ''' </summary>
    Public Property DefaultPreview As String = "f"
    Public Property DefaultPreviewText As String = "My Text"
    Public Property DefaultSaveDirectory As String = ""
    Public Property LastOpenFileName As String = ""
    Public Property LastSaveFileName As String = ""
End Class
