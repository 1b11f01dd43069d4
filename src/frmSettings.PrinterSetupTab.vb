#Region " Imports "

Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.IO
Imports WB_MB_Form_Class

#End Region

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region " Printer Setup Tab "

    ''' <summary>
    ''' Works in two phases driven only by this button's own Text. A click while it reads "Edit"
    ''' unlocks the WB block height and width boxes. Any other text is treated as a save: the values
    ''' are validated, written under the current state's section of Printer_INI_File, copied into
    ''' the global printer settings, and the controls are locked again.
    ''' </summary>
    Private Sub btnWB_BlockSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWB_BlockSize.Click
        With btnWB_BlockSize
            ' The empty Then branch is the pass case. A click goes on when the button already
            ' reads "Save", or when OnlyOneEditButtonSelected accepts this button. Because of
            ' OrElse, that check runs only for clicks on a button not in save mode. Any other
            ' click is refused before anything on the form changes.
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnWB_BlockSize) Then
            Else
                ' The error icon sits on the refused button itself. The tab's existing error
                ' messages are cleared only after a click passes this guard, so earlier messages
                ' stay visible alongside this one.
                ErrorProvider2.SetError(btnWB_BlockSize, "Save these changes first.")
                Exit Sub
            End If
        End With

        'On the "Print Setup" tab on the settings window:
        'Near the "Printer Band Block  Details" text, if a user clicks the following:
        '"WB_BlockSize" button, I need to disable or enable the underlying controls

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mStateAbbreviation As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mBlockHeight As String = txtWB_BlockHeight.Text
        ' Both texts are read before the Edit check but are used only on the save path, after
        ' validation. The INI section used later is the first two characters of gCurrentState;
        ' Strings.Left returns the whole string when it is shorter than two characters.
        Dim mBlockWidth As String = txtWB_BlockWidth.Text

        'Update the gui
        If btnWB_BlockSize.Text = "Edit" Then
            ' On an "Edit" click, clearing the tab's errors and disabling btnPrintDefault have
            ' already run above, so just entering edit mode greys out the defaults button. The
            ' helper takes one button and three text boxes; only two boxes exist here, so the
            ' width box fills both of the last two slots.
            EnableButtonAndTextboxes(btnWB_BlockSize, txtWB_BlockHeight, txtWB_BlockWidth, txtWB_BlockWidth)
            ' Leaving here keeps the first click from falling through into validation and saving
            ' before the user has typed anything.
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnWB_BlockSize) Then
            ' The validator receives only the button, not the texts. If it rejects the input, the
            ' boxes stay editable and btnPrintDefault stays disabled, because it is re-enabled
            ' only further down.
            Exit Sub

        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mStateAbbreviation, "WB_BlockHeight", mBlockHeight)
        ' Both keys are written to the same section, named by the state abbreviation, so each
        ' state keeps its own block size. The text is stored exactly as typed.
        INIWrite(Printer_INI_File, mStateAbbreviation, "WB_BlockWidth", mBlockWidth)

        'Update global printer settings
        gWB_BlockHeight = CDbl(mBlockHeight)
        ' The globals hold the Double form of the saved text. For example, "2.50" is written to
        ' the file as "2.50" and held here as 2.5. CDbl reads the decimal separator of the current
        ' culture.
        gWB_BlockWidth = CDbl(mBlockWidth)

        'Update the gui
        DisableButtonAndTextboxes(btnWB_BlockSize, txtWB_BlockHeight, txtWB_BlockWidth, txtWB_BlockWidth)
        ' The confirmation label is shown only on this fully successful path; Timer1_Tick below is
        ' what hides it again.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub

    ''' <summary>
    ''' Follows the same two-phase flow as the WB block size handler, applied to the MB block height
    ''' and width and to the keys MB_BlockHeight and MB_BlockWidth.
    ''' </summary>
    Private Sub btnMB_BlockSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMB_BlockSize.Click
        With btnMB_BlockSize
            ' The same guard as above: a click is refused unless this button is already saving or
            ' OnlyOneEditButtonSelected allows it.
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnMB_BlockSize) Then
            Else
                ' Exiting here leaves the MB boxes, the INI file and the globals untouched.
                ErrorProvider2.SetError(btnMB_BlockSize, "Save these changes first.")
                Exit Sub
            End If
        End With

        'On the "Print Setup" tab on the settings window:
        'Near the "Printer Band Block  Details" text, if a user clicks the following:
        '"MB_BlockSize" button, I need to disable or enable the underlying controls

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mStateAbbreviation As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mBlockHeight As String = txtMB_BlockHeight.Text
        ' The values are captured here, but nothing reads them when the click is an "Edit" click.
        Dim mBlockWidth As String = txtMB_BlockWidth.Text

        'Update the gui
        If btnMB_BlockSize.Text = "Edit" Then
            ' The width box fills both remaining text-box slots, because the helper's signature
            ' asks for three boxes.
            EnableButtonAndTextboxes(btnMB_BlockSize, txtMB_BlockHeight, txtMB_BlockWidth, txtMB_BlockWidth)
            ' The early exit keeps unlocking separate from saving, so a save always needs a second
            ' click or an Enter press.
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnMB_BlockSize) Then
            ' On rejection nothing has been written yet, so the file and the globals still hold
            ' the previous block size.
            Exit Sub

        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mStateAbbreviation, "MB_BlockHeight", mBlockHeight)
        ' These keys share the state section with the WB keys; only the key names separate the two
        ' kinds of block.
        INIWrite(Printer_INI_File, mStateAbbreviation, "MB_BlockWidth", mBlockWidth)

        'Update global printer settings
        gMB_BlockHeight = CDbl(mBlockHeight)
        ' Conversion happens after the file write, so the file receives the exact typed text and
        ' the globals receive its numeric value.
        gMB_BlockWidth = CDbl(mBlockWidth)

        'Update the gui
        DisableButtonAndTextboxes(btnMB_BlockSize, txtMB_BlockHeight, txtMB_BlockWidth, txtMB_BlockWidth)
        ' Locking the boxes before the confirmation means the user sees "Settings Saved!" with the
        ' fields already read-only.
        ShowYellowConfirmationLabel("Settings Saved!")


    End Sub


    ''' <summary>
    ''' Saves the MB horizontal and vertical spacing with the same Edit/Save cycle, under the keys
    ''' MB_H_Space and MB_V_Space.
    ''' </summary>
    Private Sub btnMB_Spacing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMB_Spacing.Click
        With btnMB_Spacing
            ' A click passes when the button reads "Save" or when OnlyOneEditButtonSelected
            ' accepts btnMB_Spacing.
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnMB_Spacing) Then
            Else
                ' A refused click sets this message and exits before
                ' ClearAllErrorMessagesOnPrintSettingTab runs.
                ErrorProvider2.SetError(btnMB_Spacing, "Save these changes first.")
                Exit Sub
            End If
        End With

        'On the "Print Setup" tab on the settings window:
        'Near the "Printer Band Block  Details" text, if a user clicks the following:
        '"MB_Spacing" button, I need to disable or enable the underlying controls

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mStateAbbreviation As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mH_Space As String = txtMB_H_Space.Text
        ' Both spacing texts go into the file unchanged; each is converted to Double only after
        ' validation.
        Dim mV_Space As String = txtMB_V_Space.Text

        'Update the gui
        If btnMB_Spacing.Text = "Edit" Then
            ' The vertical spacing box is repeated to fill the helper's third text-box argument.
            EnableButtonAndTextboxes(btnMB_Spacing, txtMB_H_Space, txtMB_V_Space, txtMB_V_Space)
            ' Nothing is validated or saved on the unlocking click.
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnMB_Spacing) Then
            ' Returning here leaves btnPrintDefault disabled, so the defaults button stays off
            ' until some save succeeds.
            Exit Sub

        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mStateAbbreviation, "MB_H_Space", mH_Space)
        ' Spacing is per state: switching gCurrentState to another state writes to that state's
        ' section instead.
        INIWrite(Printer_INI_File, mStateAbbreviation, "MB_V_Space", mV_Space)

        'Update global printer settings
        gMB_H_Space = CDbl(mH_Space)
        ' For example, a typed "0.125" becomes 0.125 in gMB_V_Space while the file keeps the
        ' string "0.125".
        gMB_V_Space = CDbl(mV_Space)

        'Update the gui
        DisableButtonAndTextboxes(btnMB_Spacing, txtMB_H_Space, txtMB_V_Space, txtMB_V_Space)
        ' This is reached only after both values have been written and both globals updated.
        ShowYellowConfirmationLabel("Settings Saved!")
    End Sub


#Region " Change Default Print Buttons "

    ''' <summary>
    ''' Each TextChanged handler points the form's AcceptButton at the button that owns the box.
    ''' Pressing Enter after typing then raises that button's Click, which is the save path while
    ''' the button is in save mode.
    ''' </summary>
    Private Sub txtWB_BlockHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_BlockHeight.TextChanged
        AcceptButton = btnWB_BlockSize
    End Sub
    ''' <summary>
    ''' The height and width boxes share one AcceptButton, so Enter saves both together.
    ''' </summary>
    Private Sub txtWB_BlockWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_BlockWidth.TextChanged
        AcceptButton = btnWB_BlockSize
    End Sub
    ''' <summary>
    ''' Both WB alignment boxes send Enter to btnWB_Alignment.
    ''' </summary>
    Private Sub txtWB_H_Align_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_H_Align.TextChanged
        AcceptButton = btnWB_Alignment
    End Sub
    Private Sub txtWB_V_Align_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_V_Align.TextChanged
        AcceptButton = btnWB_Alignment
    End Sub
    ''' <summary>
    ''' Both WB spacing boxes send Enter to btnWB_Spacing.
    ''' </summary>
    Private Sub txtWB_H_Space_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_H_Space.TextChanged
        AcceptButton = btnWB_Spacing
    End Sub
    Private Sub txtWB_V_Space_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_V_Space.TextChanged
        AcceptButton = btnWB_Spacing
    End Sub

    ''' <summary>
    ''' This and the MB width handler below both target btnMB_BlockSize, mirroring the WB pair.
    ''' </summary>
    Private Sub txtMB_BlockHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_BlockHeight.TextChanged
        AcceptButton = btnMB_BlockSize
    End Sub
    Private Sub txtMB_BlockWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_BlockWidth.TextChanged
        AcceptButton = btnMB_BlockSize
    End Sub

    ''' <summary>
    ''' Both MB alignment boxes send Enter to btnMB_Alignment.
    ''' </summary>
    Private Sub txtMB_H_Align_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_H_Align.TextChanged
        AcceptButton = btnMB_Alignment
    End Sub
    Private Sub txtMB_V_Align_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_V_Align.TextChanged
        AcceptButton = btnMB_Alignment
    End Sub
    ''' <summary>
    ''' Both MB spacing boxes send Enter to btnMB_Spacing.
    ''' </summary>
    Private Sub txtMB_H_Space_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_H_Space.TextChanged
        AcceptButton = btnMB_Spacing
    End Sub
    Private Sub txtMB_V_Space_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_V_Space.TextChanged
        AcceptButton = btnMB_Spacing
    End Sub

    ''' <summary>
    ''' Both multi-play adjust boxes send Enter to btnPrintMulityPlayAdjust.
    ''' </summary>
    Private Sub txtMultiPlay_H_Adjust_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMultiPlay_H_Adjust.TextChanged
        AcceptButton = btnPrintMulityPlayAdjust
    End Sub
    Private Sub txtMultiPlay_V_Adjust_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMultiPlay_V_Adjust.TextChanged
        AcceptButton = btnPrintMulityPlayAdjust
    End Sub

    ''' <summary>
    ''' Both multi-play spacing boxes send Enter to btnPrintMulityPlaySpacing.
    ''' </summary>
    Private Sub txtMulityPlay_H_Space_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMulityPlay_H_Space.TextChanged
        AcceptButton = btnPrintMulityPlaySpacing


    End Sub
    Private Sub txtMulityPlay_V_Space_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMulityPlay_V_Space.TextChanged
        AcceptButton = btnPrintMulityPlaySpacing


    End Sub
    ''' <summary>
    ''' The section space box has a button of its own as its Enter target.
    ''' </summary>
    Private Sub txtSectionSpace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSectionSpace.TextChanged
        AcceptButton = btnSectionSpace


    End Sub

    ''' <summary>
    ''' Both power-play adjust boxes send Enter to btnPrintPowerPlayAdjust.
    ''' </summary>
    Private Sub txtPP_H_Adjust_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPP_H_Adjust.TextChanged
        AcceptButton = btnPrintPowerPlayAdjust
    End Sub
    Private Sub txtPP_V_Adjust_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPP_V_Adjust.TextChanged
        AcceptButton = btnPrintPowerPlayAdjust
    End Sub

    ''' <summary>
    ''' Hides the "Settings Saved!" label on each tick. A WinForms Timer keeps ticking at its
    ''' interval for as long as it is enabled, so repeated ticks simply hide an already hidden
    ''' label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        HideYellowConfirmationLable()
    End Sub

#End Region

#End Region


#Region " Printer Alignment Tab "

    ''' <summary>
    ''' Uses the same AcceptButton rule on the alignment tab, but here each box has its own button.
    ''' Enter therefore saves only the single value typed in that box.
    ''' </summary>
    Private Sub txtWB_Initial_H_Offset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_Initial_H_Offset.TextChanged
        AcceptButton = btnWB_Initial_H_Offset
    End Sub
    Private Sub txtWB_Initial_V_Offset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_Initial_V_Offset.TextChanged
        AcceptButton = btnWB_Initial_V_Offset
    End Sub
    ''' <summary>
    ''' The row and column count boxes each route Enter to their own save button.
    ''' </summary>
    Private Sub txtWB_No_H_Rows_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_No_H_Rows.TextChanged
        AcceptButton = btnWB_No_H_Rows
    End Sub
    Private Sub txtWB_No_V_Columns_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWB_No_V_Columns.TextChanged
        AcceptButton = btnWB_No_V_Columns
    End Sub
    Private Sub txtMB_Initial_H_Offset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_Initial_H_Offset.TextChanged
        AcceptButton = btnMB_Initial_H_Offset
    End Sub
    Private Sub txtMB_Initial_V_Offset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_Initial_V_Offset.TextChanged
        AcceptButton = btnMB_Initial_V_Offset
    End Sub
    Private Sub txtMB_No_H_Rows_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_No_H_Rows.TextChanged
        AcceptButton = btnMB_No_H_Rows
    End Sub
    Private Sub txtMB_No_V_Columns_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMB_No_V_Columns.TextChanged
        AcceptButton = btnMB_No_V_Columns
    End Sub
    ''' <summary>
    ''' Enter in the row difference box triggers btnRowDifference.
    ''' </summary>
    Private Sub txtRowDifference_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRowDifference.TextChanged
        AcceptButton = btnRowDifference
    End Sub

    ''' <summary>
    ''' A single-value version of the Edit/Save cycle. One box belongs to each button, so that box
    ''' fills all three text-box arguments of the enable and disable helpers. The value is saved
    ''' under the key WB_Initial_H_Offset in the current state's section.
    ''' </summary>
    Private Sub btnWB_Initial_H_Offset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWB_Initial_H_Offset.Click
        With btnWB_Initial_H_Offset
            ' This setting can only be saved or opened for editing when the guard allows it, the
            ' same as on the printer setup tab.
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnWB_Initial_H_Offset) Then
            Else
                ErrorProvider2.SetError(btnWB_Initial_H_Offset, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mWB_Initial_H_Offset As String = txtWB_Initial_H_Offset.Text

        'Update the gui
        If btnWB_Initial_H_Offset.Text = "Edit" Then
            ' The box is repeated three times because only one input belongs to this setting.
            EnableButtonAndTextboxes(btnWB_Initial_H_Offset, txtWB_Initial_H_Offset, txtWB_Initial_H_Offset, txtWB_Initial_H_Offset)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtWB_Initial_H_Offset)
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnWB_Initial_H_Offset) Then
            ' A rejected offset leaves the box unlocked with the user's text still in it.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "WB_Initial_H_Offset", mWB_Initial_H_Offset)

        'Update global printer settings
        gWB_Initial_H_Offset = CDbl(mWB_Initial_H_Offset)

        'Update the gui
        DisableButtonAndTextboxes(btnWB_Initial_H_Offset, txtWB_Initial_H_Offset, txtWB_Initial_H_Offset, txtWB_Initial_H_Offset)
        ' The global now matches the file. For example, "-1.5" is stored as text and
        ' gWB_Initial_H_Offset becomes -1.5.
        ShowYellowConfirmationLabel("Settings Saved!")
    End Sub
    ''' <summary>
    ''' The vertical counterpart of the horizontal offset handler, saved under the key
    ''' WB_Initial_V_Offset.
    ''' </summary>
    Private Sub btnWB_Initial_V_Offset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWB_Initial_V_Offset.Click
        With btnWB_Initial_V_Offset
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnWB_Initial_V_Offset) Then
            Else
                ErrorProvider2.SetError(btnWB_Initial_V_Offset, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mWB_Initial_V_Offset As String = txtWB_Initial_V_Offset.Text

        'Update the gui
        If btnWB_Initial_V_Offset.Text = "Edit" Then
            ' The single box fills every text-box slot of the helper.
            EnableButtonAndTextboxes(btnWB_Initial_V_Offset, txtWB_Initial_V_Offset, txtWB_Initial_V_Offset, txtWB_Initial_V_Offset)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtWB_Initial_V_Offset)
            ' Highlighting happens only when entering edit mode; the save path does not reselect
            ' the text.
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnWB_Initial_V_Offset) Then
            ' Nothing has been written to Printer_INI_File at this point.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "WB_Initial_V_Offset", mWB_Initial_V_Offset)

        'Update global printer settings
        gWB_Initial_V_Offset = CDbl(mWB_Initial_V_Offset)

        'Update the gui
        DisableButtonAndTextboxes(btnWB_Initial_V_Offset, txtWB_Initial_V_Offset, txtWB_Initial_V_Offset, txtWB_Initial_V_Offset)
        ' Reached only after a successful write and conversion.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub
    ''' <summary>
    ''' Saves the WB row count. Like every setting here, it is held as a Double: "4" is stored as
    ''' the text "4" and gWB_No_H_Rows becomes 4.0.
    ''' </summary>
    Private Sub btnWB_No_H_Rows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWB_No_H_Rows.Click
        With btnWB_No_H_Rows
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnWB_No_H_Rows) Then
            Else
                ErrorProvider2.SetError(btnWB_No_H_Rows, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mWB_No_H_Rows As String = txtWB_No_H_Rows.Text

        'Update the gui
        If btnWB_No_H_Rows.Text = "Edit" Then
            ' The single count box fills all three text-box slots of the helper.
            EnableButtonAndTextboxes(btnWB_No_H_Rows, txtWB_No_H_Rows, txtWB_No_H_Rows, txtWB_No_H_Rows)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtWB_No_H_Rows)
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnWB_No_H_Rows) Then
            ' Validation is the only check applied before the count is written; this handler does
            ' no range checking of its own.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "WB_No_H_Rows", mWB_No_H_Rows)

        'Update global printer settings
        gWB_No_H_Rows = CDbl(mWB_No_H_Rows)

        'Update the gui
        DisableButtonAndTextboxes(btnWB_No_H_Rows, txtWB_No_H_Rows, txtWB_No_H_Rows, txtWB_No_H_Rows)
        ' The confirmation follows the relocking of the box.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub
    ''' <summary>
    ''' Saves the WB column count under the key WB_No_V_Columns, again as a Double.
    ''' </summary>
    Private Sub btnWB_No_V_Columns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWB_No_V_Columns.Click
        With btnWB_No_V_Columns
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnWB_No_V_Columns) Then
            Else
                ErrorProvider2.SetError(btnWB_No_V_Columns, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mWB_No_V_Columns As String = txtWB_No_V_Columns.Text

        'Update the gui
        If btnWB_No_V_Columns.Text = "Edit" Then
            ' Unlocking also clears the tab's errors and disables btnPrintDefault, which already
            ' happened above.
            EnableButtonAndTextboxes(btnWB_No_V_Columns, txtWB_No_V_Columns, txtWB_No_V_Columns, txtWB_No_V_Columns)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtWB_No_V_Columns)
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnWB_No_V_Columns) Then
            ' On rejection the previous column count remains in both the file and
            ' gWB_No_V_Columns.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "WB_No_V_Columns", mWB_No_V_Columns)

        'Update global printer settings
        gWB_No_V_Columns = CDbl(mWB_No_V_Columns)

        'Update the gui
        DisableButtonAndTextboxes(btnWB_No_V_Columns, txtWB_No_V_Columns, txtWB_No_V_Columns, txtWB_No_V_Columns)
        ' The confirmation is shown only after the global has been updated.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub
    ''' <summary>
    ''' Saves the MB horizontal initial offset under the key MB_Initial_H_Offset in the current
    ''' state's section.
    ''' </summary>
    Private Sub btnMB_Initial_H_Offset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMB_Initial_H_Offset.Click
        With btnMB_Initial_H_Offset
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnMB_Initial_H_Offset) Then
            Else
                ErrorProvider2.SetError(btnMB_Initial_H_Offset, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mMB_Initial_H_Offset As String = txtMB_Initial_H_Offset.Text

        'Update the gui
        If btnMB_Initial_H_Offset.Text = "Edit" Then
            ' The one offset box fills all three text-box slots of the helper.
            EnableButtonAndTextboxes(btnMB_Initial_H_Offset, txtMB_Initial_H_Offset, txtMB_Initial_H_Offset, txtMB_Initial_H_Offset)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtMB_Initial_H_Offset)
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnMB_Initial_H_Offset) Then
            ' Invalid input stops the save before either the file or the global changes.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "MB_Initial_H_Offset", mMB_Initial_H_Offset)

        'Update global printer settings
        gMB_Initial_H_Offset = CDbl(mMB_Initial_H_Offset)

        'Update the gui
        DisableButtonAndTextboxes(btnMB_Initial_H_Offset, txtMB_Initial_H_Offset, txtMB_Initial_H_Offset, txtMB_Initial_H_Offset)
        ' The save is complete at this point; the next click starts from the Edit/Save guard
        ' again.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub
    ''' <summary>
    ''' Saves the MB vertical initial offset under the key MB_Initial_V_Offset.
    ''' </summary>
    Private Sub btnMB_Initial_V_Offset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMB_Initial_V_Offset.Click
        With btnMB_Initial_V_Offset
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnMB_Initial_V_Offset) Then
            Else
                ErrorProvider2.SetError(btnMB_Initial_V_Offset, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mMB_Initial_V_Offset As String = txtMB_Initial_V_Offset.Text

        'Update the gui
        If btnMB_Initial_V_Offset.Text = "Edit" Then
            ' Repeating the box matches the helper's three-box signature.
            EnableButtonAndTextboxes(btnMB_Initial_V_Offset, txtMB_Initial_V_Offset, txtMB_Initial_V_Offset, txtMB_Initial_V_Offset)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtMB_Initial_V_Offset)
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnMB_Initial_V_Offset) Then
            ' Nothing is written if validation fails.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "MB_Initial_V_Offset", mMB_Initial_V_Offset)

        'Update global printer settings
        gMB_Initial_V_Offset = CDbl(mMB_Initial_V_Offset)

        'Update the gui
        DisableButtonAndTextboxes(btnMB_Initial_V_Offset, txtMB_Initial_V_Offset, txtMB_Initial_V_Offset, txtMB_Initial_V_Offset)
        ' The confirmation is shown only after a successful save.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub
    ''' <summary>
    ''' Saves the MB row count, converted to Double for gMB_No_H_Rows.
    ''' </summary>
    Private Sub btnMB_No_H_Rows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMB_No_H_Rows.Click
        With btnMB_No_H_Rows
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnMB_No_H_Rows) Then
            Else
                ErrorProvider2.SetError(btnMB_No_H_Rows, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mMB_No_H_Rows As String = txtMB_No_H_Rows.Text

        'Update the gui
        If btnMB_No_H_Rows.Text = "Edit" Then
            ' The single count box fills all three text-box slots.
            EnableButtonAndTextboxes(btnMB_No_H_Rows, txtMB_No_H_Rows, txtMB_No_H_Rows, txtMB_No_H_Rows)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtMB_No_H_Rows)
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnMB_No_H_Rows) Then
            ' The previous count stays in effect when validation fails.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "MB_No_H_Rows", mMB_No_H_Rows)

        'Update global printer settings
        gMB_No_H_Rows = CDbl(mMB_No_H_Rows)

        'Update the gui
        DisableButtonAndTextboxes(btnMB_No_H_Rows, txtMB_No_H_Rows, txtMB_No_H_Rows, txtMB_No_H_Rows)
        ' The confirmation follows the write, the global update and the relocking.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub
    ''' <summary>
    ''' Saves the MB column count under the key MB_No_V_Columns.
    ''' </summary>
    Private Sub btnMB_No_V_Columns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMB_No_V_Columns.Click
        With btnMB_No_V_Columns
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnMB_No_V_Columns) Then
            Else
                ErrorProvider2.SetError(btnMB_No_V_Columns, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mMB_No_V_Columns As String = txtMB_No_V_Columns.Text

        'Update the gui
        If btnMB_No_V_Columns.Text = "Edit" Then
            ' The box is passed three times to fill the helper's arguments.
            EnableButtonAndTextboxes(btnMB_No_V_Columns, txtMB_No_V_Columns, txtMB_No_V_Columns, txtMB_No_V_Columns)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtMB_No_V_Columns)
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnMB_No_V_Columns) Then
            ' Exiting here keeps the file and gMB_No_V_Columns unchanged.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "MB_No_V_Columns", mMB_No_V_Columns)

        'Update global printer settings
        gMB_No_V_Columns = CDbl(mMB_No_V_Columns)

        'Update the gui
        DisableButtonAndTextboxes(btnMB_No_V_Columns, txtMB_No_V_Columns, txtMB_No_V_Columns, txtMB_No_V_Columns)
        ' Reached only on a full save.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub
    ''' <summary>
    ''' Saves the row difference. The INI key is "Difference_In_Rows", not the control's name, so
    ''' this value appears in the settings file under that key in the state's section.
    ''' </summary>
    Private Sub btnRowDifference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRowDifference.Click
        With btnRowDifference
            If .Text = "Save" OrElse OnlyOneEditButtonSelected(btnRowDifference) Then
            Else
                ErrorProvider2.SetError(btnRowDifference, "Save these changes first.")
                Exit Sub
            End If
        End With

        'Clear Error Messages because the user is most likely fixing any existing error messages
        ClearAllErrorMessagesOnPrintSettingTab()

        'Disable the defaults button because now the current settings are not defaults
        btnPrintDefault.Enabled = False

        'Get the current state
        Dim mCurrentState As String = Strings.Left(gCurrentState, 2)

        'Get user entered values
        Dim mRowDifference As String = txtRowDifference.Text

        'Update the gui
        If btnRowDifference.Text = "Edit" Then
            ' Only the one box is unlocked for this setting.
            EnableButtonAndTextboxes(btnRowDifference, txtRowDifference, txtRowDifference, txtRowDifference)

            'make contents of text box selected
            HighlightContentsOfTextBox(txtRowDifference)
            ' The text is selected so a new value can be typed straight over the old one.
            Exit Sub
        End If

        'Exit sub if data the user entered is not good
        If Not UserEnteredPrinterSettingsAreGOOD(btnRowDifference) Then
            ' A rejected difference leaves gRowDifference unchanged.
            Exit Sub
        End If

        'Allow the user to set the state settings back to the default if he or she wants
        btnPrintDefault.Enabled = True

        'Save to .ini file
        INIWrite(Printer_INI_File, mCurrentState, "Difference_In_Rows", mRowDifference)

        'Update global printer settings
        gRowDifference = CDbl(mRowDifference)

        'Update the gui
        DisableButtonAndTextboxes(btnRowDifference, txtRowDifference, txtRowDifference, txtRowDifference)
        ' The file and gRowDifference now agree; for example, "0.25" is written as text and held
        ' as 0.25.
        ShowYellowConfirmationLabel("Settings Saved!")

    End Sub

    ''' <summary>
    ''' Clicking into any alignment-tab box selects its whole contents, the same as entering edit
    ''' mode does, so one click is enough to start overwriting.
    ''' </summary>
    Private Sub txtWB_Initial_H_Offset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB_Initial_H_Offset.Click
        HighlightContentsOfTextBox(txtWB_Initial_H_Offset)
    End Sub
    Private Sub txtWB_Initial_V_Offset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB_Initial_V_Offset.Click
        HighlightContentsOfTextBox(txtWB_Initial_V_Offset)
    End Sub
    Private Sub txtWB_No_H_Rows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB_No_H_Rows.Click
        HighlightContentsOfTextBox(txtWB_No_H_Rows)
    End Sub
    Private Sub txtWB_No_V_Columns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB_No_V_Columns.Click
        HighlightContentsOfTextBox(txtWB_No_V_Columns)
    End Sub
    ''' <summary>
    ''' The MB offset and count boxes get the same select-on-click behaviour as the WB boxes.
    ''' </summary>
    Private Sub txtMB_Initial_H_Offset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMB_Initial_H_Offset.Click
        HighlightContentsOfTextBox(txtMB_Initial_H_Offset)
    End Sub
    Private Sub txtMB_Initial_V_Offset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMB_Initial_V_Offset.Click
        HighlightContentsOfTextBox(txtMB_Initial_V_Offset)
    End Sub
    Private Sub txtMB_No_H_Rows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMB_No_H_Rows.Click
        HighlightContentsOfTextBox(txtMB_No_H_Rows)
    End Sub
    Private Sub txtMB_No_V_Columns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMB_No_V_Columns.Click
        HighlightContentsOfTextBox(txtMB_No_V_Columns)
    End Sub

    ''' <summary>
    ''' The row difference box gets the same select-on-click behaviour.
    ''' </summary>
    Private Sub txtRowDifference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRowDifference.Click
        HighlightContentsOfTextBox(txtRowDifference)
    End Sub


#End Region


    ''' <summary>
    ''' This handler takes no action; clicks on the page itself change nothing, while its controls
    ''' use the handlers above.
    ''' </summary>
    Private Sub TPagePrinterSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPagePrinterSettings.Click, TabPage1.Click
    End Sub

    'Show or hide encryption tab
    'Show, as "KEYSTROKES"
    Private Sub TabControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyDown
        ' Keystrokes on the tab control build up in KeysToOpen, and the whole buffer is compared
        ' with these three words. For letter keys, KeyValue is the code of the upper-case letter
        ' whatever the Shift state, so typing o-p-e-n-i-t builds "OPENIT". A stray key typed first
        ' keeps the buffer from ever matching until Escape clears it. CLOSEIT hides the panel that
        ' OPENIT showed and clears SecretSettingWindowOpen.
        Dim ClearKeysToOpen As String = "CLEARIT"
        Dim ShowKeysToOpen As String = "OPENIT"
        Dim CloseKeysToOpen As String = "CLOSEIT"

            'If user hit 'esc' key then erase all keystrokes
            If e.KeyValue = Keys.Escape Then
                ' Escape is the only key that resets the buffer without completing a word.
                KeysToOpen = ""

            Else
                ' Each key press adds one character. For example, after O, P and E the buffer is
                ' "OPE", which matches nothing yet.
                KeysToOpen = KeysToOpen & Convert.ToChar(e.KeyValue)

                '"OPENIT" was entered
                If KeysToOpen = ShowKeysToOpen Then
                    'Hide array box
                    pnlArrorBox.Visible = False

                    'Set secret settings flag = true
                    SecretSettingWindowOpen = True

                    'Show settings
                    ShowSecretSettings()
                    ' Clearing the buffer after a match lets a later word be typed from the start.
                    KeysToOpen = ""

                ElseIf KeysToOpen = CloseKeysToOpen Then
                    HideSecretSettings()
                    SecretSettingWindowOpen = False
                    ' The buffer is cleared so another word can be typed straight away.
                    KeysToOpen = ""

                ElseIf KeysToOpen = ClearKeysToOpen Then
                    ' Deletion goes through EncryptIt; nothing here asks for confirmation before
                    ' the keys are removed.
                    EncryptIt.DeleteRigestryKeys()
                    ' The buffer is reset before the modal message box, so typing after it closes
                    ' starts a fresh sequence.
                    KeysToOpen = ""
                    ' The box appears as soon as the call returns without throwing. Any exception
                    ' from the deletion would propagate out of this handler before the box is
                    ' shown.
                    MsgBox("Operation Complete!", MsgBoxStyle.Information, "The Lottery Picker 2007")

                End If
            End If
    End Sub

#Region " Printer Setup Tab: the other Edit/Save buttons "

    ''' <summary>
    ''' The Edit/Save cycle of btnWB_BlockSize_Click for the buttons below: the first click unlocks
    ''' the button's boxes; the second validates them, writes each under its key in the current
    ''' state's section of PrintSet.ini (or the given section), reloads the printer globals from the
    ''' file and locks the boxes again.
    ''' </summary>
    Private Sub EditOrSavePrinterSettings(ByVal EditButton As Button, ByVal Boxes() As TextBox, ByVal KeyNames() As String, Optional ByVal Section As String = "")
        If EditButton.Text <> "Save" AndAlso Not OnlyOneEditButtonSelected(EditButton) Then
            ErrorProvider2.SetError(EditButton, "Save these changes first.")
            Exit Sub
        End If
        ClearAllErrorMessagesOnPrintSettingTab()
        btnPrintDefault.Enabled = False
        ' One box fills all three slots of the helpers, two boxes repeat the second.
        Dim SecondBox As TextBox = Boxes(Math.Min(1, Boxes.Length - 1))
        If EditButton.Text = "Edit" Then
            EnableButtonAndTextboxes(EditButton, Boxes(0), SecondBox, Boxes(Boxes.Length - 1))
            Exit Sub
        End If
        If Not UserEnteredPrinterSettingsAreGOOD(EditButton) Then Exit Sub
        btnPrintDefault.Enabled = True
        If Section = "" Then Section = Strings.Left(gCurrentState, 2)
        For Index As Integer = 0 To Boxes.Length - 1
            INIWrite(Printer_INI_File, Section, KeyNames(Index), Boxes(Index).Text)
        Next
        GetUserPrinterSettingsFromRegistry(gCurrentState)
        DisableButtonAndTextboxes(EditButton, Boxes(0), SecondBox, Boxes(Boxes.Length - 1))
        ShowYellowConfirmationLabel("Settings Saved!")
    End Sub

    Private Sub btnWB_Alignment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWB_Alignment.Click
        EditOrSavePrinterSettings(btnWB_Alignment, {txtWB_H_Align, txtWB_V_Align}, {"WB_H_Align", "WB_V_Align"})
    End Sub
    Private Sub btnWB_Spacing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWB_Spacing.Click
        EditOrSavePrinterSettings(btnWB_Spacing, {txtWB_H_Space, txtWB_V_Space}, {"WB_H_Space", "WB_V_Space"})
    End Sub
    Private Sub btnMB_Alignment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMB_Alignment.Click
        EditOrSavePrinterSettings(btnMB_Alignment, {txtMB_H_Align, txtMB_V_Align}, {"MB_H_Align", "MB_V_Align"})
    End Sub
    Private Sub btnPrintMulityPlayAdjust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintMulityPlayAdjust.Click
        EditOrSavePrinterSettings(btnPrintMulityPlayAdjust, {txtMultiPlay_H_Adjust, txtMultiPlay_V_Adjust, txtMulityPlay_V_Space}, {"MultiPlay_H_Align", "MultiPlay_V_Align", "MultiPlay_V_Space"})
    End Sub
    Private Sub btnPrintMulityPlaySpacing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintMulityPlaySpacing.Click
        EditOrSavePrinterSettings(btnPrintMulityPlaySpacing, {txtMulityPlay_H_Space, txtMulityPlay_V_Space}, {"MultiPlay_H_Space", "MultiPlay_V_Space"})
    End Sub
    Private Sub btnPrintPowerPlayAdjust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintPowerPlayAdjust.Click
        EditOrSavePrinterSettings(btnPrintPowerPlayAdjust, {txtPP_H_Adjust, txtPP_V_Adjust}, {"PP_H_Adjustment", "PP_V_Adjustment"})
    End Sub
    Private Sub btnSectionSpace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSectionSpace.Click
        EditOrSavePrinterSettings(btnSectionSpace, {txtSectionSpace}, {"SectionSpace"})
    End Sub
    Private Sub btnPrintPayoutChoices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintPayoutChoices.Click
        EditOrSavePrinterSettings(btnPrintPayoutChoices, {txtPayChoice_H_Align, txtPayChoice_V_Align, txtPayChoice_H_Space}, {"PayChoice_H_Align", "PayChoice_V_Align", "PayChoice_H_Space"})
    End Sub
    ''' <summary>
    ''' The slip number position is shared by every state, in its own section.
    ''' </summary>
    Private Sub btntxtSlipNumbersAlign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btntxtSlipNumbersAlign.Click
        EditOrSavePrinterSettings(btntxtSlipNumbersAlign, {txtSlipNumbers_H_Align, txtSlipNumbers_V_Align}, {"H_Align", "V_Align"}, "SlipNumberAlign")
    End Sub

    ''' <summary>
    ''' As on the alignment tab, Enter saves through the button that owns the box.
    ''' </summary>
    Private Sub txtPayChoice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayChoice_H_Align.TextChanged, txtPayChoice_V_Align.TextChanged, txtPayChoice_H_Space.TextChanged
        AcceptButton = btnPrintPayoutChoices
    End Sub
    Private Sub txtSlipNumbers_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSlipNumbers_H_Align.TextChanged, txtSlipNumbers_V_Align.TextChanged
        AcceptButton = btntxtSlipNumbersAlign
    End Sub

    ''' <summary>
    ''' Clicking into a box on the printer tab selects its whole contents, as on the alignment tab.
    ''' </summary>
    Private Sub PrinterTabTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB_BlockHeight.Click, txtWB_BlockWidth.Click, txtWB_H_Align.Click, txtWB_V_Align.Click, txtWB_H_Space.Click, txtWB_V_Space.Click, _
        txtMB_BlockHeight.Click, txtMB_BlockWidth.Click, txtMB_H_Align.Click, txtMB_V_Align.Click, txtMB_H_Space.Click, txtMB_V_Space.Click, _
        txtMultiPlay_H_Adjust.Click, txtMultiPlay_V_Adjust.Click, txtMulityPlay_H_Space.Click, txtMulityPlay_V_Space.Click, txtPP_H_Adjust.Click, txtPP_V_Adjust.Click, txtSectionSpace.Click, _
        txtPayChoice_H_Align.Click, txtPayChoice_V_Align.Click, txtPayChoice_H_Space.Click, txtSlipNumbers_V_Align.Click, txtStateToAddToInI_FileForPrinterSettings.Click
        HighlightContentsOfTextBox(CType(sender, TextBox))
    End Sub
    Private Sub lblPayChoice_H_Space_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPayChoice_H_Space.Click
        HighlightContentsOfTextBox(txtPayChoice_H_Space)
    End Sub

    ''' <summary>
    ''' Reads the state's [XX-Defaults] section into the globals and writes them back as its user
    ''' settings. The button is disabled while a box is being edited.
    ''' </summary>
    Private Sub btnPrintDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintDefault.Click
        GetDefaultPrinterSettingsFromRegistry(Strings.Left(gCurrentState, 2))
        ChangeAllPrinterSettingsInRegistryToDefaultValuesFromGlobalVariables(Strings.Left(gCurrentState, 2))
        LoadGlobalPrinterVariablesIntoTextBoxesOnPrintTab()
        ShowYellowConfirmationLabel("Settings Reset to Default!")
    End Sub

    ''' <summary>
    ''' Export keeps a copy of PrintSet.ini beside it, which a program update does not replace;
    ''' Import puts that copy back and reloads the current state's settings from it.
    ''' </summary>
    Private Sub btnSavePrinterSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSavePrinterSettings.Click
        File.Copy(Printer_INI_File, Printer_INI_File & ".bak", True)
        ShowYellowConfirmationLabel("Settings Saved!")
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not File.Exists(Printer_INI_File & ".bak") Then
            MsgBox("There are no saved Printer settings to restore.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        File.Copy(Printer_INI_File & ".bak", Printer_INI_File, True)
        GetUserPrinterSettingsFromRegistry(gCurrentState)
        GetPrinterAlignment()
        ShowYellowConfirmationLabel("Settings Restored!")
    End Sub

    ''' <summary>
    ''' The hidden panel (OPENIT) writes the current settings as the sections of the state typed in
    ''' the box, its user settings and its defaults.
    ''' </summary>
    Private Sub txtStateToAddToInI_FileForPrinterSettings_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStateToAddToInI_FileForPrinterSettings.TextChanged
        btnInI.Text = "OverWrite the setting for """ & UCase(txtStateToAddToInI_FileForPrinterSettings.Text) & """ with the current settings for """ & Strings.Left(gCurrentState, 2) & """."
        AcceptButton = btnInI
    End Sub
    Private Sub btnInI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInI.Click
        Dim NewState As String = UCase(Trim(txtStateToAddToInI_FileForPrinterSettings.Text))
        If Not NewState Like "[A-Z][A-Z]" Then
            ErrorProvider2.SetError(txtStateToAddToInI_FileForPrinterSettings, "Two letters")
            MsgBox("Enter the two letters of the State.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        CreateOrAddToThePrinter_INI_SettingsFile(NewState)
        ShowYellowConfirmationLabel("Settings Saved!")
    End Sub

#End Region

End Class
