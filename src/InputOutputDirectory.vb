''' <summary>
''' Label, text box and browse button that picks a folder with a FolderBrowserDialog. The chosen
''' path is in Text.
''' </summary>
Public Class InputOutputDirectory
    Inherits InputBrowseBox

#Region "Properties"
    ''' <summary>
    ''' Tag handed to the FolderBrowserDialog.
    ''' </summary>
    Public Property FolderTag As Object = Nothing
    ''' <summary>
    ''' Root of the dialog's tree as an Environment.SpecialFolder, by number ("0" is the Desktop) or
    ''' by name.
    ''' </summary>
    Public Property RootFolder As String = "0"
    ''' <summary>
    ''' Folder the dialog starts with; after a confirmed browse, the chosen folder.
    ''' </summary>
    Public Property SelectedPath As String = ""
#End Region

    Protected Overrides Sub Browse()
        Using dlg As New FolderBrowserDialog
            dlg.Tag = FolderTag
            dlg.RootFolder = CType([Enum].Parse(GetType(Environment.SpecialFolder), RootFolder), Environment.SpecialFolder)
            dlg.SelectedPath = SelectedPath
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                SelectedPath = dlg.SelectedPath
                Me.Text = dlg.SelectedPath
            End If
        End Using
    End Sub
End Class
