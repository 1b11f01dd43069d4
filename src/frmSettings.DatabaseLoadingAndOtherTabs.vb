Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
    ' Added 01-30-2006 


#Region " 4 Form "

    ''' <summary>
    ''' Selects the box's whole contents on click, so the next keystroke replaces the old value.
    ''' </summary>
    Private Sub txtSlipNumbers_H_Align_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSlipNumbers_H_Align.Click
        Call HighlightContentsOfTextBox(Me.txtSlipNumbers_H_Align)
    End Sub
#End Region

#Region " 6 Form "


#Region " Load Database Settings GroupBox "
    ''' <summary>
    ''' Full load: the group box shrinks to height 88 (the partial handler uses 120), an empty value
    ''' is written for this game's INI key, the range runs from the per-game start date to today,
    ''' and the data is reloaded with no date filter flag set.
    ''' </summary>
    Private Sub optLoadFullDatabase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLoadFullDatabase.CheckedChanged
        If Me.optLoadFullDatabase.Checked = True Then
            Me.grpboxLoadDataBaseSettings.Size = New System.Drawing.Size(240, 88)
            ' Lets the resized group box repaint before the reload, which may take a while.
            Windows.Forms.Application.DoEvents()
            If Me.SettingsFormLoading = False Then
                Call INIWrite(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME, "")

                If gGAME = "PB" Then
                    ' These per-game tick constants are the same ones
                    ' btnEditDatabaseLoadDate_Click uses as the earliest allowed date.
                    gMatrixChangeDate = New Date(630142848000000000)
                ElseIf gGAME = "MM" Then
                    gMatrixChangeDate = New Date(629775648000000000)
                End If

                gStartDateRange = gMatrixChangeDate
                gEndDateRange = Date.Today()

                Me.txtDateToSave.Text = ""

                ' Every reload path in this class disables Button4 and clears the main form's date
                ' range boxes, since those boxes would no longer match the data just loaded.
                Me.FormMain.Button4.Enabled = False

                Call ClearDateRangeBoxesOnMainForm(Me.FormMain)

                gModifiedNumberRangeCurrentlyLoaded = False  ' We are loading the full database
                Call ReLoadDatabaseUsingSpecifiedDates(Me.FormMain, gStartDateRange, gEndDateRange)
                ' Runs after the reload in every path here, so it sees the newly loaded draws;
                ' keep that order.
                Me.FormMain.AddNumbersToArray()
                Call ShowYellowLoadingDatabaseLable("FULL Database Reloaded")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Partial load: the group box grows to height 120 and the Edit button appears in its red Edit
    ''' state. Outside loading, the per-game default date becomes the start, is written to the INI
    ''' and shown in the box, and the data from that date to today is reloaded.
    ''' </summary>
    Private Sub optLoadPartialDatabase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLoadPartialDatabase.CheckedChanged
        If Me.optLoadPartialDatabase.Checked = True Then
            Me.grpboxLoadDataBaseSettings.Size = New System.Drawing.Size(240, 120)
            Me.btnEditDatabaseLoadDate.Text = "Edit"
            Me.btnEditDatabaseLoadDate.BackColor = Color.Red
            Me.btnEditDatabaseLoadDate.Visible = True


            If Me.SettingsFormLoading = False Then

                If gGAME = "PB" Then
                    ' These per-game tick constants are the defaults that
                    ' btnDefaultToDatabaseLoadDate_Click restores and that the Edit branch
                    ' compares against.
                    gMatrixChangeDate = New Date(632610432000000000)
                ElseIf gGAME = "MM" Then
                    gMatrixChangeDate = New Date(632551680000000000)
                End If

                Me.FormMain.Button4.Enabled = False

                Call ClearDateRangeBoxesOnMainForm(Me.FormMain)

                ' The date is stored with the current culture's short date pattern ("d"), the same
                ' form shown in txtDateToSave.
                Call INIWrite(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME, gMatrixChangeDate.ToString("d"))

                gStartDateRange = gMatrixChangeDate
                gEndDateRange = Date.Today()

                ' Setting the text fires txtDateToSave_TextChanged. gMatrixChangeDate already
                ' holds the same date, so the Default button stays hidden.
                Me.txtDateToSave.Text = gMatrixChangeDate.ToString("d")

                gModifiedNumberRangeCurrentlyLoaded = True
                Call ReLoadDatabaseUsingSpecifiedDates(Me.FormMain, gStartDateRange, gEndDateRange)
                Me.FormMain.AddNumbersToArray()
                Call ShowYellowLoadingDatabaseLable("Database Reloaded using dates " & gStartDateRange & " to " & gEndDateRange & ".")

            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the Default button only while the typed date differs from gMatrixChangeDate. For
    ''' example, if gMatrixChangeDate is today and the box holds yesterday, the button appears;
    ''' typing today back hides it.
    ''' </summary>
    Private Sub txtDateToSave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateToSave.TextChanged
        ' Show the Default Button

        Dim strTempDateText As String

        strTempDateText = Me.txtDateToSave.Text

        If Me.SettingsFormLoading = False Then

            ' Text that CDate cannot parse, such as a half-typed date, raises an error. This line
            ' keeps that error from leaving the handler.
            On Error Resume Next

            If CDate(strTempDateText) <> gMatrixChangeDate Then
                Me.btnDefaultToDatabaseLoadDate.Visible = True  ' Only show the Default button when the user is editing
            ElseIf CDate(strTempDateText) = gMatrixChangeDate Then
                Me.btnDefaultToDatabaseLoadDate.Visible = False  ' Only show the Default button when the user is editing
            End If

        End If

    End Sub

    ''' <summary>
    ''' One button with two modes, chosen by its caption. "Edit" unlocks the date box and turns the
    ''' button into a green "Save". "Save" validates the date, stores it, reloads and returns to red
    ''' "Edit". Any change to those caption strings breaks the mode switch.
    ''' </summary>
    Private Sub btnEditDatabaseLoadDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDatabaseLoadDate.Click
        If Module1.ProgramDisabled = True Then      ' Added 01-31-2005
            Me.FormMain.UnRegisteredUserInfo()       ' Added 01-31-2005
            Exit Sub    ' Added 01-31-2005
        End If      ' Added 01-31-2005

        ' this is the code that saves the new date to the ini file.
        ' this is probably not the best way to do it... But it will do for now

        Dim GameFirstDay As DateTime

        ' The earliest date allowed. If gGAME is neither code, GameFirstDay keeps Date's default
        ' (1 January year 1), so any valid date passes the check further down.
        If gGAME = "PB" Then
            GameFirstDay = New Date(630142848000000000)
        End If
        If gGAME = "MM" Then
            GameFirstDay = New Date(629775648000000000)
        End If


        ' Full load stays disabled while editing, so the two radio choices cannot change the data
        ' during an edit.
        If Me.btnEditDatabaseLoadDate.Text = "Edit" Then
            ' Only show the Default button when the date differs from the game's default date.

            If gGAME = "PB" Then
                If CDate(Me.txtDateToSave.Text) <> New Date(632610432000000000) Then
                    Me.btnDefaultToDatabaseLoadDate.Visible = True  ' Only show the Default button when the user is editing
                End If
            ElseIf gGAME = "MM" Then
                If CDate(Me.txtDateToSave.Text) <> New Date(632551680000000000) Then
                    Me.btnDefaultToDatabaseLoadDate.Visible = True  ' Only show the Default button when the user is editing
                End If
            End If

            ' Taken before the box is unlocked, so Cancel restores exactly what was shown.
            strSavedatabaseStartingDate = Me.txtDateToSave.Text
            ' Disable all the items until the user hits "SAVE"
            Me.optLoadFullDatabase.Enabled = False

            Me.txtDateToSave.Enabled = True
            Me.btnCancelDatabaseLoadDate.Visible = True
            ' Exit Sub on every validation failure below leaves the form in Save mode with the
            ' text selected, so the user can retype or press Cancel.
            Call SelectTextInStartingDateTextBox()
            Me.btnEditDatabaseLoadDate.Text = "Save"
            Me.btnEditDatabaseLoadDate.BackColor = Color.Green
            Me.btnEditDatabaseLoadDate.Visible = True


        ElseIf Me.btnEditDatabaseLoadDate.Text = "Save" Then
            ' Check for date errors

            ' Input validation
            If Not IsDate(txtDateToSave.Text) Then
                ' Rejects text that IsDate cannot parse before CDate is called on it.
                MsgBox("User ERROR 235556..." & ControlChars.CrLf & "Date is incorrect format", MsgBoxStyle.Critical, "The Lottery Picker 2007")
                Call SelectTextInStartingDateTextBox()
                Exit Sub
            End If
            Dim PercievedSavedDate As Date
            PercievedSavedDate = CDate(txtDateToSave.Text)
            ' Input Validation

            ' compare date entered to ending date or current date

            If PercievedSavedDate > gEndDateRange Then
                MsgBox("User ERROR 55008..." & ControlChars.CrLf & "Date entered is Past Todays Date or End Date. Please enter an earlier Date or a later Ending Date..." & ControlChars.CrLf & "To cancel this operation click cancel" & ControlChars.CrLf & "To set this date to the default date of the ball matrix change, click the Default button.", MsgBoxStyle.Critical, "The Lottery Picker 2007")
                Call SelectTextInStartingDateTextBox()
                Exit Sub
            ElseIf PercievedSavedDate > Date.Today Then
                MsgBox("User ERROR 5568..." & ControlChars.CrLf & "Date entered is Past Todays Date or End Date. Please enter an earlier Date or a later Ending Date..." & ControlChars.CrLf & "To cancel this operation click cancel" & ControlChars.CrLf & "To set this date to the default date of the ball matrix change, click the Default button.", MsgBoxStyle.Critical, "The Lottery Picker 2007")
                Call SelectTextInStartingDateTextBox()
                Exit Sub
            End If
            ' |-----------------------------------------------------------------| '
            ' |   Check that the date selected is after the starting date for   | '
            ' |               the PB or MM lottery.                             | '
            If PercievedSavedDate > GameFirstDay Then
                ' do nothing.  Drop to the temp save
            Else
                MsgBox("User ERROR 555221..." & ControlChars.CrLf & "Date entered is equal to or eariler than the lottery's first drawing date of: " & GameFirstDay & ControlChars.CrLf & ControlChars.CrLf & "To use this setting, please enter a Date later than the lottery's first drawing date of: " & GameFirstDay & ControlChars.CrLf & "To cancel this operation click cancel" & ControlChars.CrLf & "To set this date to the default date of the ball matrix change, click the Default button.", MsgBoxStyle.Critical, "The Lottery Picker 2007")
                Call SelectTextInStartingDateTextBox()
                Exit Sub
            End If
            ' gMatrixChangeDate now takes the user's date. From here on, txtDateToSave_TextChanged
            ' compares the box against this date rather than the game default.
            gStartDateRange = PercievedSavedDate
            gMatrixChangeDate = gStartDateRange
            gEndDateRange = Date.Today()

            ' NOTE: THAT THE FOLLOWING LINE MUST BE DONE AFTER THIS PORTION OF CODE,
            'because it auto makes this control a "change" event and the next line used in that change event
            'uses these value
            txtDateToSave.Text = gStartDateRange.ToString("d")

            ' The INI write and the reload happen only after every check has passed, so a rejected
            ' date never reaches the file or the loaded data.
            INIWrite(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME, gStartDateRange.ToString("d"))

            ' The reload runs before the main form's date boxes are cleared here; the other
            ' handlers clear them first.
            gModifiedNumberRangeCurrentlyLoaded = True

            Call ReLoadDatabaseUsingSpecifiedDates(Me.FormMain, gStartDateRange, gEndDateRange)

            Me.FormMain.AddNumbersToArray()

            Call ClearDateRangeBoxesOnMainForm(Me.FormMain)

            Me.FormMain.Button4.Enabled = False

            Call ShowYellowLoadingDatabaseLable("Database Reloaded using dates " & gStartDateRange & " to " & gEndDateRange & ".")



            ' Returns the controls to the same idle state that Cancel and Default leave them in.
            Me.txtDateToSave.Enabled = False
            ' Hide the BTN to reset to defaults
            Me.btnDefaultToDatabaseLoadDate.Visible = False  ' hide the Default button
            Me.btnCancelDatabaseLoadDate.Visible = False  ' hide the Cancel button

            Me.btnEditDatabaseLoadDate.Text = "Edit"
            Me.btnEditDatabaseLoadDate.BackColor = Color.Red

            Me.optLoadFullDatabase.Enabled = True
        End If


    End Sub ' btnEditDatabaseLoadDate_Click

    ''' <summary>
    ''' Restores the per-game default start date whether or not an edit is under way. It writes that
    ''' date to the INI, reloads from it to today and resets every edit control to the idle Edit
    ''' state.
    ''' </summary>
    Private Sub btnDefaultToDatabaseLoadDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultToDatabaseLoadDate.Click
        ' Reset to default Button Code.

        If gGAME = "PB" Then
            gMatrixChangeDate = New Date(632610432000000000)

        ElseIf gGAME = "MM" Then
            gMatrixChangeDate = New Date(632551680000000000)
        End If

        INIWrite(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME, gMatrixChangeDate.ToString("d"))

        gStartDateRange = gMatrixChangeDate
        gEndDateRange = Date.Today()

        ' Fires txtDateToSave_TextChanged. gMatrixChangeDate already equals this date, so the
        ' Default button is not shown.
        Me.txtDateToSave.Text = gMatrixChangeDate.ToString("d")

        gModifiedNumberRangeCurrentlyLoaded = True

        Call ReLoadDatabaseUsingSpecifiedDates(Me.FormMain, gStartDateRange, gEndDateRange)

        Me.FormMain.AddNumbersToArray()

        Call ShowYellowLoadingDatabaseLable("Database Reloaded using default dates for ball matrix change")

        Call ClearDateRangeBoxesOnMainForm(Me.FormMain)

        Me.FormMain.Button4.Enabled = False


        Me.optLoadFullDatabase.Enabled = True

        Me.txtDateToSave.Enabled = False

        Me.btnEditDatabaseLoadDate.Text = "Edit"
        Me.btnEditDatabaseLoadDate.BackColor = Color.Red
        Me.btnEditDatabaseLoadDate.Visible = True

        Me.btnDefaultToDatabaseLoadDate.Visible = False
        Me.btnCancelDatabaseLoadDate.Visible = False
    End Sub


    ''' <summary>
    ''' Abandons the edit. The text goes back to the value saved when Edit was pressed, and nothing
    ''' is written or reloaded. gMatrixChangeDate keeps whatever value it had before the edit.
    ''' </summary>
    Private Sub btnCancelDatabaseLoadDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDatabaseLoadDate.Click
        ' Setting the text fires txtDateToSave_TextChanged, which may show the Default button; the
        ' line further down hides it again.
        Me.txtDateToSave.Text = strSavedatabaseStartingDate

        Me.optLoadFullDatabase.Enabled = True
        Me.txtDateToSave.Enabled = False

        Me.btnCancelDatabaseLoadDate.Visible = False  ' hide the Cancel button
        Me.btnEditDatabaseLoadDate.Text = "Edit"
        Me.btnEditDatabaseLoadDate.BackColor = Color.Red
        Me.btnEditDatabaseLoadDate.Visible = True

        Me.btnDefaultToDatabaseLoadDate.Visible = False
        Call ShowYellowLoadingDatabaseLable("All changes have been canceled.")

    End Sub

    ''' <summary>
    ''' Fires once: the timer disables itself after hiding the message label.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Me.lblLoadingDayabaseMessage.Visible = False
        Me.Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Lets the user dismiss the message before the timer does.
    ''' </summary>
    Private Sub lblLoadingDayabaseMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLoadingDayabaseMessage.Click
        Me.lblLoadingDayabaseMessage.Visible = False

    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Opens a help page from the program's folder in IExplore.exe. If Process.Start fails, the
    ''' error is caught and explained in a message box.
    ''' </summary>
    Private Sub btnHelpSounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpSounds.Click
        ' Sounds tab help button click

        Try
            Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Settings\Settings-SoundSettings.htm")
        Catch ex As Exception
            MsgBox("Error opening help files..." & ControlChars.CrLf & ControlChars.CrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & ControlChars.CrLf & ControlChars.CrLf & "Check your firewall settings, Restart this program, and try again." & ControlChars.CrLf & "ERROR NUMBER = H65V8R86FVE8", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "The Lottery Picker 2007" & "Unable to open web browser")
            Exit Sub
        End Try
    End Sub

    Private Sub frmSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyValue
            Case 112
                ' F1 key pressed
                Try
                    Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Settings\Settings_Home.htm")
                Catch ex As Exception
                    MsgBox("Error opening help files..." & ControlChars.CrLf & ControlChars.CrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & ControlChars.CrLf & ControlChars.CrLf & "Check your firewall settings, Restart this program, and try again." & ControlChars.CrLf & "ERROR NUMBER = H454VSV45", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "The Lottery Picker 2007" & "Unable to open web browser")
                    Exit Sub
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' When the program is disabled, hovering over the group box disables both load options and
    ''' replaces its caption. Nothing in this class enables them again.
    ''' </summary>
    Private Sub grpboxLoadDataBaseSettings_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpboxLoadDataBaseSettings.MouseEnter
        If ProgramDisabled = True Then
            ' This is the one load option to ask the people to register for.
            Me.optLoadPartialDatabase.Enabled = False
            Me.optLoadFullDatabase.Enabled = False
            grpboxLoadDataBaseSettings.Text = "If you like this program Please Register It."

            Exit Sub
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

#Region " Program Settings, Payoffs and Sounds tabs "

    ''' <summary>
    ''' Each choice takes effect at once and is saved under the key that RegistrySettings reads at
    ''' the next start.
    ''' </summary>
    Private Sub ChkAutolaunch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAutolaunch.Click
        AutoLaunchBrowser = ChkAutolaunch.Checked
        SaveSetting("The Lottery Picker", "Program Settings", "AutoLaunchBrowser", CStr(AutoLaunchBrowser))
    End Sub
    Private Sub chkUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUpdates.Click
        gAutoCheckForUpdates = chkUpdates.Checked
        SaveSetting("The Lottery Picker", "Preferences", "AutoCheckUpdates", CStr(gAutoCheckForUpdates))
    End Sub
    Private Sub chkPBNewDrawingsUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPBNewDrawingsUpdate.Click
        gAutoGetPBDrawings = chkPBNewDrawingsUpdate.Checked
        SaveSetting("The Lottery Picker", "Preferences", "AutoGetPBDrawings", CStr(gAutoGetPBDrawings))
    End Sub
    Private Sub chkMMNewDrawingsUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMMNewDrawingsUpdate.Click
        gAutoGetMMDrawings = chkMMNewDrawingsUpdate.Checked
        SaveSetting("The Lottery Picker", "Preferences", "AutoGetMMDrawings", CStr(gAutoGetMMDrawings))
    End Sub
    Private Sub chkKeepOnTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKeepOnTop.Click
        SetFrmMainTopMost("CheckBox")
    End Sub
    ''' <summary>
    ''' The alternate Powerball link is used by the drawing download for as long as the box is checked.
    ''' </summary>
    Private Sub chkUsePowerfallURLToGetDrawings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUsePowerfallURLToGetDrawings.CheckedChanged
        If chkUsePowerfallURLToGetDrawings.Checked Then
            gDefaultAutoNumberDownloadURL = gPB_Drawings_URL_OnBraraVioDotCom
        Else
            gDefaultAutoNumberDownloadURL = ""
        End If
    End Sub

    ''' <summary>
    ''' "Edit URL" unlocks the lottery web address of the current game; "Save URL" stores it.
    ''' </summary>
    Private Sub btnSaveURL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveURL.Click
        If txtURL.Enabled = False Then
            txtURL.Enabled = True
            btnSaveURL.Text = "Save URL"
            txtURL.Focus()
            txtURL.SelectionStart = 0
            txtURL.SelectionLength = Len(txtURL.Text)
            Exit Sub
        End If
        If TextBoxIsEmpty(txtURL.Text) Then
            MsgBox("Please enter the URL of the Lottery web site.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        Select Case gGAME
            Case "PB"
                DefaultURL = Trim(txtURL.Text)
                SaveSetting("The Lottery Picker", "Program Settings", "DefaultURL", DefaultURL)
            Case "MM"
                DefaultURLMM = Trim(txtURL.Text)
                SaveSetting("The Lottery Picker", "Program Settings", "DefaultURLMM", DefaultURLMM)
        End Select
        txtURL.Enabled = False
        btnSaveURL.Text = "Edit URL"
        btnSaveURL.BackColor = SystemColors.Control
    End Sub

    ''' <summary>
    ''' The payouts of the current game: Edit unlocks the boxes, Save checks and stores them, Cancel
    ''' puts the stored ones back and Default stores the game's default payouts.
    ''' </summary>
    Private Sub btnEditPayoffs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditPayoffs.Click
        EnableTextBoxesOnTabThree()
        MakeVisible_Save_Cancel_Defaults()
        TB(0).Focus()
    End Sub
    Private Sub btnSavePayoffs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSavePayoffs.Click
        For Index As Integer = 0 To 8
            If TextBoxIsEmpty(TB(Index).Text) OrElse IsNonIntegerCharacters(TB(Index).Text, "Tab3") Then
                ShowErrorAndReset(Index, "Numbers only", "Only numbers 0 - 9 and commas can be entered as a payout.")
                Exit Sub
            End If
        Next
        SaveNewWinningDefaultsToRegistryAndGlobalVariablesForTabThree()
        DisableTextBoxesOnTabThree()
        Hide_Save_Cancel_Defaults()
        MsgBox("New Values Saved!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "New Values Saved")
    End Sub
    Private Sub btnCancelPayoffs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelPayoffs.Click
        LoadWinningValuesFromGlobalVariablesIntoTextBoxesForTabThree()
        For Index As Integer = 0 To 8
            TurnOffErrorFlasherForTab3(Index)
        Next
        DisableTextBoxesOnTabThree()
        Hide_Save_Cancel_Defaults()
    End Sub
    Private Sub btnDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaults.Click
        SetDefaultMoneyPaymentsForLottery()
        SetGlobalVariablesForDefaultMoneyPaymentsForLottery()
        btnCancelPayoffs_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The sound chosen for a winning match is used at once and kept for the next start; the
    ''' button plays it.
    ''' </summary>
    Private Sub cboSoundForMatch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSoundForMatch.SelectedIndexChanged
        MatchingFormDefaultSound = cboSoundForMatch.Text
        SaveSetting("The Lottery Picker", "Preferences", "Default Winning Sound", MatchingFormDefaultSound)
    End Sub
    Private Sub btnChecksound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChecksound.Click
        CallBeeper()
    End Sub

    ''' <summary>
    ''' The help buttons open the settings help page, the printer tab's the print help page.
    ''' </summary>
    Private Sub btnHelpTab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelpTab1.Click, btnHelpTab2.Click, btnHelpTab3.Click, btnPrintHelp.Click
        Dim HelpPage As String = "\Lottery Help\Pages_Settings\Settings_Home.htm"
        If sender Is btnPrintHelp Then HelpPage = "\Lottery Help\Pages_Print\Print_Home.htm"
        Try
            Process.Start("IExplore.exe", ProgramPath & HelpPage)
        Catch ex As Exception
            MsgBox("Error opening help files..." & ControlChars.CrLf & ControlChars.CrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & ControlChars.CrLf & ControlChars.CrLf & "Check your firewall settings, Restart this program, and try again." & ControlChars.CrLf & "ERROR NUMBER = H454VSV45", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "The Lottery Picker 2007" & "Unable to open web browser")
        End Try
    End Sub

    ''' <summary>
    ''' Every tab's Close button closes the window, which stays open while a change is unsaved.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click, btnClose2.Click, Button1.Click, btnPrintClose.Click
        Me.Close()
    End Sub
    Private Sub frmSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If NeedToSaveUnsavedChangesBecoreClosing() Then
            e.Cancel = True
            Exit Sub
        End If
        ' The next opening from the main window starts on the first tab again.
        CallingFormIsPrintForm = False
    End Sub

#End Region

End Class
