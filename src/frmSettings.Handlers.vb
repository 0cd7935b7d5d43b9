' Handles the settings dialog's events and holds the user's choices in loc fields while it is
' open. On load, each loc field is copied from oSett's defaults, and the control whose Tag text
' matches it is checked. Each group's change handler then writes the newly checked control's Tag
' back into its loc field. Save closes with OK only while the preview text has no validation
' error. Reset checks a fixed set of controls, letting those same handlers update the fields, and
' clears and saves three directory settings on oSett at once.
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'On Load we should load the controls with the default values
        locSelectedForeColor = oSett.DefaultForeColor
        locSelectedBackColor = oSett.DefaultBackColor
        locHideCtrlChars = oSett.DefaultHideCtrlChrs
        locSelectedOutline = oSett.DefaultOutlineStyle
        locDisplayMode = oSett.DefaultDisplayMode
        locExists = oSett.DefaultExists
        locAskConfirmation = oSett.DefaultAskConfirmation
        AskConfirmation.Checked = locAskConfirmation

        hideCC.Checked = locHideCtrlChars
        locPreview = oSett.DefaultPreview
        locPreviewText = oSett.DefaultPreviewText

        'this For loop searches the control tree to find the Outline radio button that is the same as the DefaultOutlineStyle property.
        'When this particular control is found it is set to true then forloop exits
        For Each c As Control In pOS.Controls
            If TypeOf c Is SpecialButton AndAlso c.Tag.ToString = locSelectedOutline.ToString Then
                CType(c, SpecialButton).Checked = True
                Exit For
            End If
        Next

        ' Same Tag match as the outline loop: a stored fore color of 7 selects the button whose
        ' Tag text is "7". If no Tag matches, this loop checks no fore-color button.
        For Each c As Control In pFC.Controls
            If TypeOf c Is SpecialButton AndAlso c.Tag.ToString = locSelectedForeColor.ToString Then
                CType(c, SpecialButton).Checked = True
                Exit For
            End If
        Next

        For Each c As Control In pBC.Controls
            If TypeOf c Is SpecialButton AndAlso c.Tag.ToString = locSelectedBackColor.ToString Then
                CType(c, SpecialButton).Checked = True
                Exit For
            End If
        Next
        For Each c As Control In pMode.Controls
            If TypeOf c Is SpecialButton AndAlso c.Tag.ToString = locDisplayMode.ToString Then
                CType(c, SpecialButton).Checked = True
                Exit For
            End If
        Next

        For Each c As Control In pText.Controls
            ' locPreview is already text, so it is compared with the Tag directly. Checking the
            ' button fires pTextChange, which sets txtText's enabled state and colour.
            If TypeOf c Is RadioButton AndAlso c.Tag.ToString = locPreview Then
                CType(c, RadioButton).Checked = True
                Exit For
            End If
        Next
        ' Setting Text fires txtText_TextChanged, which validates the stored text before it is
        ' accepted.
        txtText.Text = locPreviewText

        ' Unlike the loops above, this one does not exit early: every radio in pExists gets a
        ' colour, white for the stored choice and silver for the rest.
        For Each c As Control In pExists.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    If c.Tag.ToString = locExists Then
                        .Checked = True
                        .ForeColor = Color.White
                    Else
                        .ForeColor = Color.Silver
                    End If
                End With
            End If
        Next
    End Sub
    Private Sub OSChange(sender As Object, e As EventArgs) Handles OS18.CheckChanged, OS17.CheckChanged, OS16.CheckChanged, OS15.CheckChanged, OS14.CheckChanged, OS13.CheckChanged, OS12.CheckChanged, OS11.CheckChanged, OS10.CheckChanged, OS9.CheckChanged, OS7.CheckChanged, OS6.CheckChanged, OS5.CheckChanged, OS4.CheckChanged, OS3.CheckChanged, OS2.CheckChanged, OS1.CheckChanged, OS0.CheckChanged, OS8.CheckChanged
        ' CheckChanged fires both for the button being cleared and for the one being set. Only the
        ' newly checked one writes its Tag, so a Tag of "9" leaves 9 here.
        If CType(sender, SpecialButton).Checked Then
            locSelectedOutline = CInt(CType(sender, SpecialButton).Tag)
        End If
    End Sub
    Private Sub FCChange(sender As Object, e As EventArgs) Handles FC15.CheckChanged, FC14.CheckChanged, FC13.CheckChanged, FC12.CheckChanged, FC11.CheckChanged, FC10.CheckChanged, FC9.CheckChanged, FC8.CheckChanged, FC7.CheckChanged, FC6.CheckChanged, FC5.CheckChanged, FC4.CheckChanged, FC3.CheckChanged, FC2.CheckChanged, FC1.CheckChanged, FC0.CheckChanged
        If CType(sender, SpecialButton).Checked Then
            locSelectedForeColor = CInt(CType(sender, SpecialButton).Tag)
        End If
    End Sub
    Private Sub BCChange(sender As Object, e As EventArgs) Handles BC7.CheckChanged, BC6.CheckChanged, BC5.CheckChanged, BC4.CheckChanged, BC3.CheckChanged, BC2.CheckChanged, BC1.CheckChanged, BC0.CheckChanged
        If CType(sender, SpecialButton).Checked Then
            locSelectedBackColor = CInt(CType(sender, SpecialButton).Tag)
        End If
    End Sub
    Private Sub ModeChange(sender As Object, e As EventArgs) Handles r80x25.CheckChanged, r80x50.CheckChanged
        If CType(sender, SpecialButton).Checked Then
            locDisplayMode = CType(sender, SpecialButton).Tag
        End If
    End Sub
    Private Sub pTextChange(sender As Object, e As EventArgs) Handles rFnt.CheckedChanged, rTxt.CheckedChanged
        ' The Tag test keeps ToString from running on a control with no Tag.
        If DirectCast(sender, RadioButton).Checked AndAlso DirectCast(sender, RadioButton).Tag IsNot Nothing Then
            locPreview = DirectCast(sender, RadioButton).Tag.ToString
            ' A Tag of "f" disables the text box and greys it; any other Tag enables it with a
            ' white background.
            If locPreview = "f" Then
                txtText.Enabled = False
                txtText.BackColor = System.Drawing.Color.FromArgb(178, 178, 178)
            Else
                txtText.Enabled = True
                txtText.BackColor = System.Drawing.Color.White
            End If
        End If
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' An error text is present whenever the last edit found a character outside 32 to 126. In
        ' that case the click does nothing and the form stays open.
        If Me.ErrorProvider1.GetError(txtText) = String.Empty Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub ExistsChanged(sender As Object, e As EventArgs) Handles rExistsSkip.CheckedChanged, rExistsOver.CheckedChanged, rExistsAsk.CheckedChanged, rExistsDupe.CheckedChanged, rExistsRen.CheckedChanged
        If DirectCast(sender, RadioButton).Checked And DirectCast(sender, RadioButton).Tag IsNot Nothing Then
            locExists = DirectCast(sender, RadioButton).Tag.ToString
            ' The new choice turns white and every unchecked radio turns silver, matching the
            ' colouring set up on load.
            DirectCast(sender, RadioButton).ForeColor = Color.White
            For Each c As Control In pExists.Controls
                If TypeOf c Is RadioButton AndAlso Not DirectCast(c, RadioButton).Checked Then
                    DirectCast(c, RadioButton).ForeColor = Color.Silver
                End If
            Next
        End If
    End Sub
    Private Sub RadioMouseOver(sender As Object, e As EventArgs) Handles rExistsSkip.MouseMove, rExistsOver.MouseMove, rExistsAsk.MouseMove, rExistsDupe.MouseMove, rExistsRen.MouseMove
        ' MouseMove repeats while the pointer is over the radio, so it stays yellow until
        ' MouseLeave restores it.
        DirectCast(sender, RadioButton).ForeColor = Color.Yellow
    End Sub
    Private Sub RadioMouseOut(sender As Object, e As EventArgs) Handles rExistsSkip.MouseLeave, rExistsOver.MouseLeave, rExistsAsk.MouseLeave, rExistsDupe.MouseLeave, rExistsRen.MouseLeave

        ' The restored colour follows the same checked-white, unchecked-silver rule as
        ' ExistsChanged.
        If DirectCast(sender, RadioButton).Checked Then
            DirectCast(sender, RadioButton).ForeColor = Color.White
        Else
            DirectCast(sender, RadioButton).ForeColor = Color.Silver
        End If
    End Sub
    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged
        'this block of code checks for char(s) outside the range 32-126 and displays an error message if such a char is found.
        Dim lErr As Boolean = False
        ' Mid is 1-based, so the index runs from 1 to Length. Empty text skips the loop and clears
        ' any error.
        For i As Integer = 1 To DirectCast(sender, TextBox).Text.Length
            Dim lByte As Integer = AscW(Mid(DirectCast(sender, TextBox).Text, i, 1))
            ' A tab (9) or é (233) fails the test, while a space (32) and ~ (126) pass.
            If lByte < 32 Or lByte > 126 Then
                ErrorProvider1.SetError(txtText, "Text contains invalid character(s). Only ASCII chars 32 to 126 are premitted.")
                lErr = True
                Exit For
            End If
        Next
        ' On an error, locPreviewText keeps its last valid value.
        If Not lErr Then
            locPreviewText = txtText.Text
            ErrorProvider1.SetError(txtText, String.Empty)
        End If
    End Sub
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Setting Checked raises the change handlers above, which store each button's Tag into its
        ' loc field. A button that is already checked raises no change.
        OS9.Checked = True
        FC7.Checked = True
        BC0.Checked = True
        r80x25.Checked = True
        hideCC.Checked = True
        AskConfirmation.Checked = True
        rFnt.Checked = True
        rExistsDupe.Checked = True


        ' Unlike the other choices, which stay in loc fields, these are written to oSett and saved
        ' immediately, before the dialog is closed either way.
        oSett.DefaultExportDirectory = ""
        oSett.DefaultOpenDirectory = ""
        oSett.DefaultSaveDirectory = ""
        oSett.Save()
        MsgBox("Settings Reset to Defaults", , "Settings Reset")
    End Sub
End Class
