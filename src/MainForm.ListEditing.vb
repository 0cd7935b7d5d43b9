' Edits the list of fonts shown in the grid on the main form. It covers changing a font's type in
' the cell, editing spacing and title, moving, deleting and clearing rows, importing files,
' applying settings and exporting the selected font. The grid grdFonts is bound to the Fonts list.
' Moves and deletions detach the DataSource, edit Fonts, rebind, reselect through SelectGridRow,
' renumber and rebuild the preview. A type edit takes two steps: a double-click stores the row in
' curEdit and the old type in oldValue and swaps in a combo box cell, and TypeChange later
' resolves it and sets curEdit back to -1. Globals.oSett decides whether confirmations appear and
' which colors and outline pattern a conversion uses.
Imports System.IO
Imports System.IO.Compression
Imports System.Media
Imports System.IO.Path
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.FileIO
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Public Variables"
#End Region

#Region "Main Body"

#Region "FontList Events"


    ' Handle Changes of an FENVALINFont Type
    Private Sub TypeChange(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs as the CurrentCellDirtyStateChanged handler while a type edit is open, or directly
        ' with Nothing from the click handlers. answer starts as Yes, so the conversion goes ahead
        ' without a prompt when DefaultAskConfirmation is off.
        Dim answer As MsgBoxResult = MsgBoxResult.Yes
        ' curEdit is -1 when no type edit is open, and then the call does nothing.
        If curEdit <> -1 Then
            Dim iNewValue As eFontType
            Dim cNewCell As New DataGridViewTextBoxCell

            ' retrieve the new value from the current selection
            iNewValue = [Enum].Parse(GetType(eFontType), grdFonts.Rows(curEdit).Cells(enumFontsGridColumns.TypeName).EditedFormattedValue)

            ' Remove the change watching event, otherwise we will get double value changes popups
            RemoveHandler grdFonts.CurrentCellDirtyStateChanged, AddressOf TypeChange
            ' The handler is detached above so that the commits and cell swaps below cannot
            ' re-enter this method. Only the Outline rejection path attaches it again; other paths
            ' leave it detached until the next double-click adds it.
            Dim curRow As Integer

            ' verify that the value was changed, otherwise exit before doing anything
            If Me.oldValue <> iNewValue Then
                ' curType keeps the original type so that the No branch can put it back into the
                ' cell.
                Dim curType As eFontType = oldValue

                ' curRow keeps the edited row index, because curEdit is reset to -1 before the
                ' method ends.
                curRow = curEdit

                ' verify that font is not changed to outline
                If iNewValue = eFontType.Outline Then
                    If grdFonts.IsCurrentCellDirty Then
                        grdFonts.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    End If
                    ' The combo cell gets the old type back, but curEdit stays set and the handler
                    ' is attached again, so the edit session stays open for another choice.
                    grdFonts.Rows(curEdit).Cells(enumFontsGridColumns.TypeName).Value = oldValue
                    AddHandler grdFonts.CurrentCellDirtyStateChanged, AddressOf TypeChange
                    MsgBox("A conversion to Outline Font Type is not supported!", MsgBoxStyle.OkOnly, "Conversion Not Supported")
                    Exit Sub
                End If

                ' Ask confirmation for conversation
                Dim msg As String = "Are you sure that you want to change the Font Type of '" & _
                                     grdFonts.Rows(curEdit).Cells(enumFontsGridColumns.Title).Value & "'" & _
                                 vbCrLf & " from '" & Me.oldValue.ToString & "' to '" & iNewValue.ToString & "'? " & vbCrLf
                ' Notes are added to the prompt only where a setting is used: leaving Outline uses
                ' the outline pattern, and reaching Color uses the default colors.
                If curType = eFontType.Outline Then
                    msg &= vbCrLf & "- Currently Selected Outline Pattern will be used."
                End If

                If iNewValue = eFontType.Color Then
                    msg &= vbCrLf & "- Currently Selected Fore- (" & Globals.oSett.DefaultForeColor & ") and BackColor (" & Globals.oSett.DefaultBackColor & ") will be used."
                End If

                If Globals.oSett.DefaultAskConfirmation Then answer = MsgBox(msg, MsgBoxStyle.YesNo, "Change Font Type")

                ' Handling of 4 possible scenarios
                If answer = MsgBoxResult.Yes Then
                    Dim iRed As Byte
                    ' iRed is utilized as a temporary variable
                    iRed = CType("&H" & Hex(Globals.oSett.DefaultBackColor) & Hex(Globals.oSett.DefaultForeColor), Integer)

                    ' Color to Block only changes the type; the colors of each cell stay in the
                    ' character data.
                    If (oldValue = eFontType.Color And iNewValue = eFontType.Block) Then                          ' Change from Color to Block
                        Globals.Fonts(curRow).Type = eFontType.Block
                    ElseIf (oldValue = eFontType.Block And iNewValue = eFontType.Color) Then                      ' Change from Block to Color
                        ' Block to Color walks character slots 0 to 93 (94 in all) and skips any
                        ' slot whose Offset is 65535. It stamps the default fore and back color on
                        ' every non-empty cell. CharData is indexed from 1 as (column, row), up to
                        ' MaxWidth by ActualHeight.
                        Dim i, j As Integer
                        For i = 0 To 93
                            If Globals.Fonts(curRow).Chars(i).Offset <> 65535 Then
                                For j = 1 To Globals.Fonts(curRow).Chars(i).ActualHeight
                                    For x = 1 To Globals.Fonts(curRow).Chars(i).MaxWidth
                                        If Not Globals.Fonts(curRow).Chars(i).CharData(x, j) Is Nothing Then
                                            Globals.Fonts(curRow).Chars(i).CharData(x, j).ForeColor = Globals.oSett.DefaultForeColor
                                            Globals.Fonts(curRow).Chars(i).CharData(x, j).BackColor = Globals.oSett.DefaultBackColor
                                        End If
                                    Next
                                Next
                            End If
                        Next
                        Globals.Fonts(curRow).Type = eFontType.Color
                    ElseIf (oldValue = eFontType.Outline) Then                                                    ' Change from Outline
                        ' Leaving Outline uses the same walk. Colors are stamped only when the
                        ' target is Color. Codes 64 to 79 are replaced from the map chosen by
                        ' DefaultOutlineStyle, indexed from 0: code 70 becomes entry 6 of that
                        ' map, while codes 63 or 80 are kept as they are.
                        Dim i, j As Integer
                        Dim iChar As Byte
                        For i = 0 To 93
                            If Globals.Fonts(curRow).Chars(i).Offset <> 65535 Then
                                For j = 1 To Globals.Fonts(curRow).Chars(i).ActualHeight
                                    For x = 1 To Globals.Fonts(curRow).Chars(i).MaxWidth
                                        If Not Globals.Fonts(curRow).Chars(i).CharData(x, j) Is Nothing Then
                                            If iNewValue = eFontType.Color Then
                                                Globals.Fonts(curRow).Chars(i).CharData(x, j).ForeColor = Globals.oSett.DefaultForeColor
                                                Globals.Fonts(curRow).Chars(i).CharData(x, j).BackColor = Globals.oSett.DefaultBackColor
                                            End If
                                            iChar = Globals.Fonts(curRow).Chars(i).CharData(x, j).Character
                                            Select Case iChar
                                                Case 64 To 79
                                                    iChar = Globals.oOutMaps(Globals.oSett.DefaultOutlineStyle)(iChar - 64)
                                            End Select
                                            Globals.Fonts(curRow).Chars(i).CharData(x, j).Character = iChar
                                        End If
                                    Next
                                Next
                            End If
                        Next
                        ' iNewValue here cannot be Outline, since Outline as a target was rejected
                        ' and returned earlier.
                        Globals.Fonts(curRow).Type = iNewValue
                    End If

                    ' Set new Font Type into DataSource
                    If grdFonts.IsCurrentCellDirty Then grdFonts.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    ' The combo cell is replaced by a read-only text cell that holds the new type
                    ' in a regular font style. EditProgrammatically stops further in-place editing
                    ' of the grid.
                    grdFonts.EditMode = DataGridViewEditMode.EditProgrammatically
                    grdFonts.Rows(curRow).Cells(enumFontsGridColumns.TypeName) = New DataGridViewTextBoxCell
                    grdFonts.Rows(curRow).Cells(enumFontsGridColumns.TypeName).Value = iNewValue
                    grdFonts.Rows(curRow).Cells(enumFontsGridColumns.TypeName).Style.Font = New Font(grdFonts.DefaultCellStyle.Font.FontFamily, grdFonts.DefaultCellStyle.Font.Size, FontStyle.Regular)
                    grdFonts.Rows(curRow).Cells(enumFontsGridColumns.TypeName).ReadOnly = True


                    ' Now regenerate the Preview
                    LoadPreview(iSelFont)

                    ' The preview above is rebuilt for iSelFont, the selected font, which is not
                    ' necessarily curRow. Clearing curEdit closes the session.
                    curEdit = -1
                Else
                    ' When the user declines, the same cell swap restores curType and Fonts is
                    ' left untouched.
                    If grdFonts.IsCurrentCellDirty Then grdFonts.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    grdFonts.EditMode = DataGridViewEditMode.EditProgrammatically
                    grdFonts.Rows(curRow).Cells(enumFontsGridColumns.TypeName) = New DataGridViewTextBoxCell
                    grdFonts.Rows(curRow).Cells(enumFontsGridColumns.TypeName).Value = curType
                    grdFonts.Rows(curRow).Cells(enumFontsGridColumns.TypeName).Style.Font = New Font(grdFonts.DefaultCellStyle.Font.FontFamily, grdFonts.DefaultCellStyle.Font.Size, FontStyle.Regular)
                    grdFonts.Rows(curRow).Cells(enumFontsGridColumns.TypeName).ReadOnly = True
                    curEdit = -1
                End If
            Else
                ' An unchanged value only restores the read-only text cell with oldValue and
                ' closes the session.
                grdFonts.Rows(curEdit).Cells(enumFontsGridColumns.TypeName) = New DataGridViewTextBoxCell
                grdFonts.Rows(curEdit).Cells(enumFontsGridColumns.TypeName).Style.Font = New Font(grdFonts.DefaultCellStyle.Font.FontFamily, grdFonts.DefaultCellStyle.Font.Size, FontStyle.Regular)
                grdFonts.Rows(curEdit).Cells(enumFontsGridColumns.TypeName).Value = oldValue
                grdFonts.Rows(curEdit).Cells(enumFontsGridColumns.TypeName).ReadOnly = True
                curEdit = -1
                grdFonts.EditMode = DataGridViewEditMode.EditProgrammatically
            End If
        End If

    End Sub

    ' Null fonts cell type and remove change watch
    Private Sub gridFiles_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' A click on any cell other than the edited type cell closes an open type edit. The
        ' clicked cell is made read-only only when both indices are 0 or more, since header clicks
        ' report -1. TypeChange then applies or rolls back the pending choice.
        If curEdit <> -1 AndAlso ((e.ColumnIndex <> enumFontsGridColumns.TypeName) Or e.RowIndex <> curEdit) Then
            grdFonts.EditMode = DataGridViewEditMode.EditProgrammatically
            If e.RowIndex > -1 AndAlso e.ColumnIndex > -1 Then grdFonts.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = True
            TypeChange(Nothing, System.EventArgs.Empty)
        End If
    End Sub

    ' Enable edit on cell fonts field
    Private Sub grdFonts_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' Editing FENVALINFont Type
        If e.ColumnIndex = enumFontsGridColumns.TypeName Then
            ' A first double-click opens a type edit. A double-click while an edit is already open
            ' resolves that edit through TypeChange instead.
            If curEdit = -1 Then                    ' or editing of cell currently
                curEdit = e.RowIndex
                ' oldValue is read before the cell is replaced, so the combo box can start on it
                ' and TypeChange can compare against it.
                Me.oldValue = CType(grdFonts.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, eFontType)
                grdFonts.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False
                Dim cmbType As New DataGridViewComboBoxCell
                grdFonts.Rows(e.RowIndex).Cells(e.ColumnIndex) = cmbType
                ' The combo lists every eFontType value, Outline included; choosing Outline is
                ' rejected later in TypeChange.
                cmbType.DataSource = System.Enum.GetValues(GetType(eFontType))
                cmbType.Value = oldValue
                ' Removing the handler before adding it keeps a single subscription even if an
                ' earlier session left the handler attached.
                RemoveHandler grdFonts.CurrentCellDirtyStateChanged, AddressOf TypeChange
                AddHandler grdFonts.CurrentCellDirtyStateChanged, AddressOf TypeChange
                ' EditOnEnter opens the combo as soon as the cell is current, so a single pick
                ' raises the dirty-state event.
                grdFonts.EditMode = DataGridViewEditMode.EditOnEnter
            Else
                TypeChange(Nothing, System.EventArgs.Empty)
            End If
        End If

        ' Editing tabspaces for font
        If e.ColumnIndex = enumFontsGridColumns.Spacing Then
            ' iCurVal holds the value from before the dialog, so Tabs and the preview change only
            ' on a real change. The grid cell is written on every OK, even an unchanged one.
            Dim iCurVal As Integer = CType(grdFonts(enumFontsGridColumns.Spacing, e.RowIndex).Value, Integer)

            Using oEdit As frmCellEditor = New frmCellEditor(Me, CType(grdFonts(enumFontsGridColumns.Spacing, e.RowIndex).Value, Integer), e.RowIndex, "Spacing", 0, 40, CType(grdFonts(enumFontsGridColumns.Title, e.RowIndex).Value, String), 30)
                If oEdit.ShowDialog() = DialogResult.OK Then
                    grdFonts(enumFontsGridColumns.Spacing, e.RowIndex).Value = oEdit.NewCellValue
                    If iCurVal <> oEdit.NewCellValue Then
                        Fonts(e.RowIndex).Tabs = CInt(oEdit.NewCellValue)
                        LoadPreview(iSelFont)
                    End If
                End If
            End Using

        End If

        ' Editing FENVALINFont Title
        If e.ColumnIndex = enumFontsGridColumns.Title Then
            ' The new title is trimmed and a blank result is ignored, so a title cannot be set
            ' empty. Only a changed title updates Fonts and the preview.
            Dim sCurVal As String = CStr(grdFonts(enumFontsGridColumns.Title, e.RowIndex).Value)

            Using oEdit As frmCellEditor = New frmCellEditor(Me, grdFonts(enumFontsGridColumns.Title, e.RowIndex).Value.ToString, e.RowIndex, "Title", 1, 12, CType(grdFonts(enumFontsGridColumns.Title, e.RowIndex).Value, String), 130)
                If oEdit.ShowDialog() = DialogResult.OK Then
                    Dim sVal As String = Trim(oEdit.NewCellValue.ToString)
                    If sVal <> "" Then
                        grdFonts(enumFontsGridColumns.Title, e.RowIndex).Value = sVal
                        If sCurVal <> sVal Then
                            Fonts(e.RowIndex).Title = sVal
                            LoadPreview(iSelFont)
                        End If
                    End If
                End If
            End Using

        End If

    End Sub

#End Region

#Region "Button Clicks"

    ' Move Selection Up
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' iMultiSel holds one flag per grid row, 1 for selected, because rebinding the DataSource
        ' drops the grid selection. The flags follow the fonts as they move and are applied again
        ' after the scan. The array stays Nothing when bMultiSelected is off.
        Dim iMultiSel() As Integer = Nothing

        If bMultiSelected Then
            ReDim iMultiSel(grdFonts.RowCount - 1)
            For i As Integer = 0 To grdFonts.SelectedRows.Count - 1
                iMultiSel(grdFonts.SelectedRows(i).Cells(0).RowIndex) = 1
            Next
        End If

        grdFonts.SuspendLayout()
        Dim oMovedFont As FENVALINFont
        Dim iSel As Integer = -1
        Dim iTarget As Integer = 0
        If grdFonts.Rows.Count > 0 Then
            ' Scanning bottom to top, iSel holds the lowest row of a selected run. The first
            ' unselected row above it moves below the run, so the run moves up one row.
            ' For example, selected rows 2 to 4 become rows 1 to 3. A run that starts at row 0 has
            ' no unselected row above and does not move.
            For i As Integer = grdFonts.Rows.Count - 1 To 0 Step -1
                If grdFonts.Rows(i).Selected Then
                    If iSel = -1 Then iSel = i
                Else
                    If iSel <> -1 Then                  ' we found a selected FENVALINFont to move
                        iTarget = i
                        ' bGridBuild is raised while the grid is detached from Fonts and lowered
                        ' again after the row is reselected.
                        Me.bGridBuild = True
                        grdFonts.DataSource = Nothing
                        ' The unselected font at iTarget is taken out and inserted again at iSel,
                        ' the bottom of the run; its flag is set and the flag at iSel is cleared.
                        ' With rows 2 to 4 selected, iTarget is 1, the font from row 1 lands at
                        ' row 4, and flags 1 to 3 end up set.
                        oMovedFont = Fonts(iTarget)
                        Fonts.RemoveAt(iTarget)
                        Fonts.Insert(iSel, oMovedFont)
                        If Not iMultiSel Is Nothing Then
                            iMultiSel(iTarget) = 1
                            iMultiSel(iSel) = 0
                        End If
                        grdFonts.DataSource = Fonts
                        ' iSelFont drops by one for each run that moves, and that row is
                        ' reselected by index.
                        iSelFont = iSelFont - 1
                        SelectGridRow(iSelFont)
                        Me.bGridBuild = False
                        ' Resetting iSel lets the scan find the next selected run further up.
                        iSel = -1
                        iTarget = 0
                    End If
                End If
            Next

            ' Reset Multiselection
            If Not iMultiSel Is Nothing Then
                ' The flags collected during the scan are applied again as grid selections once
                ' all runs have moved.
                For i As Integer = 0 To iMultiSel.Length - 1
                    If iMultiSel(i) = 1 Then
                        grdFonts.Rows(i).Selected = True
                    End If
                Next
            End If
        End If

        ' RenumberList and CheckSelFont run after every click, even when no run moved.
        RenumberList()

        ' Check if Move Up/Down Button should be enabled
        CheckSelFont()
        grdFonts.ResumeLayout()
        grdFonts.Refresh()

    End Sub

    ' Move Selection Down
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Mirrors the upward move, with the scan running top to bottom. iSel holds the top row of
        ' a selected run, and the first unselected row below it moves above the run.
        Dim iMultiSel() As Integer = Nothing

        If bMultiSelected Then
            ReDim iMultiSel(grdFonts.RowCount - 1)
            For i As Integer = 0 To grdFonts.SelectedRows.Count - 1
                iMultiSel(grdFonts.SelectedRows(i).Cells(0).RowIndex) = 1
            Next
        End If

        grdFonts.SuspendLayout()
        Dim oMovedFont As FENVALINFont
        Dim iSel As Integer = -1
        Dim iTarget As Integer = 0
        If grdFonts.Rows.Count > 0 Then
            For i As Integer = 0 To grdFonts.Rows.Count - 1
                If grdFonts.Rows(i).Selected Then
                    If iSel = -1 Then iSel = i
                Else
                    If iSel <> -1 Then                  ' we found a selected FENVALINFont to move
                        iTarget = i
                        Me.bGridBuild = True
                        grdFonts.DataSource = Nothing
                        ' With rows 1 to 3 selected and row 4 unselected, the font from row 4 is
                        ' inserted at row 1, the run shifts to rows 2 to 4, flag 4 is set and flag
                        ' 1 cleared. A run that ends at the last row has no row below it and does
                        ' not move.
                        oMovedFont = Fonts(iTarget)
                        Fonts.RemoveAt(iTarget)
                        Fonts.Insert(iSel, oMovedFont)
                        ' Extend multiselect list
                        If Not iMultiSel Is Nothing Then
                            iMultiSel(iTarget) = 1
                            iMultiSel(iSel) = 0
                        End If
                        grdFonts.DataSource = Fonts
                        ' iSelFont rises by one for each run that moves.
                        iSelFont = iSelFont + 1
                        SelectGridRow(iSelFont)
                        Me.bGridBuild = False
                        iSel = -1
                        iTarget = 0
                    End If
                End If
            Next

            ' Reset Multiselection
            If Not iMultiSel Is Nothing Then
                For i As Integer = 0 To iMultiSel.Length - 1
                    If iMultiSel(i) = 1 Then
                        grdFonts.Rows(i).Selected = True
                    End If
                Next
            End If
        End If

        RenumberList()

        ' Check if Move Up/Down Button should be enabled
        CheckSelFont()
        grdFonts.ResumeLayout()
        grdFonts.Refresh()

    End Sub

    ' The following routine will delete either a single selected FENVALINFont or multiple FENVALINFont,
    ' depending if the process is supposed to remove single font only.
    Private Sub btnDel_Click(ByVal Sender As Object, ByVal e As EventArgs)

        ' answer stays Yes when confirmation is off, so deletion proceeds without a prompt.
        Dim answer As MsgBoxResult = MsgBoxResult.Yes
        Dim aryDel() As Integer = Nothing

        If bMultiSelected Then
            ' Copy the List of selected fonts into array
            ReDim aryDel(grdFonts.SelectedRows.Count - 1)
            For k As Integer = 0 To grdFonts.SelectedRows.Count - 1
                aryDel(k) = grdFonts.SelectedRows.Item(k).Cells(0).RowIndex
            Next
            ' The selected row indices are sorted ascending so that the loop below can delete from
            ' the highest index down. That way each removal leaves the lower indices still to be
            ' deleted in place. For rows 1 and 3, row 3 goes first; removing row 1 first would
            ' shift the old row 3 to 2.
            Array.Sort(aryDel)
        End If

        ' Should User be asked if he really wants to remove font?
        If Globals.oSett.DefaultAskConfirmation Then
            If bMultiSelected Then
                answer = MsgBox("Are you sure that you want to remove the" & _
                            " selected fonts from this list.", _
                                vbYesNo, "Remove Fonts")
            Else
                answer = MsgBox("Are you sure that you want to remove the font " & _
                                "'" & sSelFont & "'" & " from this list.", _
                                vbYesNo, "Remove Font")
            End If
        End If

        Dim i As Integer
        If answer = MsgBoxResult.Yes Then
            ' Multi-selection is cleared and the grid detached before Fonts is changed.
            bMultiSelected = False
            grdFonts.SuspendLayout()
            bGridBuild = True
            grdFonts.DataSource = Nothing
            ' Delete the selected fonts
            If Not aryDel Is Nothing Then
                ' Delete fonts from bottom to top
                For i = aryDel.Length - 1 To 0 Step -1
                    ' iSelFont ends at the lowest deleted index, so the row that followed it
                    ' becomes the selection.
                    iSelFont = aryDel(i)
                    Globals.Fonts.RemoveAt(iSelFont)
                Next
            Else
                ' Without a multi-selection, only the font at iSelFont is removed.
                Globals.Fonts.RemoveAt(iSelFont)
            End If
            grdFonts.DataSource = Fonts

            ' Sets the new selected font id to be the id of the old font
            ' if it is still part of the list/otherwise the last FENVALINFont from the list
            If Globals.Fonts.Count = 0 Then
                iSelFont = -1
            ElseIf iSelFont > Fonts.Count - 1 Then
                ' An index past the end, as after deleting the last row, moves to the new last
                ' row. For 5 fonts with row 4 deleted, iSelFont becomes 3.
                iSelFont = Fonts.Count - 1
                SelectGridRow(iSelFont)
            Else
                SelectGridRow(iSelFont)
            End If

            ' iNumFonts is taken from the row count of the rebound grid.
            iNumFonts = grdFonts.Rows.Count
            bGridBuild = False
            RenumberList()

            ' Check if Move Up/Down Button should be enabled
            CheckSelFont()

            ' No preview is built when the list has become empty.
            If Not iSelFont = -1 Then
                LoadPreview(iSelFont)
            End If

            grdFonts.ResumeLayout()
        End If
    End Sub

    ' Remove all fonts from the list
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Detaches the grid and empties Fonts. It resets the count, selection, window title,
        ' counter label and preview (to a 1 by 1 bitmap), then rebinds the empty list.
        Dim answer As MsgBoxResult = MsgBoxResult.Yes
        ' Should User be asked if he really wants to remove font?
        If Globals.oSett.DefaultAskConfirmation Then answer = MsgBox("Are you sure that you want to remove all fonts?", _
                                                           vbYesNo, "Clear")
        If answer = MsgBoxResult.Yes Then
            bMultiSelected = False
            grdFonts.SuspendLayout()

            ' get rid of bound items in grid
            grdFonts.DataSource = Nothing

            Globals.Fonts.Clear()
            iNumFonts = 0
            iSelFont = -1
            sSelFont = ""
            Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
            lblCnt.Text = "00/00"
            preview.Image = New Bitmap(1, 1)

            '' re-bind the list since we zeroed it out...
            grdFonts.DataSource = Fonts

            grdFonts.ResumeLayout(True)
        End If

    End Sub

    ' The following routine will import FENVALIN fonts into the font list; multiple files may be selected.
    Private Sub btnSelectFont_Click(ByVal sender As Object, ByVal e As EventArgs)

        OpenFileDialog1.DefaultExt = ".FENVALIN"
        ' Multiselect lets several files be passed to LoadFiles in one call.
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.Filter = "All Supported Types (*.FENVALIN, *.TDFX, *.ATEF, *.FLF, *.FIG, *.FIGLET, *.ZIP)|*.FENVALIN;*.TDFX;*.ATEF;*.FLF;*.FIG;*.FIGLET;*.ZIP|TheDraw Fonts File/Collection (*.FENVALIN, *.TDFX)|*.FENVALIN;*.TDFX|Ansi Text Editor (ATE) Font File (.ATEF)|*.ATEF|Figlet Font File|*.FIGLET;*.FLF;*.FIG;*.ZIP|All Files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 0
        OpenFileDialog1.RestoreDirectory = False
        OpenFileDialog1.Title = "Select TheDraw Fonts File to Edit"
        ' The starting folder is set only while InitialDirectory is empty. It becomes
        ' DefaultOpenDirectory if that is set and exists, otherwise the shell:personal path.
        If OpenFileDialog1.InitialDirectory = "" Then
            If Not Globals.oSett.DefaultOpenDirectory = "" And Directory.Exists(Globals.oSett.DefaultOpenDirectory) Then
                OpenFileDialog1.InitialDirectory = Globals.oSett.DefaultOpenDirectory
            Else
                OpenFileDialog1.InitialDirectory = "shell:personal\TheDraw Fonts"
            End If
        End If

        Dim aFile() As String = Nothing
        ' Clearing FileName keeps an earlier pick from being offered again.
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            aFile = OpenFileDialog1.FileNames
            If aFile.Length > 0 Then LoadFiles(aFile)
        End If

    End Sub

    ' Open Settings Form
    Private Sub btnSett_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Settings are copied back into Globals.oSett and saved only when the dialog closes with
        ' OK; Cancel changes nothing.
        Dim fSett As frmSettings = New frmSettings()
        fSett.ShowDialog()

        Select Case fSett.DialogResult
            Case DialogResult.OK
                Globals.oSett.DefaultHideCtrlChrs = fSett.hideCC.Checked
                Globals.oSett.DefaultAskConfirmation = fSett.AskConfirmation.Checked
                Globals.oSett.DefaultOutlineStyle = fSett.locSelectedOutline
                Globals.oSett.DefaultForeColor = fSett.locSelectedForeColor
                Globals.oSett.DefaultBackColor = fSett.locSelectedBackColor
                Globals.oSett.DefaultDisplayMode = fSett.locDisplayMode
                Globals.oSett.DefaultPreview = fSett.locPreview
                Globals.oSett.DefaultPreviewText = fSett.locPreviewText
                Globals.oSett.DefaultExists = fSett.locExists
                Globals.oSett.Save()

                ' Display mode 25 selects a character height of 16 and any other mode 8. The
                ' preview is then rebuilt so the new height, colors and options take effect.
                If Globals.oSett.DefaultDisplayMode = 25 Then
                    Globals.CharHeight = 16
                Else
                    Globals.CharHeight = 8
                End If

                ' Now regenerate the Preview
                LoadPreview(iSelFont)

            Case DialogResult.Cancel
                ' Do Nothing
        End Select

        fSett.Dispose()
        fSett = Nothing
    End Sub

#End Region

#Region "The next routine will export the selected FENVALINFont"

    ' The routine will export the currently displayed FENVALINFont in the selected format.  It will assume a regular
    ' 80 character text mode width for the FENVALINFont.
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim outputScreen() As Byte = New Byte(0) {0}
        Dim outputImage As Image = Nothing
        Dim sSaveAs As String = ""

        Dim fExt As String
        ' The selected entry of selExport is the extension. It is used for the save dialog filter
        ' and for the default file name, which is built from the cleaned font title.
        fExt = selExport.Items(selExport.SelectedIndex).ToString()

        ExportFileDialog1.RestoreDirectory = False
        ' As with import, the start folder is set only while it is still empty.
        If ExportFileDialog1.InitialDirectory = "" Then
            If Not Globals.oSett.DefaultExportDirectory = "" And Directory.Exists(Globals.oSett.DefaultExportDirectory) Then
                ExportFileDialog1.InitialDirectory = Globals.oSett.DefaultExportDirectory
            Else
                ExportFileDialog1.InitialDirectory = "shell:personal\TheDraw Fonts"
            End If
        End If
        ExportFileDialog1.AddExtension = True
        ExportFileDialog1.Filter = "*." & fExt & "|*." & fExt
        ExportFileDialog1.FileName = FileSystem.FileNameCleaner(sSelFont) & "." & fExt

        If ExportFileDialog1.ShowDialog() = DialogResult.OK Then

            sSaveAs = ExportFileDialog1.FileName
            ' The chosen folder becomes the new default export folder and is saved at once, before
            ' anything is written.
            Globals.oSett.DefaultExportDirectory = System.IO.Path.GetDirectoryName(sSaveAs)
            Globals.oSett.Save()
            ' The font comes from the data-bound item of row iSelFont, so a font has to be
            ' selected.
            Dim fenvalinFont As FENVALINFont = CType(grdFonts.Rows(iSelFont).DataBoundItem, FENVALINFont)

            ' The layout assumes 80 text columns; if CharWidth were 8, the width would be 640
            ' pixels.
            Dim modwidth As Integer = 80 * Globals.CharWidth
            Dim modheight As Integer = MediaFiles.DetermineImageHeight(fenvalinFont, Globals.CharWidth, Globals.CharHeight, modwidth)
            MediaFiles.ScreenFromFont(fenvalinFont)
            ' bForceOverwrite is set to True for every export and is not reset here.
            Globals.bForceOverwrite = True

            ' outVal holds a status, a path and a message. The status starts as 0, so a format
            ' that only sets the path, such as ATEF, counts as written. An extension with no case
            ' keeps this default.
            Dim outVal() As String = New String() {0, "", ""}
            Select Case fExt
                Case "ATEF"
                    Dim aFont As ATEFont = New ATEFont(fenvalinFont)
                    aFont.WriteFontFile(sSaveAs)
                    outVal(1) = sSaveAs
                Case "FENVALIN"
                    Dim newFontFile() As Byte
                    ' The written file is the shared header bytes followed by the prepared output
                    ' of the font.
                    newFontFile = BinFunctions.MergeByteArrays(Globals.FENVALINFileHead, FontFile.PrepareFontOutput(fenvalinFont))
                    outVal = FileSystem.WriteFile(sSaveAs, newFontFile, Globals.bForceOverwrite, Globals.OutputFileExists, False, True, False, 0, 100, 1, 1)
                Case "PNG", "BMP", "ICO", "JPG", "WMF", "EMF", "GIF", "TIF"
                    ' Display mode 25 passes False as the first ScreenToBitmap argument; other
                    ' modes pass True.
                    If Globals.oSett.DefaultDisplayMode = 25 Then
                        outputImage = MediaFiles.ScreenToBitmap(False, False)
                    Else
                        outputImage = MediaFiles.ScreenToBitmap(True, False)
                    End If
                    outVal = FileSystem.WriteFile(sSaveAs, outputImage, Globals.bForceOverwrite, Globals.OutputFileExists, False, True, False, 0, 100, 1, 1)
                Case "ANS"
                    outVal = MediaFiles.OutputANS(sSaveAs)
                Case "ASC"
                    outputScreen = MediaFiles.ANSIScreenToASCIIByteArray()
                    outVal = FileSystem.WriteFile(sSaveAs, outputScreen, Globals.bForceOverwrite, Globals.OutputFileExists, False, True, False, 0, 100, 1, 1)
                Case "PCB"
                    outVal = MediaFiles.OutputPCB(sSaveAs)
                Case "BIN"
                    ' BIN output widens maxX to 160 and resizes Globals.Screen to that width over
                    ' LinesUsed lines, then sets maxX back to 80 after writing.
                    Globals.maxX = 160
                    Globals.Screen = MediaFiles.ResizeScreen(Globals.Screen, Globals.maxX, Globals.LinesUsed)
                    outVal = MediaFiles.OutputBin(sSaveAs)
                    Globals.maxX = 80
                Case "WC2"
                    outVal = MediaFiles.OutputWC2(sSaveAs)
                Case "WC3"
                    outVal = MediaFiles.OutputWC3(sSaveAs)
                Case "AVT"
                    outVal = MediaFiles.OutputAVT(sSaveAs)
            End Select

            'Checks to ensure error did not occur as a result of trying to write to disk.
            If CInt(outVal(0)) >= 0 Then
                ' A status of 0 or above is reported as success with the path and message; a
                ' negative status is reported as a failure.
                MsgBox("Output generated at" & vbNewLine & "'" & outVal(1) & ". " & vbNewLine & outVal(2) & "'", MsgBoxStyle.OkOnly, "Font Exported")
            Else
                MsgBox("Error writing: '" & outVal(1) & ". " & vbNewLine & outVal(2) & "'", MsgBoxStyle.OkOnly, "Export Failed")
            End If

        End If


    End Sub

#End Region

#End Region

End Class
