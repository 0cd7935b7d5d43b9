''' <summary>
''' The fonts list of MainForm (grdFonts): a DataGridView that paints through an off-screen buffer,
''' so the many refreshes while fonts are loaded, moved and dragged do not flicker. Its rows
''' replace a cell assigned through Cells(i) = cell, as the type edit does.
''' </summary>
Public Class MyGrid
    Inherits DataGridView

    Public Sub New()
        MyBase.New()
        ' DoubleBuffered is protected on DataGridView, which is why the grid is its own class.
        Me.DoubleBuffered = True
        Me.RowTemplate = New MyGridRow
    End Sub

    ''' <summary>
    ''' Mono keeps the binding of a list that is bound again at the position it had, which is past
    ''' the end once the list got shorter; the binding is refreshed to the list as it is now first.
    ''' </summary>
    Public Shadows Property DataSource As Object
        Get
            Return MyBase.DataSource
        End Get
        Set(ByVal value As Object)
            If value IsNot Nothing AndAlso BindingContext IsNot Nothing Then CType(BindingContext(value), CurrencyManager).Refresh()
            MyBase.DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Mono begins an edit when the current cell is clicked or typed into, whatever EditMode says.
    ''' The list is only edited in place through the type combo, so any other edit is cancelled.
    ''' </summary>
    Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
        If Not TypeOf CurrentCell Is DataGridViewComboBoxCell Then e.Cancel = True
        MyBase.OnCellBeginEdit(e)
    End Sub

    ''' <summary>
    ''' Mono's combo editor opens on the first item of its DataSource; it is set to the cell's value.
    ''' </summary>
    Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
        MyBase.OnEditingControlShowing(e)
        If TypeOf e.Control Is ComboBox Then CType(e.Control, ComboBox).SelectedItem = CurrentCell.Value
    End Sub

    ''' <summary>
    ''' Switching to EditOnEnter opens the current cell's editor at once, as the type edit expects.
    ''' </summary>
    Protected Overrides Sub OnEditModeChanged(ByVal e As EventArgs)
        MyBase.OnEditModeChanged(e)
        If EditMode = DataGridViewEditMode.EditOnEnter AndAlso CurrentCell IsNot Nothing AndAlso Not IsCurrentCellInEditMode Then
            BeginEdit(True)
        End If
    End Sub
End Class

Public Class MyGridRow
    Inherits DataGridViewRow

    Protected Overrides Function CreateCellsInstance() As DataGridViewCellCollection
        Return New MyGridCellCollection(Me)
    End Function
End Class

''' <summary>
''' Mono's cell collection sets Cells(i) by inserting the new cell before the old one, which leaves
''' the row one cell longer than the grid has columns; the old cell is removed here.
''' </summary>
Public Class MyGridCellCollection
    Inherits DataGridViewCellCollection
    Private oRow As DataGridViewRow

    Public Sub New(ByVal row As DataGridViewRow)
        MyBase.New(row)
        oRow = row
    End Sub

    Public Overrides Sub Insert(ByVal index As Integer, ByVal dataGridViewCell As DataGridViewCell)
        MyBase.Insert(index, dataGridViewCell)
        If oRow.DataGridView IsNot Nothing AndAlso Count > oRow.DataGridView.Columns.Count Then
            Dim oOld As DataGridViewCell = Me(index + 1)
            MyBase.RemoveAt(index + 1)
            ' The grid keeps the current cell as an object, so it moves to the new cell.
            If oRow.DataGridView.CurrentCell Is oOld Then oRow.DataGridView.CurrentCell = dataGridViewCell
        End If
    End Sub
End Class
