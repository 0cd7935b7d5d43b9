''' <summary>
''' Delegates through which MainForm hands work between its threads.
''' </summary>
Public Delegate Sub delRefreshForm()
Public Delegate Sub delReadFile(ByVal sFile As String)
Public Delegate Sub HandleCall(ByVal dlg As [Delegate], ByVal pList As Object())
