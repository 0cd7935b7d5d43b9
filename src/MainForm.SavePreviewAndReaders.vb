' Saves the font list, previews the selected font, sorts and numbers the grid, moves the
' borderless window by dragging, runs type-ahead search and reads font files. To save,
' btnSave_Click starts PackSaver on a background thread and pumps messages while it waits on
' WaitObject until procedCount reaches toProcCount, then rethrows any error left in oSaveError.
' The readers lower iItemProc under NumFilesMutex and pulse WaitObject when it hits zero, which
' lets a waiter track pending files. A selection change flows from RowChange to LoadPreview and
' FontPreview, and CheckSelFont then sets the buttons from sSelFont, bMultiSelected, iSelFont and
' iNumFonts.
Imports System.IO
Imports System.Threading
Imports PellaVik.Biff


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    Private Sub btnSave_Click(sender As Object, e As EventArgs)
        ' With no fonts there is nothing to write, so the dialog is never shown.
        If Fonts.Count = 0 Then Exit Sub
        SaveFileDialog1.Filter = "TheDraw Fonts File (*.FENVALIN)|*.FENVALIN|TheDraw Fonts Collection (*.TDFX)|*.TDFX"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.ValidateNames = True
        SaveFileDialog1.RestoreDirectory = True
        ' The start folder is chosen only while InitialDirectory is still empty: the saved default
        ' if that folder still exists, otherwise a shell path under the user's documents.
        If SaveFileDialog1.InitialDirectory = "" Then
            If oSett.DefaultSaveDirectory <> "" And Directory.Exists(oSett.DefaultSaveDirectory) Then
                SaveFileDialog1.InitialDirectory = oSett.DefaultSaveDirectory
            Else
                SaveFileDialog1.InitialDirectory = "shell:personal\TheDraw Fonts"
            End If
        End If
        ' LastSaveFileName holds only a file name, because Path.GetFileName stores it below, so
        ' the dialog opens in InitialDirectory with that name filled in.
        If oSett.LastSaveFileName <> "" Then
            SaveFileDialog1.FileName = oSett.LastSaveFileName
        End If
        SaveFileDialog1.Title = "Save Current List of Fonts as TheDraw Fonts File or as FENVALIN Collection."
        ' 34 fonts is the .FENVALIN limit named in the message. Above it, the dialog defaults to .TDFX
        ' unless the last save used .FENVALIN.
        If Fonts.Count > 34 Then
            MsgBox("The List of Fonts exceeds the maximum supported" & vbCrLf & _
                   "by TheDraw in the .FENVALIN Format (34 Fonts)." & vbCrLf & _
                   "This tool however will still be able to load it, if " & vbCrLf & _
                   "you decide to save it in .FENVALIN format anyway.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Note!")
            If oSett.LastSaveFileName <> "" Then
                If Path.GetExtension(oSett.LastSaveFileName).ToUpper = ".FENVALIN" Then
                    SaveFileDialog1.FilterIndex = 1
                Else
                    SaveFileDialog1.FilterIndex = 2
                End If
            Else
                SaveFileDialog1.FilterIndex = 2
            End If
        Else
            ' At 34 fonts or fewer, the .FENVALIN filter is always preselected.
            SaveFileDialog1.FilterIndex = 1
        End If
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim fName As String = SaveFileDialog1.FileName
            ' The folder and name are persisted before the write starts, so a failed save still
            ' remembers them.
            oSett.DefaultSaveDirectory = Path.GetDirectoryName(fName)
            oSett.LastSaveFileName = Path.GetFileName(fName)
            oSett.Save()
            Dim tStart As New Stopwatch
            Dim bContinue As Boolean
            Dim tSaver As Thread

            tStart.Start()
            Try
                Try

                    ' The saving panel is shown and painted now, before the saver thread starts,
                    ' so it is visible from the first moment of the wait.
                    aSaving.Start()
                    pSaving.Visible = True
                    pSaving.BringToFront()
                    pSaving.Invalidate()
                    Me.Refresh()
                    Application.DoEvents()

                    ' Timer1_Tick finds pSaving visible and keeps it in front while the save runs.
                    Timer1.Enabled = True
                    Timer1.Interval = 50
                    ' Both counters are set before the thread starts, so the wait loop's first
                    ' check compares this save's progress with this save's total.
                    procedCount = 0
                    toProcCount = Fonts.Count

                    ' PackSaver reads SaveFileDialog1.FileName and Fonts straight from the form,
                    ' so neither may change before the Join below.
                    tSaver = New Thread(AddressOf PackSaver)
                    tSaver.IsBackground = True
                    tSaver.SetApartmentState(System.Threading.ApartmentState.MTA)
                    tSaver.Name = "Save FENVALIN or TDFX Collection"
                    tSaver.Priority = ThreadPriority.Highest
                    tSaver.Start()

                    ' Each pass reads the counters under NumFilesMutex, then waits up to 100 ms on
                    ' WaitObject or until pulsed, and pumps messages so the form repaints. The
                    ' loop ends once procedCount is no longer below toProcCount. Monitor.Wait
                    ' needs the lock held, hence the Enter before it and the Exit after.
                    bContinue = True
                    While bContinue = True
                        SyncLock NumFilesMutex
                            If toProcCount > procedCount Then
                                bContinue = True
                            Else
                                bContinue = False
                            End If
                        End SyncLock
                        If bContinue = True Then
                            Monitor.Enter(WaitObject)
                            Monitor.Wait(WaitObject, 100)
                            Application.DoEvents()
                            If toProcCount > procedCount Then
                                bContinue = True
                            Else
                                bContinue = False
                            End If
                            Monitor.Exit(WaitObject)
                        End If
                    End While
                    ' Once the count reaches the total, Join lets PackSaver return before
                    ' oSaveError is read.
                    tSaver.Join()
                    aSaving.Stop()
                    pSaving.Visible = False
                    pSaving.SendToBack()
                    Me.Refresh()
                    Application.DoEvents()
                    ' Rethrowing the saver's exception sends it to the outer Catch, so a failed
                    ' write shows the error box instead of the success message.
                    If oSaveError IsNot Nothing Then Throw oSaveError
                Finally
                End Try
                ' The elapsed time covers the panel display, the wait and the write.
                tStart.Stop()
                MsgBox("Collection Saved at '" & fName & "'" & vbCrLf & vbCrLf & "           " & tStart.Elapsed.ToString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Saved!")
            Catch ex As Exception
                ' Every exception, the rethrown saver error included, ends here with the same
                ' message; its details are not shown.
                MsgBox("Unable to Save Collection at '" & fName & "'", MsgBoxStyle.Critical, "Error!")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising FormClosing or FormClosed.
    ''' </summary>
    Private Sub btnQuit_Click(sender As Object, e As EventArgs)
        End
    End Sub
    Friend Sub ShowAbout()
        ' ShowDialog does not dispose the form when it closes, so it is disposed explicitly
        ' afterwards.
        Dim sf As New frmVersion(Me)
        sf.ShowDialog()
        sf.Dispose()
    End Sub
    Private Sub btnAbout_Click(sender As Object, e As EventArgs)
        ShowAbout()
    End Sub
    Private Sub me_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            ShowAbout()
        End If
    End Sub

    Friend Sub btnCloseForm_Click(sender As Object, e As EventArgs)
        btnQuit_Click(sender, e)
    End Sub

    Friend Sub btnMinimizeForm_Click(sender As Object, e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized

    End Sub
    ''' <summary>
    ''' Both points go through the same transform used in Me_MouseDown, so their sum is the
    ''' pointer's travel. On the first move, a press at client (10,10) gives mouseStartPos
    ''' (-10,-10), and a pointer now at (25,12) gives oDelta (15,2), moving the form 15 right and 2
    ''' down from formStartLoc.
    ''' </summary>
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles preview.MouseMove, Me.MouseMove
        If (e.Button = MouseButtons.Left And bMoving = True) Then
            Dim oScreenPos As Point = Me.PointToClient(sender.PointToScreen(sender.MousePosition))
            Dim oDelta As Point = mouseStartPos + oScreenPos
            Me.Location = formStartLoc + oDelta
        End If
    End Sub
    ''' <summary>
    ''' Leaving the form or the preview also ends the drag, so the window stops following the
    ''' pointer once it escapes the control.
    ''' </summary>
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As Object) Handles Me.MouseLeave, Me.MouseUp, preview.MouseUp, preview.MouseLeave
        If bMoving = True Then
            bMoving = False
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub Me_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Esc cancels the drag state, and the window stays where it was last moved.
        If e.KeyChar = Chr(27) And bMoving = True Then
            bMoving = False
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub gridFiles_MouseOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' While a row drag is armed, DragCursor owns the pointer, so hovering must not replace it.
        If Not DragCursor Is Nothing Then Exit Sub
        If e.ColumnIndex = enumFontsGridColumns.TypeName Then
            Me.Cursor = Cursors.Hand
        End If
    End Sub

    Private Sub gridFiles_MouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If Not DragCursor Is Nothing Then Exit Sub
        If e.ColumnIndex = enumFontsGridColumns.TypeName Then Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' bGridBuild is set by SelectGridRow, which makes this handler ignore selection changes made
    ''' by code; those callers call RowChange themselves afterwards.
    ''' </summary>
    Private Sub RowChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bGridBuild Then Exit Sub
        If grdFonts.SelectedRows.Count > 0 Then
            If grdFonts.SelectedRows.Count = 1 Then
                bMultiSelected = False
                ' iSelFont comes from the first selected row and the preview from the last; with
                ' one row selected they are the same row.
                iSelFont = grdFonts.SelectedRows(0).Cells(0).RowIndex
                Dim oRow As DataGridViewRow = grdFonts.SelectedRows(grdFonts.SelectedRows.Count - 1)
                If TypeOf oRow.DataBoundItem Is FENVALINFont Then
                    LoadPreview(oRow.DataBoundItem)
                End If
                btnAdd.Enabled = True
                btnExport.Enabled = True
                btnSave.Enabled = True
                btnSett.Enabled = True
            Else
                ' Single-font actions are disabled for a multi-selection. CheckSelFont, which runs
                ' next, can enable some of them again; for example, btnAdd is enabled while a
                ' title is still selected.
                bMultiSelected = True
                btnAdd.Enabled = False
                btnExport.Enabled = False
                btnSave.Enabled = False
                btnSett.Enabled = False
            End If
        Else
            ' Clearing sSelFont makes CheckSelFont disable the list actions, and the window title
            ' drops the font name.
            bMultiSelected = False
            sSelFont = ""
            iSelFont = -1
            Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
        End If
        CheckSelFont()
    End Sub

    Private Sub selExport_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        ' The short label and tooltip come from oExportFileTypes, and the choice is saved at once
        ' as the default export.
        Dim scurexp As String = selExport.Items(selExport.SelectedIndex).ToString
        lblExport.Text = oExportFileTypes.GetShortName(scurexp)
        ToolTip1.SetToolTip(lblExport, "Export as " & oExportFileTypes.GetLongName(scurexp))
        oSett.DefaultExport = scurexp
        oSett.Save()

    End Sub

    ''' <summary>
    ''' Title header clicks alternate the sort: NameSort -1 or 0 sorts ascending and sets 1; 1 sorts
    ''' descending and sets 0.
    ''' </summary>
    Private Sub grdFonts_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        If e.ColumnIndex = enumFontsGridColumns.Title Then
            ' Mono raises no CellClick for a header, so an open type edit is finished here first.
            gridFiles_CellClick(sender, New DataGridViewCellEventArgs(e.ColumnIndex, -1))
            If NameSort = -1 Or NameSort = 0 Then
                NameSort = 1
                SortFonts(True)

                grdFonts.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Ascending
            Else
                NameSort = 0
                SortFonts(False)

                grdFonts.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Descending
            End If
        End If
    End Sub

    Private Sub grdFonts_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        ' While a drag is armed, the drag cursor is forced again on every move inside a cell.
        If Not DragCursor Is Nothing Then
            Cursor.Current = DragCursor
            Exit Sub
        End If
        If e.ColumnIndex = enumFontsGridColumns.Title Then
            Me.Cursor = Cursors.Hand
        End If
    End Sub

    ''' <summary>
    ''' The Num column's width follows the digit count of the row count, and each number is
    ''' zero-padded to that count. With 150 rows, oL is 3, the width is 38 and row 7 shows "007";
    ''' with 5 rows, oL is 1 and the width is 20.
    ''' </summary>
    Private Sub RenumberList()

        Dim oL As Integer = grdFonts.Rows.Count.ToString.Length
        If oL = 3 Then
            grdFonts.Columns.Item(enumFontsGridColumns.Num).Width = 38
        ElseIf oL = 4 Then
            grdFonts.Columns.Item(enumFontsGridColumns.Num).Width = 50
        ElseIf oL = 2 Then
            grdFonts.Columns.Item(enumFontsGridColumns.Num).Width = 28
        Else
            grdFonts.Columns.Item(enumFontsGridColumns.Num).Width = 20
        End If
        For i = 0 To grdFonts.Rows.Count - 1
            grdFonts.Rows(i).Cells(enumFontsGridColumns.Num).Value = Strings.Right("000000" & (i + 1).ToString, oL)
        Next

    End Sub

    ''' <summary>
    ''' Titles are sorted with AlphanumComparator, and each sorted title is matched back to a font
    ''' object, which is removed from Fonts as it moves to oSorted. With duplicate titles, every
    ''' matching pass takes one remaining font, so each duplicate lands once. If curSel occurs more
    ''' than once, iNewSel ends at the last match.
    ''' </summary>
    Public Sub SortFonts(Optional ByVal asc As Boolean = True)
        grdFonts.SuspendLayout()
        ' The selected title is read before unbinding, whose selection change clears sSelFont.
        Dim curSel As String = sSelFont
        ' The grid is unbound while Fonts is emptied and replaced, then bound to the new list.
        grdFonts.DataSource = Nothing
        Dim oSort As New AlphanumComparator.AlphanumComparator()
        Dim oArr(Fonts.Count - 1) As String
        Dim oSorted As New List(Of FENVALINFont)
        Dim iNewSel As Integer
        iNewSel = 0
        For i = 0 To Fonts.Count - 1
            oArr(i) = Fonts(i).Title
        Next
        Array.Sort(oArr, oSort)
        If asc = True Then Array.Reverse(oArr)
        ' Array.Sort leaves oArr ascending, and asc=True reverses it. This loop then reads oArr
        ' from the end, which reverses it once more, so asc=True gives ascending order in oSorted and
        ' asc=False gives descending.
        For i = Fonts.Count - 1 To 0 Step -1
            ' The font matched next is added to oSorted at index oSorted.Count.
            If oArr(i) = curSel Then
                iNewSel = oSorted.Count
            End If
            ' Removing the matched font means the next search for a duplicate title finds a
            ' different object.
            For ii = Fonts.Count - 1 To 0 Step -1
                If oArr(i) = Fonts(ii).Title Then
                    oSorted.Add(Fonts(ii))
                    Fonts.RemoveAt(ii)
                    Exit For
                End If
            Next
        Next
        Fonts = oSorted
        grdFonts.DataSource = Fonts
        grdFonts.ResumeLayout(True)
        ' Numbers are rewritten after rebinding. SelectGridRow suppresses RowChange, so RowChange
        ' is called explicitly to load the preview and update the buttons.
        RenumberList()
        SelectGridRow(iNewSel)
        RowChange(Nothing, EventArgs.Empty)
        grdFonts.Refresh()
        CheckSelFont()
    End Sub

    ''' <summary>
    ''' An index at or past the row count is ignored. bGridBuild keeps RowChange from reacting to
    ''' ClearSelection and the CurrentCell change.
    ''' </summary>
    Sub SelectGridRow(ByVal idx As Integer)
        If grdFonts.Rows.Count > idx Then
            bGridBuild = True
            grdFonts.ClearSelection()
            grdFonts.CurrentCell = grdFonts.Rows(idx).Cells(0)
            grdFonts.CurrentCell.Selected = True
            bGridBuild = False
        End If
    End Sub
    ''' <summary>
    ''' The handler inverts Checked itself, and bSuppressCheckChange stops the change it causes from
    ''' running this handler again. The image then follows the resulting state: a centered check
    ''' mark when checked, none when not.
    ''' </summary>
    Private Sub CharMapBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If bSuppressCheckChange = True Then Exit Sub
        bSuppressCheckChange = True
        CType(sender, CheckBox).Checked = Not CType(sender, CheckBox).Checked
        If CType(sender, CheckBox).Checked = True Then
            CType(sender, CheckBox).ImageAlign = ContentAlignment.MiddleCenter
            CType(sender, CheckBox).Image = My.Resources.CheckMark
        Else
            CType(sender, CheckBox).Image = Nothing
        End If
        bSuppressCheckChange = False
    End Sub
    ''' <summary>
    ''' sel may be a font or a row index; -1 or any other type leaves the preview, sSelFont and the
    ''' title as they were.
    ''' </summary>
    Private Sub LoadPreview(ByVal sel As Object)
        Dim ft As FENVALINFont = Nothing
        If TypeOf sel Is FENVALINFont Then
            ft = sel
        ElseIf TypeOf sel Is Integer Then
            If sel <> -1 Then ft = grdFonts.Rows(sel).DataBoundItem
        End If
        If Not ft Is Nothing Then
            ' Color fonts use DefForeColor and DefBackColor; other fonts use the colors from the
            ' settings.
            If ft.Type = eFontType.Color Then
                CurDefForeColor = DefForeColor
                CurDefBackColor = DefBackColor
            Else
                CurDefForeColor = oSett.DefaultForeColor
                CurDefBackColor = oSett.DefaultBackColor
            End If
            ' Only DefaultPreview "f" shows the character panels, and the color panel appears only
            ' for color fonts.
            If oSett.DefaultPreview = "f" Then
                pchrs1.Visible = True
                pchrs2.Visible = True
                If ft.Type = eFontType.Color Then
                    pCols1.Visible = True
                Else
                    pCols1.Visible = False
                End If

            Else
                pchrs1.Visible = False
                pchrs2.Visible = False
                pCols1.Visible = False
            End If
            FontPreview(ft)
            ' The scroll position is reset so each new image starts at its top-left corner.
            pPreview.AutoScrollPosition = New Point(0, 0)
            sSelFont = ft.Title
            Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString & " - " & sSelFont
        End If

    End Sub

    ''' <summary>
    ''' The preview is 80 character cells wide, and DetermineImageHeight sets its height.
    ''' ScreenFromFont fills MediaFiles' screen, and ScreenToBitmap then renders it.
    ''' </summary>
    Private Sub FontPreview(ByVal Fnt As FENVALINFont)
        Dim iH As Integer
        Dim iW As Integer
        iW = 80 * CharWidth
        iH = MediaFiles.DetermineImageHeight(Fnt, CharWidth, CharHeight, iW)
        MediaFiles.ScreenFromFont(Fnt)
        preview.Height = iH
        preview.Width = iW
        ' The check boxes' handlers are detached during rendering, so check changes made while
        ' drawing do not run CharMapBox_CheckedChanged. Removing before adding also keeps exactly
        ' one handler attached per box, because RemoveHandler on a handler that is not attached
        ' does nothing.
        bSuppressCheckChange = True
        For i = 0 To lstCols.Count - 1
            RemoveHandler lstCols(i).CheckedChanged, AddressOf CharMapBox_CheckedChanged
        Next
        For i = 0 To lstChars.Count - 1
            RemoveHandler lstChars(i).CheckedChanged, AddressOf CharMapBox_CheckedChanged
        Next
        ' A DefaultDisplayMode of 25 passes False; every other value passes True.
        If oSett.DefaultDisplayMode = 25 Then
            preview.Image = MediaFiles.ScreenToBitmap(False)
        Else
            preview.Image = MediaFiles.ScreenToBitmap(True)
        End If
        bSuppressCheckChange = False
        For i = 0 To lstCols.Count - 1
            AddHandler lstCols(i).CheckedChanged, AddressOf CharMapBox_CheckedChanged
        Next
        For i = 0 To lstChars.Count - 1
            AddHandler lstChars(i).CheckedChanged, AddressOf CharMapBox_CheckedChanged
        Next

    End Sub

    ''' <summary>
    ''' Actions are enabled first from sSelFont and bMultiSelected, then Up and Down are adjusted by
    ''' position: the first row disables Up and the last disables Down. An iSelFont of -1 leaves
    ''' them as set above.
    ''' </summary>
    Private Sub CheckSelFont()
        Me.SuspendLayout()
        If sSelFont = "" Then
            btnExport.Enabled = False
            selExport.Enabled = False
            lblExport.Enabled = False
            btnUp.Enabled = False
            btnDown.Enabled = False
            btnDel.Enabled = False
            btnSave.Enabled = False
            btnClear.Enabled = False
        Else
            btnUp.Enabled = True
            btnDown.Enabled = True
            btnDel.Enabled = True
            btnClear.Enabled = True
            If bMultiSelected = True Then
                btnAdd.Enabled = True
                btnExport.Enabled = False
                selExport.Enabled = False
                lblExport.Enabled = False
                btnSave.Enabled = False
            Else
                btnAdd.Enabled = True
                btnExport.Enabled = True
                selExport.Enabled = True
                lblExport.Enabled = True
                btnSave.Enabled = True
            End If

        End If
        If iSelFont = 0 Then
            btnUp.Enabled = False
        ElseIf iSelFont > 0 Then
            btnUp.Enabled = True
        End If
        If iSelFont = iNumFonts - 1 Then
            btnDown.Enabled = False
        ElseIf iSelFont < iNumFonts - 1 And iSelFont > -1 Then
            btnDown.Enabled = True
        End If
        ' Both numbers are padded to the digit count of iNumFonts. iSelFont 4 with iNumFonts 120
        ' shows "005/120", and no selection (-1) shows "000/120".
        lblCnt.Text = Strings.Right("0000000" & CStr(iSelFont + 1), iNumFonts.ToString.Length) & "/" & Strings.Right("00000000" & CStr(iNumFonts), iNumFonts.ToString.Length)
        Me.ResumeLayout()
    End Sub
    Public Sub CenterFormRelativeToMe(ByRef oForm As System.Windows.Forms.Form)
        ' The / operator gives a Double, which is rounded when assigned to the Integer Top and
        ' Left.
        oForm.Top = Me.Top + ((Me.Height - oForm.Height) / 2)
        oForm.Left = Me.Left + ((Me.Width - oForm.Width) / 2)
    End Sub

    ''' <summary>
    ''' Each tick keeps the drag cursor in place, loads a single pending file once
    ''' Environment.TickCount passes lAutoLoadTimer, and sets the polling rate: 100 ms while a panel
    ''' is visible, 1000 ms otherwise. pSaving is checked last, so when both panels exist its state
    ''' decides the interval.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs)
        If Not DragCursor Is Nothing Then
            If Not Me.Cursor.Equals(DragCursor) Then Me.Cursor = DragCursor
        End If
        If sFontFileToLoad <> "" AndAlso Environment.TickCount > lAutoLoadTimer Then
            Dim fs() As String = {sFontFileToLoad}
            ' The pending name is cleared before loading, so a later tick cannot load the same
            ' file again.
            sFontFileToLoad = ""
            Me.Cursor = Cursors.WaitCursor
            bDropping = True
            LoadFiles(fs)
            bDropping = False
            Me.Cursor = Cursors.Default
        End If
        If Not pLoading Is Nothing Then
            If pLoading.Visible = True Then
                Timer1.Interval = 100
                pLoading.BringToFront()
                pLoading.Refresh()
                Application.DoEvents()
            Else
                Timer1.Interval = 1000
            End If
        End If

        If Not pSaving Is Nothing Then
            If pSaving.Visible = True Then
                Timer1.Interval = 100
                pSaving.BringToFront()
                pSaving.Refresh()
                Application.DoEvents()
            Else
                Timer1.Interval = 1000
            End If
        End If

    End Sub

    ''' <summary>
    ''' The Figlet font is converted through AnsiFont and queued on AddFontQueue; bLoadFinished is
    ''' set only on success. Any failure is dropped, but Finally still lowers the count.
    ''' </summary>
    Private Sub ReadFigletFile(ByVal sFile As String)
        Try
            Dim oFig As New FigletFont(New FileInfo(sFile))
            AddFontQueue.Enqueue(New FENVALINFont(oFig.AnsiFont))
            FontFile.bLoadFinished = True
        Catch ex As Exception

        Finally
            SyncLock NumFilesMutex
                ' iItemProc is checked while NumFilesMutex is still held, so only the reader that
                ' brings it to zero pulses. Pulse requires owning WaitObject, hence the Enter and
                ' Exit around it.
                Interlocked.Decrement(iItemProc)
                If iItemProc = 0 Then
                    Monitor.Enter(WaitObject)
                    Monitor.Pulse(WaitObject)
                    Monitor.Exit(WaitObject)
                End If
            End SyncLock

        End Try

    End Sub

    ''' <summary>
    ''' This reader follows the same counting contract as ReadFile: a failed read queues nothing,
    ''' and the count still drops.
    ''' </summary>
    Public Sub ReadATEFFile(ByVal sFile As String)
        Try
            Dim oAte As New ATEFont
            oAte.ReadFontFile(sFile)
            AddFontQueue.Enqueue(oAte)
        Catch ex As Exception

        Finally
            SyncLock NumFilesMutex
                Interlocked.Decrement(iItemProc)
                If iItemProc = 0 Then
                    Monitor.Enter(WaitObject)
                    Monitor.Pulse(WaitObject)
                    Monitor.Exit(WaitObject)
                End If
            End SyncLock

        End Try
    End Sub

    ''' <summary>
    ''' .FENVALIN goes to ReadFile on the caller's thread. Any other extension starts TDFXLoader on
    ''' a background thread and returns at once, and the 50 ms timer keeps the loading panel
    ''' refreshed.
    ''' </summary>
    Public Sub ReadTDFXFile(ByVal sFile As String)
        If Path.GetExtension(sFile).ToUpper = ".FENVALIN" Then
            ReadFile(sFile)
        Else
            Timer1.Enabled = True
            Timer1.Interval = 50
            Dim tLoader As New Thread(Sub() TDFXLoader(sFile))
            tLoader.IsBackground = True
            tLoader.SetApartmentState(System.Threading.ApartmentState.MTA)
            tLoader.Name = "Load TDFX Collection"
            tLoader.Priority = ThreadPriority.Highest
            tLoader.Start()
        End If
    End Sub

    Public Sub TDFXLoader(ByVal sFile As String)
        Dim fl As Long
        fl = (New IO.FileInfo(sFile).Length)
        Dim bAssemble As Boolean = True
        bXLoading = True

        ' Files under 100 bytes skip assembly but still lower the count below.
        If fl < 100 Then
            bAssemble = False
        End If

        If bAssemble = True Then
            Dim oFta As New FontTextAssembler
            Dim sw As New System.Diagnostics.Stopwatch
            sw.Start()

            Dim ta As New FontTextAssembler.TextFontAssembler(sFile)
            Try
                ' Producer and Consumer run concurrently on PackedQueue. WaitAll returns, or
                ' throws its swallowed exception, only after both tasks finish, so the Using
                ' blocks dispose completed tasks.
                Using producer As Task = Task.Factory.StartNew(Sub() ta.Producer())
                    Using consumer As Task = Task.Factory.StartNew(Sub() ta.Consumer())
                        Try
                            Dim tsks() As Task = {producer, consumer}
                            Task.WaitAll(tsks)
                        Catch ex As Exception

                        End Try
                    End Using
                End Using
            Finally
                ' PackedQueue is disposed even when a task fails.
                If Not ta.PackedQueue Is Nothing Then ta.PackedQueue.Dispose()
            End Try
            sw.Stop()
        End If
        ' As ReadFile's Finally does, the count LoadFiles raised drops and the last file pulses
        ' WaitObject.
        SyncLock NumFilesMutex
            Interlocked.Decrement(iItemProc)
            If iItemProc = 0 Then
                Monitor.Enter(WaitObject)
                Monitor.Pulse(WaitObject)
                Monitor.Exit(WaitObject)
            End If
        End SyncLock
    End Sub

    Public Sub RefreshForm()
        Try
            ' Failures here, such as a missing or disposed panel, are swallowed.
            pLoading.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' lblS shows the type-ahead text, and SearchTimer's Tick hides it and clears the search.
    ''' </summary>
    Private WithEvents lblS As Windows.Forms.Label
    Private WithEvents SearchTimer As New Windows.Forms.Timer

    ''' <summary>
    ''' Off the main thread, FireAsync posts itself through Target.BeginInvoke with the same
    ''' delegate and arguments and returns at once; on the main thread it runs dlg synchronously.
    ''' Exceptions raised inside dlg arrive wrapped in TargetInvocationException, which is not a
    ''' SystemException, so only the other SystemExceptions are rethrown.
    ''' </summary>
    Public Sub FireAsync(ByVal dlg As [Delegate], ByVal ParamArray pList As Object())
        If Not (dlg Is Nothing) Then

            Try

                If Not isMainThread() Then
                    ' If not on the main thread, we must invoke the delegate 
                    Target.BeginInvoke(New HandleCall(AddressOf FireAsync), New Object() {dlg, pList})
                    Exit Sub
                End If

                dlg.DynamicInvoke(pList)
            Catch ex As Exception
                If TypeOf ex Is SystemException Then
                    Throw
                End If
            End Try

        End If
    End Sub
    Public Function isMainThread() As Boolean
        ' MainThreadID must have been taken from the UI thread's Thread.GetHashCode for this
        ' comparison to hold.
        If (Thread.CurrentThread.GetHashCode() = MainThreadID) Then Return True

        Return False
    End Function

    Public Sub ReadFile(ByVal sFile As String)
        ' A .TDFX path returns here before the Try, so iItemProc is not decremented on this path.
        ' ReadTDFXFile sends .FENVALIN back here, and ToUpper makes both extension checks
        ' case-insensitive.
        If Path.GetExtension(sFile).ToUpper = ".TDFX" Then
            ReadTDFXFile(sFile)
            Exit Sub
        End If

        Dim bReadFont As Boolean = True
        Try
            ' oBin is a form field replaced on every call, and the header reads below use it.
            oBin = New BinFileReader(sFile)

            ' A failed read throws, and the Catch swallows it, so this file adds no fonts while
            ' the count still drops in Finally.
            If oBin.ReadFile() Then
            Else
                bReadFont = False
                Throw New IOException("Unable to read file: '" & sFile & "'")
            End If
            If bReadFont = True Then
                ' The header is one byte 0x13, the 18-character ID text and five signature bytes,
                ' 24 bytes in all. Any mismatch throws, and the Catch swallows it, so a file that
                ' isn't FENVALIN adds no fonts.
                If oBin.ReadByte = &H13 Then
                    Dim id As String = BinFunctions.ByteArrayToString(oBin.ReadBytes(18))
                    If id = "TheDraw FONTS file" Then
                        If BinFunctions.ConvertByteArrayToHex(oBin.ReadBytes(5)) = "1A55AA00FF" Then
                            FontFile.ReadFonts()
                            lFontOff = 233
                            iBlockSize = 0
                        Else
                            Throw New InvalidDataException("File Is not a TheDraw Fonts File")
                        End If
                    Else
                        Throw New InvalidDataException("File Is not a TheDraw Fonts File")
                    End If
                Else
                    Throw New InvalidDataException("File Is not a TheDraw Fonts File")
                End If
            End If
        Catch ex As Exception

        Finally
            SyncLock NumFilesMutex
                Interlocked.Decrement(iItemProc)
                If iItemProc = 0 Then
                    Monitor.Enter(WaitObject)
                    Monitor.Pulse(WaitObject)
                    Monitor.Exit(WaitObject)
                End If
            End SyncLock

        End Try

    End Sub

    ''' <summary>
    ''' What made the last save fail, or Nothing.
    ''' </summary>
    Private oSaveError As Exception = Nothing

    ''' <summary>
    ''' The saver thread's body: writes Fonts to the file the save dialog chose, as a collection
    ''' for .TDFX and as a TheDraw fonts file otherwise. Both count procedCount up to toProcCount.
    ''' </summary>
    Private Sub PackSaver()
        Dim fName As String = SaveFileDialog1.FileName
        ' The error is reset at the start of each save, so an earlier failure cannot be rethrown
        ' for this one.
        oSaveError = Nothing
        Try
            If Path.GetExtension(fName).ToUpper = ".TDFX" Then
                FileSystem.SaveFontsCollection(Fonts, fName)
            Else
                FileSystem.SaveFENVALINFontsCollection(Fonts, fName)
            End If
        Catch ex As Exception
            ' An exception cannot leave this thread; btnSave_Click rethrows it once the saver ends.
            oSaveError = ex
        End Try
    End Sub

    ''' <summary>
    ''' A left press on the form's background or the preview starts a window drag, which
    ''' Me_MouseMove continues: mouseStartPos is the negated point Me_MouseMove measures.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, preview.MouseDown
        If e.Button = MouseButtons.Left Then
            Dim oScreenPos As Point = Me.PointToClient(sender.PointToScreen(Control.MousePosition))
            mouseStartPos = New Point(-oScreenPos.X, -oScreenPos.Y)
            ' The window position is captured once at the press; Me_MouseMove adds each measured
            ' delta to it.
            formStartLoc = Me.Location
            bMoving = True
            Me.Cursor = Cursors.SizeAll
        End If
    End Sub

    ''' <summary>
    ''' A left press on a row arms a row drag: grdFonts_MouseMove starts it once the pointer
    ''' leaves dragRect. A press anywhere else disarms it.
    ''' </summary>
    Private Sub grdFonts_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim iRow As Integer = grdFonts.HitTest(e.X, e.Y).RowIndex
        If e.Button = MouseButtons.Left And iRow <> -1 Then
            fromIndex = iRow
            Dim oDragSize As Size = SystemInformation.DragSize
            ' dragRect is DragSize centered on the press. With a 4 by 4 DragSize and a press at
            ' (50,20), it starts at (48,18).
            dragRect = New Rectangle(New Point(e.X - (oDragSize.Width \ 2), e.Y - (oDragSize.Height \ 2)), oDragSize)
            ' Setting DragCursor on any row press makes the hover handlers leave the cursor alone
            ' until it is cleared.
            DragCursor = Cursors.SizeNS
        Else
            fromIndex = -1
            dragRect = Rectangle.Empty
        End If
    End Sub

    ''' <summary>
    ''' Printable characters typed in the list build SearchString, and the first font whose title
    ''' starts with it is selected; SearchTimer ends the search.
    ''' </summary>
    Private Sub grdFonts_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles grdFonts.KeyPress
        ' Control characters such as Backspace, Enter and Esc end the handler early and leave
        ' SearchString unchanged.
        If Char.IsControl(e.KeyChar) Then Exit Sub
        ' The timer restarts on every key, so the search stays open while typing continues.
        SearchTimer.Stop()
        LastKeyInput = Environment.TickCount
        SearchString &= e.KeyChar
        lblS.Text = SearchString
        lblS.Visible = True
        lblS.BringToFront()
        ' Index i doubles as the grid row index, because the grid is bound to Fonts. With no
        ' match, the selection stays put and the string keeps growing.
        For i As Integer = 0 To Fonts.Count - 1
            If Fonts(i).Title.StartsWith(SearchString, StringComparison.OrdinalIgnoreCase) Then
                SelectGridRow(i)
                RowChange(Nothing, EventArgs.Empty)
                Exit For
            End If
        Next
        e.Handled = True
        SearchTimer.Start()
    End Sub

    Private Sub SearchTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles SearchTimer.Tick
        SearchTimer.Stop()
        SearchString = ""
        lblS.Visible = False
    End Sub

    Private Sub btnSysTools_Click(sender As Object, e As EventArgs) Handles btnSysTools.Click
        ' ShowDialog does not dispose the dialog, so it is disposed once it closes.
        Dim sy As New SYSTools
        sy.ShowDialog()
        sy.Dispose()
    End Sub
End Class
