''' <summary>
''' Label, text box and browse button that picks a file with an OpenFileDialog. The chosen path is
''' in Text.
''' </summary>
Public Class InputFile
    Inherits InputBrowseBox

#Region "Properties"
    ''' <summary>
    ''' Tag handed to the OpenFileDialog.
    ''' </summary>
    Public Property FileDialogTag As Object = Nothing
    ''' <summary>
    ''' File name the dialog starts with; after a confirmed browse, the chosen file.
    ''' </summary>
    Public Property FileName As String = ""
    Public Property Filter As String = ""
    Public Property InitialDirectory As String = ""
    ''' <summary>
    ''' State of the dialog's read-only check box when it opens.
    ''' </summary>
    Public Property ReadOnlyChecked As Boolean = False
#End Region

    Protected Overrides Sub Browse()
        Using dlg As New OpenFileDialog
            dlg.Tag = FileDialogTag
            dlg.FileName = FileName
            dlg.Filter = Filter
            dlg.InitialDirectory = InitialDirectory
            dlg.ReadOnlyChecked = ReadOnlyChecked
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                FileName = dlg.FileName
                ReadOnlyChecked = dlg.ReadOnlyChecked
                Me.Text = dlg.FileName
            End If
        End Using
    End Sub
End Class
