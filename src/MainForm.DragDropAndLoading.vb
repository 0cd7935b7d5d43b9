' Lets the font grid take two kinds of drag: a row dragged within the grid swaps places with the
' row it is dropped on, and files dropped from outside are loaded as fonts. A row drag starts in
' grdFonts_MouseMove once the pointer leaves dragRect with fromIndex set. While dragging,
' grdFonts_DragOver paints the hovered row yellow, keeps each cell's old colour in its Tag, and
' restores that colour when the pointer moves on. Me_DragDrop then either swaps two entries of
' Fonts and rebinds the grid, or passes the file paths to LoadFiles. LoadFiles picks a reader by
' extension and waits while iItemProc is above zero, moving queued fonts from AddFontQueue into
' FontFile as it waits. MainForm_Load wires all these handlers and builds the context menu, whose
' items SelectedChildMenu_OnClick tells apart by their text.
Imports System.IO
Imports System.Threading
Imports System.Collections.Concurrent

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "DragDrop Stuff"
    ''' <summary>
    ''' Runs on every pointer move during a drag. Example: moving from row 3 to row 5 restores row
    ''' 3's cells from their Tags and clears them, then saves row 5's colours into its Tags and
    ''' paints it yellow; lastDragOverIdx becomes 5. Both range checks stop at Rows.Count - 2, so
    ''' the final row is never highlighted or restored.
    ''' </summary>
    Private Sub grdFonts_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' A row dragged inside the list moves; files dropped from outside are copied, as
        ' Me_DragEnter answered.
        e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop, True), DragDropEffects.Copy, DragDropEffects.Move)

        ' Control.MousePosition is in screen coordinates, so it is converted to grid coordinates
        ' before HitTest; RowIndex is -1 over the header or the empty area below the rows.
        Dim clientPoint As Drawing.Point = grdFonts.PointToClient(Control.MousePosition)
        Dim hittest As DataGridView.HitTestInfo = grdFonts.HitTest(clientPoint.X, clientPoint.Y)
        Dim index = hittest.RowIndex

        ' Restores the previous row only when the pointer has left it, including moving off all
        ' rows (index -1).
        If lastDragOverIdx <> index And lastDragOverIdx > -1 And lastDragOverIdx < grdFonts.Rows.Count - 1 Then
            Dim row = grdFonts.Rows(lastDragOverIdx)

            If DragCursor IsNot Nothing Then
                For Each cell As DataGridViewCell In row.Cells
                    ' A Nothing Tag means the cell was never highlighted, so its current colour is
                    ' already its own.
                    If cell.Tag IsNot Nothing Then
                        cell.Style.BackColor = CType(cell.Tag, Color)
                        cell.Tag = Nothing
                    End If
                Next

                grdFonts.Invalidate()
            End If
        End If

        If index > -1 And index < grdFonts.Rows.Count - 1 Then
            Dim row = grdFonts.Rows(index)

            If DragCursor IsNot Nothing Then
                For Each cell As DataGridViewCell In row.Cells
                    ' Saves the original colour only once; without the Tag and yellow checks, a
                    ' second pass over the same row would save yellow and lose the real colour.
                    If cell.Tag Is Nothing And cell.Style.BackColor <> Color.Yellow Then
                        cell.Tag = cell.Style.BackColor
                    End If
                    cell.Style.BackColor = Color.Yellow
                Next
            End If
        End If

        ' Kept so the next DragOver knows which row to restore.
        lastDragOverIdx = index
    End Sub

    ''' <summary>
    ''' Restores the row under the pointer when the drag leaves the grid, but leaves the saved
    ''' colours in the Tags; any cast failure on a Tag is swallowed so the loop still reaches every
    ''' cell.
    ''' </summary>
    Private Sub grdFonts_dragleave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim clientPoint As Drawing.Point = grdFonts.PointToClient(System.Windows.Forms.Control.MousePosition)
        Dim hittest = grdFonts.HitTest(clientPoint.X, clientPoint.Y)
        Dim index = hittest.RowIndex

        If index > -1 And index < grdFonts.Rows.Count - 1 Then
            Dim row As DataGridViewRow = grdFonts.Rows(index)

            If DragCursor IsNot Nothing Then
                For Each cell As DataGridViewCell In row.Cells
                    Try
                        If cell.Style.BackColor = Color.Yellow And cell.Tag IsNot Nothing Then
                            cell.Style.BackColor = CType(cell.Tag, Color)
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Releasing the button ends any row-drag cursor state.
    ''' </summary>
    Private Sub grdFonts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Default
        DragCursor = Nothing
    End Sub

    Private Sub grdFonts_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' While the left button is held this may start a drag; once it is up, a leftover
        ' DragCursor is cleared, and the cursor is reset only if it is still the drag cursor.
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' An empty dragRect or a fromIndex of -1 means no drag is armed. DoDragDrop does not
            ' return until the drop or cancel, and it offers only Move.
            If (dragRect <> Rectangle.Empty AndAlso Not dragRect.Contains(e.X, e.Y)) And fromIndex <> -1 Then
                grdFonts.DoDragDrop(grdFonts.Rows(fromIndex), DragDropEffects.Move)
            End If
        ElseIf DragCursor IsNot Nothing Then
            If Me.Cursor.Equals(DragCursor) Then
                Me.Cursor = Cursors.Default
            End If
            DragCursor = Nothing
        End If
    End Sub

    ''' <summary>
    ''' e.X and e.Y are screen coordinates. No FileDrop data means a row from this grid. Example:
    ''' fromIndex 2 dropped on row 5 swaps Fonts(2) and Fonts(5), leaves rows 3 and 4 in place, and
    ''' selects row 5.
    ''' </summary>
    Public Sub Me_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim point As Drawing.Point = grdFonts.PointToClient(New Drawing.Point(e.X, e.Y))
        dragIndex = grdFonts.HitTest(point.X, point.Y).RowIndex

        If e.Data.GetData(DataFormats.FileDrop) Is Nothing Then
            ' A row dropped on the header or below the last row has no target and stays where it is.
            If dragIndex = -1 Then dragIndex = fromIndex
            grdFonts.SuspendLayout()
            bGridBuild = True

            ' The grid is unbound while the two list entries change and is rebound afterwards;
            ' bGridBuild stays True across the rebind and the new selection.
            grdFonts.DataSource = Nothing
            Dim temp As FENVALINFont = Fonts(dragIndex)

            Fonts(dragIndex) = Fonts(fromIndex)
            Fonts(fromIndex) = temp

            grdFonts.DataSource = Fonts
            iSelFont = dragIndex
            SelectGridRow(iSelFont)
            bGridBuild = False

            ' Runs after bGridBuild is lowered, so the renumbering and selection checks see the
            ' swapped list.
            RenumberList()
            CheckSelFont()

            grdFonts.ResumeLayout()
            grdFonts.Refresh()
            Me.Cursor = Cursors.Default
            DragCursor = Nothing
            ' Both drag indices are cleared here or by the mouse handlers, so a later drop cannot
            ' reuse this target.
            dragIndex = -1

        Else

            ' LoadFiles pumps messages with DoEvents, so a second drop can arrive before the first
            ' finishes; bDropping refuses it with Effect None.
            If Not bDropping Then
                bDropping = True

                Dim MyFiles As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
                LoadFiles(MyFiles)
                bDropping = False
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unbinds the grid, empties the old list, then binds a new empty list; anything still holding
    ''' the old list sees it emptied.
    ''' </summary>
    Public Sub ClearList()
        grdFonts.DataSource = Nothing
        grdFonts.Rows.Clear()
        Fonts.Clear()
        Fonts = Nothing
        Fonts = New List(Of FENVALINFont)
        grdFonts.DataSource = Fonts
    End Sub

    ''' <summary>
    ''' Does nothing for an empty array. The loading overlay is used only once MainForm_Load has
    ''' created pLoading. The grid stays unbound from here until every queued font has been added,
    ''' and is then rebound to Fonts.
    ''' </summary>
    Public Sub LoadFiles(ByVal aFiles() As String)
        If aFiles.Length > 0 Then
            Dim dReadFile As delReadFile = Nothing
            Dim bReading As Boolean

            If Not pLoading Is Nothing Then
                aLoading.Start()
                pLoading.Visible = True
                pLoading.BringToFront()
                Me.Refresh()
                Application.DoEvents()
            End If

            FontFile.InitMessage()
            grdFonts.DataSource = Nothing
            grdFonts.Rows.Clear()

            For i As Int32 = 0 To aFiles.Length - 1
                If File.Exists(aFiles(i)) = True Then
                    Application.DoEvents()

                    dReadFile = Nothing
                    ' ToUpper makes the match case-blind, so "a.Flf" gives ".FLF" and goes to
                    ' ReadFigletFile, as does ".ZIP". Any other extension leaves dReadFile
                    ' Nothing, and the file is skipped and not counted.
                    Select Case Path.GetExtension(aFiles(i)).ToUpper
                        Case ".TDFX"
                            dReadFile = AddressOf ReadTDFXFile
                        Case ".FENVALIN"
                            dReadFile = AddressOf ReadFile
                        Case ".ATEF"
                            dReadFile = AddressOf ReadATEFFile
                        Case ".FIGLET", ".FIG", ".FLF", ".ZIP"
                            dReadFile = AddressOf ReadFigletFile
                    End Select

                    If dReadFile IsNot Nothing Then
                        ' The pending count is raised atomically before the reader starts, so the
                        ' wait loop below treats this file as still loading.
                        Interlocked.Increment(iItemProc)
                        dReadFile.Invoke(aFiles(i))
                    End If
                End If

                ' Runs for every path, even a missing file or an unknown extension, and saves the
                ' settings each time, so the last path in the array sets the remembered folder and
                ' file name.
                oSett.DefaultOpenDirectory = Path.GetDirectoryName(aFiles(i))
                oSett.DefaultSaveDirectory = oSett.DefaultOpenDirectory
                oSett.LastOpenFileName = Path.GetFileName(aFiles(i))
                oSett.LastSaveFileName = oSett.LastOpenFileName
                oSett.Save()
                Application.DoEvents()
                ' An abort stops the remaining files, but the wait loop still drains whatever was
                ' already queued.
                If FontFile.bImportAbort Then Exit For
            Next
            ' Each pass reads iItemProc under NumFilesMutex, drains AddFontQueue into FontFile,
            ' then waits up to 100 ms on WaitObject while still pumping messages. The count is
            ' read before the drain, so fonts queued just before the count reached zero are still
            ' added in the final pass.
            bReading = True
            While bReading
                SyncLock NumFilesMutex
                    If iItemProc > 0 Then
                        bReading = True
                    Else
                        bReading = False
                    End If
                End SyncLock
                While AddFontQueue.Count > 0
                    Dim tmpFont As FENVALINFont = Nothing
                    If AddFontQueue.TryDequeue(tmpFont) Then
                        FontFile.AddFont(tmpFont)
                        Application.DoEvents()
                    End If
                End While
                If bReading Then
                    System.Threading.Monitor.Enter(WaitObject)
                    ' Waits the full 100 ms unless WaitObject is pulsed sooner; the lock is held
                    ' only across the wait and the DoEvents.
                    System.Threading.Monitor.Wait(WaitObject, 100)
                    Application.DoEvents()
                    System.Threading.Monitor.Exit(WaitObject)
                End If
            End While
            ' Marks the load finished and saves the settings once more after the queue is empty.
            FontFile.bLoadFinished = True
            oSett.Save()

            grdFonts.DataSource = Fonts
            ' iNumFonts is taken from the grid only after it has been rebound to the filled list.
            iNumFonts = grdFonts.Rows.Count
            For i As Int32 = 0 To grdFonts.Rows.Count - 1
                ' Each tooltip repeats the cell's value and names its double-click edit. The title
                ' sort glyph is cleared, since the loaded order is not sorted.
                grdFonts.Rows(i).Cells(enumFontsGridColumns.Title).ToolTipText = grdFonts.Rows(i).Cells(enumFontsGridColumns.Title).Value.ToString & vbNewLine & "Double-Click to Change Title"
                grdFonts.Rows(i).Cells(enumFontsGridColumns.Spacing).ToolTipText = "Spacing: " & grdFonts.Rows(i).Cells(enumFontsGridColumns.Spacing).Value.ToString & vbNewLine & "Double-Click to Change Spacing"
                grdFonts.Rows(i).Cells(enumFontsGridColumns.TypeName).ToolTipText = "Type: " & grdFonts.Rows(i).Cells(enumFontsGridColumns.TypeName).Value.ToString & vbNewLine & "Double-Click to Change Type"
                grdFonts.Columns(enumFontsGridColumns.Title).HeaderCell.SortGlyphDirection = SortOrder.None
                Application.DoEvents()
            Next
            RenumberList()
            Application.DoEvents()
            grdFonts.Refresh()
            Application.DoEvents()
            CheckSelFont()
            Application.DoEvents()
            ' The overlay is hidden and its animation stopped before FontFile.LoadFinished runs
            ' with the confirmation setting.
            If Not pLoading Is Nothing Then
                pLoading.SendToBack()
                pLoading.Visible = False
                aLoading.Stop()
            End If
            FontFile.LoadFinished(oSett.DefaultAskConfirmation)
        End If
    End Sub

#End Region

    Public Sub FileLoadsFinished_Callback()
    End Sub

    ''' <summary>
    ''' During a row drag Effect is left alone here, because grdFonts_DragOver sets it on every
    ''' move; otherwise only file drops are accepted, as Copy.
    ''' </summary>
    Public Sub Me_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If DragCursor IsNot Nothing Then

        Else
            If e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

#Region "Init"

    ''' <summary>
    ''' Stores this form in _Target and the hash code of the UI thread in MainThreadID, then wires
    ''' every button, grid and menu handler.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _Target = Me
        MainThreadID = Thread.CurrentThread.GetHashCode

        AddHandler btnAdd.Click, AddressOf btnSelectFont_Click
        AddHandler btnQuit.Click, AddressOf btnQuit_Click
        AddHandler btnClear.Click, AddressOf btnClear_Click
        AddHandler btnDel.Click, AddressOf btnDel_Click
        AddHandler btnUp.Click, AddressOf btnUp_Click
        AddHandler btnDown.Click, AddressOf btnDown_Click
        AddHandler btnSett.Click, AddressOf btnSett_Click
        AddHandler btnExport.Click, AddressOf btnExport_Click
        AddHandler btnSave.Click, AddressOf btnSave_Click
        AddHandler btnAbout.Click, AddressOf btnAbout_Click
        AddHandler Me.KeyDown, AddressOf me_Keydown

        AddHandler grdFonts.ColumnHeaderMouseClick, AddressOf grdFonts_ColumnHeaderMouseClick
        AddHandler grdFonts.CellMouseMove, AddressOf grdFonts_CellMouseMove

        AddHandler selExport.SelectedIndexChanged, New System.EventHandler(AddressOf selExport_SelectedIndexChanged)
        AddHandler grdFonts.SelectionChanged, New System.EventHandler(AddressOf RowChange)

        'gridfiles
        AddHandler grdFonts.CellMouseEnter, AddressOf gridFiles_MouseOver
        AddHandler grdFonts.CellMouseLeave, AddressOf gridFiles_MouseLeave
        AddHandler grdFonts.CellClick, AddressOf gridFiles_CellClick
        AddHandler grdFonts.CellDoubleClick, AddressOf grdFonts_CellDoubleClick
        ' The grid raises no drag events unless AllowDrop is set.
        grdFonts.AllowDrop = True
        AddHandler grdFonts.DragDrop, AddressOf Me_DragDrop
        AddHandler grdFonts.DragEnter, AddressOf Me_DragEnter
        AddHandler grdFonts.DragOver, AddressOf grdFonts_DragOver
        AddHandler grdFonts.DragLeave, AddressOf grdFonts_dragleave
        AddHandler grdFonts.MouseDown, AddressOf grdFonts_MouseDown
        AddHandler grdFonts.MouseUp, AddressOf grdFonts_MouseUp
        AddHandler grdFonts.MouseMove, AddressOf grdFonts_MouseMove

        AddHandler btnCloseForm.Click, AddressOf btnCloseForm_Click
        AddHandler btnMinimizeForm.Click, AddressOf btnMinimizeForm_Click
        AddHandler Timer1.Tick, AddressOf Timer1_Tick

        With grdFonts.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Color.DarkRed
            .ForeColor = Color.Gold
            ' Makes the header font bold while keeping its family and size.
            .Font = New Font(.Font.FontFamily, .Font.Size, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
        End With

        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
        selExport.SelectedIndex = 0

        CheckSelFont()

        ' Item 0 is a title line that cms_Opening rewrites. The other items have no tags, so each
        ' label must match a Case string in SelectedChildMenu_OnClick, and any other label is
        ' looked up as an export label.
        cms = New ContextMenuStrip
        grdFonts.ContextMenuStrip = cms
        cms.Items.Add("FontName")
        cms.Items(0).Font = New System.Drawing.Font(cms.Items(0).Font.FontFamily, cms.Items(0).Font.Size, FontStyle.Bold)

        cms.Items.Add("Rename Font", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add("Change Spacing", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add("Change Font Type", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add(New ToolStripSeparator)
        cms.Items.Add("Sort Ascending", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add("Sort Descending", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add(New ToolStripSeparator)
        cms.Items.Add("Move Up 1 Position", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add("Move Down 1 Position", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add("Remove from List", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add(New ToolStripSeparator)
        cms.Items.Add("Export as .FENVALIN Font", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add("Export as .ATEF Font", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add(New ToolStripSeparator)
        cms.Items.Add("Launch in TheDraw (DosBox)", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add(New ToolStripSeparator)
        ' Submenu entries route through the same click handler by their text; the submenu headers
        ' have no handler of their own.
        Dim tsmiExportImage As New ToolStripMenuItem
        tsmiExportImage.Text = "Export as Image"
        tsmiExportImage.DropDownItems.Add("Export as .PNG Image", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportImage.DropDownItems.Add("Export as .GIF Image", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportImage.DropDownItems.Add("Export as .BMP Image", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportImage.DropDownItems.Add("Export as .JPG Image", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportImage.DropDownItems.Add("Export as .ICO Image", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportImage.DropDownItems.Add("Export as .TIF Image", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportImage.DropDownItems.Add("Export as .EMF Image", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportImage.DropDownItems.Add("Export as .WMF Image", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add(tsmiExportImage)
        Dim tsmiExportText As New ToolStripMenuItem
        tsmiExportText.Text = "Export as Text"
        tsmiExportText.DropDownItems.Add("Export as .ANS Text", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportText.DropDownItems.Add("Export as .ASC Text", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportText.DropDownItems.Add("Export as .PCB Text", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportText.DropDownItems.Add("Export as .WC2 Text", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportText.DropDownItems.Add("Export as .WC3 Text", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportText.DropDownItems.Add("Export as .AVT Text", Nothing, AddressOf SelectedChildMenu_OnClick)
        tsmiExportText.DropDownItems.Add("Export as .BIN Text", Nothing, AddressOf SelectedChildMenu_OnClick)
        cms.Items.Add(tsmiExportText)

        AddHandler cms.Opening, New System.ComponentModel.CancelEventHandler(AddressOf cms_Opening)

        ' Both overlays are semi-transparent black (alpha 200) and cover pPreview at the same size
        ' and place. They start hidden and without an image, and each is handed to an Animation
        ' with the property name "Image"; LoadFiles starts and stops aLoading.
        pLoading = New PictureBox
        pLoading.Name = "pLoading"
        pLoading.Visible = False
        pLoading.BackColor = Color.FromArgb(200, 0, 0, 0)
        pLoading.SizeMode = PictureBoxSizeMode.CenterImage
        aLoading = New Animation(pLoading, "Image", My.Resources.aLoading, False)
        Me.Controls.Add(pLoading)
        pLoading.Image = Nothing
        pLoading.Size = pPreview.Size
        pLoading.Location = pPreview.Location

        pSaving = New PictureBox
        pSaving.Name = "pSaving"
        pSaving.Visible = False
        pSaving.BackColor = Color.FromArgb(200, 0, 0, 0)
        pSaving.SizeMode = PictureBoxSizeMode.CenterImage
        aSaving = New Animation(pSaving, "Image", My.Resources.aSaving, False)
        Me.Controls.Add(pSaving)
        pSaving.Image = Nothing
        pSaving.Size = pPreview.Size
        pSaving.Location = pPreview.Location
    End Sub

#End Region

#Region "ContextMenuStrip"

    ''' <summary>
    ''' Cancels the menu unless the pointer point lies inside the strip's client rectangle, is over
    ''' a grid row, and exactly one row is selected. A right-click on another row moves the
    ''' selection there and reloads the preview. The title shows a 1-based position, so row index 4
    ''' shows "(5)".
    ''' </summary>
    Private Sub cms_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim cms As ContextMenuStrip = TryCast(sender, ContextMenuStrip)
        Dim clickPoint As System.Drawing.Point = MousePosition

        If cms IsNot Nothing Then
            Dim clientPoint As Drawing.Point = cms.PointToClient(clickPoint)

            If cms.ClientRectangle.Contains(clientPoint) Then
                Dim p As Point = grdFonts.PointToClient(clickPoint)
                Dim hti As DataGridView.HitTestInfo = grdFonts.HitTest(p.X, p.Y)

                If hti.RowIndex = -1 Then
                    e.Cancel = True
                Else
                    If grdFonts.SelectedRows.Count = 1 Then
                        With cms.Items(0)
                            .Text = "Font: " & CType(grdFonts.Rows(hti.RowIndex).DataBoundItem, FENVALINFont).Title & " (" & hti.RowIndex + 1 & ")"
                        End With

                        If hti.RowIndex <> iSelFont Then
                            iSelFont = hti.RowIndex
                            SelectGridRow(iSelFont)
                            CheckSelFont()
                            LoadPreview(iSelFont)
                            grdFonts.Refresh()
                        End If
                    Else
                        e.Cancel = True
                    End If
                End If
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The first selected row is the target. The Case strings are lowercased the same way as the
    ''' item text, so matching ignores case.
    ''' </summary>
    Private Sub SelectedChildMenu_OnClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdFonts.SelectedRows.Count > 0 Then
            Dim row As Integer = grdFonts.SelectedRows(0).Cells(0).RowIndex

            Select Case sender.ToString.ToLower
                Case "Rename Font".ToLower
                    Dim sOld As String = grdFonts.Item(enumFontsGridColumns.Title, row).Value
                    ' The new title is trimmed, and an empty one is refused. The list entry and
                    ' preview change only when the title actually differs; the grid cell is
                    ' rewritten either way.
                    Using frmFontTitle As New frmCellEditor(Me, grdFonts.Item(enumFontsGridColumns.Title, row).Value.ToString, row, "Title", 1, 12, CStr(grdFonts.Item(enumFontsGridColumns.Title, row).Value), 130)
                        If frmFontTitle.ShowDialog() = DialogResult.OK Then
                            Dim sNewTitle As String = Trim(frmFontTitle.NewCellValue.ToString)
                            If sNewTitle <> "" Then
                                grdFonts.Item(enumFontsGridColumns.Title, row).Value = sNewTitle
                                If sOld <> sNewTitle Then
                                    Fonts(row).Title = sNewTitle
                                    LoadPreview(iSelFont)
                                End If
                            End If
                        End If
                    End Using
                Case "Change Spacing".ToLower
                    Dim iOld As Integer = grdFonts.Item(enumFontsGridColumns.Spacing, row).Value
                    ' The spacing value is stored in the font's Tabs field, and the preview
                    ' reloads only when it changed.
                    Using frmFontSpacing As New frmCellEditor(Me, CInt(grdFonts.Item(enumFontsGridColumns.Spacing, row).Value), row, "Spacing", 0, 40, CStr(grdFonts.Item(enumFontsGridColumns.Title, row).Value), 30)
                        If frmFontSpacing.ShowDialog() = DialogResult.OK Then
                            grdFonts.Item(enumFontsGridColumns.Spacing, row).Value = frmFontSpacing.NewCellValue
                            If iOld <> frmFontSpacing.NewCellValue Then
                                Fonts(row).Tabs = CInt(frmFontSpacing.NewCellValue)
                                LoadPreview(iSelFont)
                            End If
                        End If
                    End Using
                Case "Change Font Type".ToLower
                    ' curEdit of -1 means no type edit is open. The TypeName cell becomes a combo
                    ' box listing every eFontType value, preset to the old value. Removing
                    ' TypeChange before adding it keeps it from being attached twice. Picking this
                    ' item again while an edit is open calls TypeChange directly instead.
                    If curEdit = -1 Then
                        curEdit = row
                        oldValue = grdFonts.Rows(row).Cells(enumFontsGridColumns.TypeName).Value
                        grdFonts.Rows(row).Cells(enumFontsGridColumns.TypeName).ReadOnly = False
                        Dim cbo As New DataGridViewComboBoxCell
                        grdFonts.Rows(row).Cells(enumFontsGridColumns.TypeName) = cbo
                        cbo.DataSource = System.Enum.GetValues(GetType(eFontType))
                        cbo.Value = oldValue
                        RemoveHandler grdFonts.CurrentCellDirtyStateChanged, AddressOf TypeChange
                        AddHandler grdFonts.CurrentCellDirtyStateChanged, AddressOf TypeChange
                        grdFonts.EditMode = DataGridViewEditMode.EditOnEnter
                    Else
                        TypeChange(Nothing, System.EventArgs.Empty)
                    End If
                Case "Sort Ascending".ToLower
                    ' NameSort 1 means ascending and 0 means descending, and the title header
                    ' glyph is set to match.
                    NameSort = 1
                    SortFonts(True)
                    grdFonts.Columns(enumFontsGridColumns.Title).HeaderCell.SortGlyphDirection = SortOrder.Ascending
                Case "Sort Descending".ToLower
                    NameSort = 0
                    SortFonts(False)
                    grdFonts.Columns(enumFontsGridColumns.Title).HeaderCell.SortGlyphDirection = SortOrder.Descending
                Case "Move Up 1 Position".ToLower
                    btnUp_Click(btnUp, System.EventArgs.Empty)
                Case "Move Down 1 Position".ToLower
                    btnDown_Click(btnDown, System.EventArgs.Empty)
                Case "Remove from List".ToLower
                    btnDel_Click(btnDel, System.EventArgs.Empty)
                Case "Launch in TheDraw (DosBox)".ToLower
                    ' Launches the font bound to row iSelFont, and reports only a False result
                    ' from Launch.
                    Dim aFont As FENVALINFont = CType(grdFonts.Rows(iSelFont).DataBoundItem, FENVALINFont)
                    Dim Launcher As DosBoxLauncher = New DosBoxLauncher(aFont)
                    If Not Launcher.Launch Then
                        MsgBox("Error Launching DosBox")
                    End If
                Case Else
                    ' Any other text is taken as an export label: its key is put into selExport
                    ' and the Export button handler runs. An empty key does nothing.
                    Dim Filetype As String = oExportFileTypes.GetKeyFromLabel(sender.ToString)
                    If Filetype <> "" Then
                        selExport.Text = Filetype
                        btnExport_Click(btnExport, System.EventArgs.Empty)
                    End If
            End Select
        End If
    End Sub

#End Region

End Class
