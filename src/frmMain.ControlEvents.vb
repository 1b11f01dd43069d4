Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking the delete-number message label dismisses it by hiding it.
    ''' </summary>
    Private Sub lblDeleteNumberMessage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDeleteNumberMessage.Click
        lblDeleteNumberMessage.Visible = False
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The key value is compared as a raw integer code, so other keys fall through the Select
        ' and nothing happens.
        Select Case e.KeyValue
            Case 112 'F1
                Try
                    ' Help is opened by starting the browser executable with the help index page
                    ' under ProgramPath as its argument, so it depends on that file existing
                    ' beside the program.
                    Process.Start("IExplore.exe", ProgramPath & "\index.htm")
                Catch ex As Exception
                    MsgBox("Error opening help files...    " & vbNewLine & vbNewLine & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings and try again." & vbNewLine & "ERROR NUMBER = H6873111228SEFW", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
                End Try
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Enter and leave both pass the label through to the same helper, so any difference between
    ''' the two cursor states has to come from inside ChangeHelpCursorForLables; the handlers for
    ''' the other labels follow the same pattern.
    ''' </summary>
    Private Sub Label8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.MouseLeave
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.MouseEnter
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.MouseLeave
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.MouseEnter
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.MouseEnter
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.MouseLeave
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.MouseEnter
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.MouseLeave
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label9_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub

    Private Sub Label9_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        'Default the mouse cursor to help when passing over object
        ChangeHelpCursorForLables(sender)
    End Sub


    Private Sub TimerSplashClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSplashClose.Tick
        ' The splash form FS is closed before anything else runs, so the splash is gone before any
        ' update or drawing check starts.
        FS.Close()
        ' From here to the end of the method, any runtime error is skipped rather than raised,
        ' including errors from the update and database calls below.
        On Error Resume Next
        FS.Dispose()
        Application.DoEvents()
        ' Disabling the timer makes this a one-shot handler, so the startup checks below run once
        ' per program start.
        TimerSplashClose.Enabled = False

        ' All startup checks are skipped when the program is disabled.
        If ProgramDisabled = False Then
            If gAutoCheckForUpdates = True Then
                LoadFormCheckUpdates()
            End If
            ' The game code picks which auto-fetch setting applies. Only "PB" and "MM" are
            ' handled, so any other value runs no drawing check.
            Select Case gGAME
                Case "PB"
                    If gAutoGetPBDrawings = True Then
                        LoadFormAutoAddNewDawings()
                    Else
                        ' When automatic fetching is off, the database state is checked instead,
                        ' and DoEvents lets the form repaint afterward.
                        IsDatabaseUpToDate(Me)   '//added 2.0.0.0017
                        Application.DoEvents()   '//added 2.0.0.0017
                    End If
                Case "MM"
                    If gAutoGetMMDrawings = True Then
                        LoadFormAutoAddNewDawings()
                    Else
                        IsDatabaseUpToDate(Me)   '//added 2.0.0.0017
                        Application.DoEvents()   '//added 2.0.0.0017
                    End If
            End Select
        End If

    End Sub


    ''' <summary>
    ''' Builds a six-number suggestion from the most-drawn ball in each position over the number of
    ''' drawings chosen in cbo6. The result appears in lblDisplayUsersSelectedNumbers, which the
    ''' user can click to save to the keepers list.
    ''' </summary>
    Private Sub cbo6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo6.SelectedIndexChanged
        Dim strAddNumber As String

        ' Any flash still running from an earlier pick is stopped and its counter reset, so the
        ' new result always starts a full flash cycle.
        TimerFlashNewNumberSelection.Stop()
        gNumberOfTimesResultsNumberFlashed = 0
        lblDisplayUsersSelectedNumbers.Text = ""
        Application.DoEvents()

        If ProgramDisabled = True Then
            Call UnRegisteredUserInfo()
            Exit Sub
        End If

        ' The suggestion is built only when the database check passes.
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        If cbo6.SelectedIndex < 0 Then Exit Sub

        ' cbo6Active marks this combo as the one driving the current calculation. It is cleared at
        ' the end of the method.
        cbo6Active = True
        Call ShowBusyCursor()

        ' The other selectors on the form are reset so only this combo's choice is in effect.
        Call ResetAllComboBoxesOnMainForm(Me)

        NumberOfComboPasses = 0
        ProgressBar1.Minimum = 0
        ' The bar starts at 6 and gains 6 per position, so it reaches 6 + 6×6 = 42 after the loop.
        ' It is then hidden and set to its maximum of 186.
        ProgressBar1.Maximum = 186
        ProgressBar1.Visible = True
        ProgressBar1.Value = 6

        lstShowSelected.Items.Clear()  '// Cleared the listbox
        lstShowSelected.BeginUpdate()
        Dim intHighestNumber As Integer = HighestPossibleLotteryNumber
        ' intCboList is the selected index of cbo6, not its displayed text. The helper receives it
        ' as the number of past drawings to examine.
        Dim strFinalNumbers As String, intMostDrawn As Integer, strCurrentMostDrawn As String, intCboList As Integer = cbo6.SelectedIndex()
        For i As Integer = 0 To 5
            ' The first five positions share the main ball range. Only the sixth position, i = 5,
            ' switches to the separate last-ball range.
            If i = 5 Then intHighestNumber = HighestPossiblePowerBallNumber
            ' The helper is called once per position (1–6). It returns the top ball's draw count
            ' in intMostDrawn and leaves its ranked results in lstShowSelected, whose first item
            ' is read below.
            GetMostDrawnBallsForEachRow(i + 1, intHighestNumber, i, intCboList, strCurrentMostDrawn, intMostDrawn)
            strAddNumber = ""
            ' A position whose best ball was drawn fewer than two times contributes "0".
            ' CheckForZeros later turns this into the red warning.
            If intMostDrawn < 2 Then
                strFinalNumbers = strFinalNumbers & "0,"
            Else
                ' The ball is read from character 11 of the first list item. If character 12 is
                ' "s", the ball has one digit; otherwise two digits are taken, so a two-digit ball
                ' such as 23 becomes "23".
                If Mid(lstShowSelected.Items(0), 12, 1) = "s" Then
                    If gGAME = "MM" And i = 5 Then
                        ' For the "MM" game only, the sixth number goes through
                        ' MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed before it is
                        ' appended.
                        strAddNumber = MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed(Mid(lstShowSelected.Items(0), 11, 1))
                        strFinalNumbers = strFinalNumbers & strAddNumber & ","
                    Else
                        strFinalNumbers = strFinalNumbers & Mid(lstShowSelected.Items(0), 11, 1) & ","
                    End If
                Else
                    If gGAME = "MM" And i = 5 Then
                        strAddNumber = MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed(Mid(lstShowSelected.Items(0), 11, 2))
                        strFinalNumbers = strFinalNumbers & strAddNumber & ","
                    Else
                        strFinalNumbers = strFinalNumbers & Mid(lstShowSelected.Items(0), 11, 2) & ","
                    End If
                End If
            End If
            ProgressBar1.Value = ProgressBar1.Value + 6
        Next

        ' The per-position results are discarded here so the list can hold the explanation text
        ' instead.
        lstShowSelected.Items.Clear()     '// Cleared the listbox


        ' The trailing comma from the loop is removed first, leaving exactly five commas between
        ' six numbers. Each number is then padded to two digits.
        RemoveEndComma(strFinalNumbers)
        MakeCompleteRowTwoDigitsEachNumber(strFinalNumbers)

        ' If any position came back as zero, the numbers are still shown, but on red and without
        ' the flash.
        If CheckForZeros(strFinalNumbers) Then
            lstShowSelected.Items.Add("Zero's shown mean")
            lstShowSelected.Items.Add("there were no")
            lstShowSelected.Items.Add("numbers drawn twice")
            lstShowSelected.Items.Add("or more for that")
            lstShowSelected.Items.Add("column.")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("Please pick a ")
            lstShowSelected.Items.Add("higher number.")
            '//Next line added 2.0.0.0013
            If ProgramDisabled = True Then lstShowSelected.Items.Add("Please Register...")
            lblDisplayUsersSelectedNumbers.Visible = True
            lblDisplayUsersSelectedNumbers.Text = strFinalNumbers
            lblDisplayUsersSelectedNumbers.BackColor = Color.Red
            lblDisplayUsersSelectedNumbers.Show()
        Else
            ' On success the label turns green and the flash timer starts. The message lines quote
            ' the selected drawing count from cbo6.
            lstShowSelected.Items.Add("")  '/ new 6 ball add
            lstShowSelected.Items.Add("Listed is the most")
            lstShowSelected.Items.Add("drawn balls for the")
            lstShowSelected.Items.Add("last " & cbo6.SelectedItem & " drawings.")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            Call AddMessage_ToAddThisNumber()

            lblDisplayUsersSelectedNumbers.Visible = True
            lblDisplayUsersSelectedNumbers.Text = strFinalNumbers
            lblDisplayUsersSelectedNumbers.BackColor = Color.MediumSeaGreen
            TimerFlashNewNumberSelection.Start()
            lblDisplayUsersSelectedNumbers.Show()
        End If
        ' The progress bar is hidden before it is set to its maximum, so the final value is never
        ' displayed.
        ProgressBar1.Hide()

        lstShowSelected.EndUpdate()
        ProgressBar1.Value = 186
        Call ShowDefaultCursor()
        cbo6Active = False
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' One timer serves many forms. Each flag records which form is waiting to become fully opaque.
    ''' The first set flag, in this fixed order, is handled, cleared and the timer stopped, so a
    ''' second waiting form is handled only when the timer is enabled again.
    ''' </summary>
    Private Sub TOpen_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TOpen.Tick

        If UsingTimer_TOpen_ForFormImportExport Then
            TOpen.Enabled = False

            FrmImport.Opacity = 1
            UsingTimer_TOpen_ForFormImportExport = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormStats Then
            TOpen.Enabled = False

            FormStats.Opacity = 1
            UsingTimer_TOpen_ForFormStats = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormRandomNumbers Then
            TOpen.Enabled = False

            FRN.Opacity = 1
            UsingTimer_TOpen_ForFormRandomNumbers = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormPrint Then
            TOpen.Enabled = False

            FP.Opacity = 1
            UsingTimer_TOpen_ForFormPrint = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormMatchingNumbers Then
            TOpen.Enabled = False

            FM.Opacity = 1
            UsingTimer_TOpen_ForFormMatchingNumbers = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormNewFile = True Then
            TOpen.Enabled = False

            FAK.Opacity = 1
            UsingTimer_TOpen_ForFormNewFile = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormSettings Then
            TOpen.Enabled = False

            FST.Opacity = 1
            UsingTimer_TOpen_ForFormSettings = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormAddKeeper Then
            TOpen.Enabled = False

            FK.Opacity = 1
            UsingTimer_TOpen_ForFormAddKeeper = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormAddNewDrawing Then
            TOpen.Enabled = False

            FA_A_F.Opacity = 1
            UsingTimer_TOpen_ForFormAddNewDrawing = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormAbout Then
            TOpen.Enabled = False

            FA.Opacity = 1
            UsingTimer_TOpen_ForFormAbout = False
            Exit Sub
        End If

        If UsingTimer_TOpen_ForFormRegister Then
            TOpen.Enabled = False

            FR.Opacity = 1
            UsingTimer_TOpen_ForFormRegister = False
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Alternates the result label between white on even counts and green on odd counts for ten
    ''' ticks. It then leaves the label green, resets the counter and stops itself.
    ''' </summary>
    Private Sub TimerFlashNewNumberSelection_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerFlashNewNumberSelection.Tick
        ' The counter runs from 0 to 9 inside this branch, so the Case 10 entry is never reached
        ' here.
        If gNumberOfTimesResultsNumberFlashed < 10 Then
            Select Case gNumberOfTimesResultsNumberFlashed
                Case 1, 3, 5, 7, 9
                    lblDisplayUsersSelectedNumbers.BackColor = Color.MediumSeaGreen
                Case 0, 2, 4, 6, 8, 10
                    lblDisplayUsersSelectedNumbers.BackColor = Color.White
            End Select
            gNumberOfTimesResultsNumberFlashed = gNumberOfTimesResultsNumberFlashed + 1
            Exit Sub
        Else
            lblDisplayUsersSelectedNumbers.BackColor = Color.MediumSeaGreen
            gNumberOfTimesResultsNumberFlashed = 0
            TimerFlashNewNumberSelection.Stop()
            Exit Sub
        End If
    End Sub

    Private Sub pctBoxPointer_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Clicking the suggested numbers saves them as a new keeper row. Each check below either
    ''' rejects the row with a message or moves it closer to being written to the keepers file.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDisplayUsersSelectedNumbers.Click

        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        TimerFlashNewNumberSelection.Stop()
        gNumberOfTimesResultsNumberFlashed = 0

        ' The keeper file names "TEST" and "TEST1" are refused whatever their case.
        If UCase(cboListOfKeepers.Text) = "TEST" OrElse UCase(cboListOfKeepers.Text) = "TEST1" Then
            TestFileMessage = "You may not add numbers to the TEST file."
            MsgBox(TestFileMessage, MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If

        ' The row is saved only while both cboFindMatchingBalls and cboNoNumbers still show
        ' "Select". Even then, at least one of the average, top-balls or cbo6 selectors must have
        ' been used, or the click does nothing.
        If cboFindMatchingBalls.Text = "Select" Then
            If cboNoNumbers.Text = "Select" Then
                If cboNumDrawToAverage.Text = "0" Then
                    If cboTopBalls.Text = "Select" Then
                        If cbo6.Text = "0" Then
                            Exit Sub
                        End If
                    End If
                End If

                ' A keeper file must be selected. Choosing Yes only opens the new-file form; the
                ' current row is not saved and must be clicked again.
                If cboListOfKeepers.SelectedIndex = -1 Then
                    Select Case MsgBox("You must select (or) create a Keepers file before adding numbers." & vbNewLine & vbNewLine & "Would you like to create a NEW Keepers file?", MsgBoxStyle.SystemModal + MsgBoxStyle.YesNo + MsgBoxStyle.Information, "The Lottery Picker 2007")
                        Case MsgBoxResult.Yes
                            Call LoadFormfrmNewKeeperFile()
                            Exit Sub
                        Case MsgBoxResult.No
                            Exit Sub
                    End Select
                End If

                Dim Numbers() As String, i As Integer
                Dim strBoxOfNumbers As String = lblDisplayUsersSelectedNumbers.Text
                Dim intLen As Integer = Len(strBoxOfNumbers)
                ' Exactly five commas means six numbers. Anything else is rejected, and the flash
                ' timer restarts so the label goes back to flashing.
                If NumberOfCommasFound(intLen, strBoxOfNumbers) <> 5 Then '// make suure contains 5 commas, 6 numbers
                    If strBoxOfNumbers <> Nothing And lstShowSelected.SelectedIndex <> -1 Then
                        lstShowSelected.SetSelected(lstShowSelected.SelectedIndex, False)
                    End If
                    MsgBox("That is not a valid number!" & vbNewLine & vbNewLine & "Please click directly in the number...", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                    TimerFlashNewNumberSelection.Start()
                    Exit Sub
                End If

                ' The separators are switched to spaces so the row can be split into six parts and
                ' checked for zeros.
                ReplaceCommasWithSpaces(strBoxOfNumbers)

                Numbers = Split(strBoxOfNumbers, " ")
                For i = 0 To 5
                    ' Val turns an empty or non-numeric part into 0, so blanks are rejected here
                    ' along with real zeros.
                    If Val(Numbers(i)) = 0 Then
                        MsgBox("No Zero numbers allowed in the Keepers Box", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                        Exit Sub
                    End If
                Next   '// Exit if blank row

                ' The duplicate-row check against the keepers list runs on the space-separated
                ' form, while the in-row duplicate check below needs commas. That is why the
                ' separator changes back and forth.
                If FoundMatchingRowInKeepersBox(strBoxOfNumbers) Then
                    MsgBox("That number has already been selected and will not be added.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                    Exit Sub
                End If

                ReplaceSpaceswithCommasInSingleRowOfNumbers(strBoxOfNumbers)


                If DuplicateNumbersInString(strBoxOfNumbers) Then
                    ' A row that repeats the same number within itself is refused, and the message
                    ' points the user to the help file.
                    MsgBox("The number you selected" & vbNewLine & strBoxOfNumbers & vbNewLine & "has DUPLICATE numbers in it " & _
                           "and will not be added to the Keeper list." & vbNewLine & vbNewLine & vbNewLine & "WARNING:" & vbNewLine & _
                           "When generating numbers using option #4, there is a chance you will generate DUPLICATE numbers within" & _
                           " the white balls." & vbNewLine & "Please see " & Chr(34) & "FAQ 22" & Chr(34) & " in the help file.", _
                           MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                    Exit Sub
                End If

                ' The row goes back to spaces before it is added, so keeper rows are stored in the
                ' space-separated form.
                ReplaceCommasWithSpaces(strBoxOfNumbers)
                lstKeepers.BeginUpdate()
                Add_A_space_after_each_5_rows(strBoxOfNumbers)
                lstKeepers.EndUpdate()

                ' The keeper count label is refreshed after the add, and the whole list is then
                ' written to the file.
                Dim intNumberOfKeepers As Integer = NumberOfRowsInKeeperBox()
                NumberOfKeepers.Text = intNumberOfKeepers & " Keepers"

                WriteKeepersToFile()

                lblShowNumberAdded.Text = "Number added: " & vbNewLine & strBoxOfNumbers
                lblShowNumberAdded.Visible = True         '// Display to user which # they just added
                ' Timer2 is started after the added number is shown; it handles what happens to
                ' that label next.
                Timer2.Enabled = True                     '// Start the timer to begin (or wait to start)task                   
                ' The newly added row is selected, which is the last item in the list.
                lstKeepers.SelectedIndex = lstKeepers.Items.Count - 1
            End If
        End If

    End Sub

    Private Sub lstShowSelected_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstShowSelected.SelectedIndexChanged
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call LoadFormRegisterReminder()
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Application.Exit below raises Closing again under Mono; the second pass lets the form close.
        If MainFormClosing = True Then Exit Sub
        ' MainFormClosing is set before anything else so other code can tell the main form is
        ' shutting down.
        MainFormClosing = True
        ' When the program is disabled, the form is hidden and the normal close is cancelled so
        ' the register reminder is shown. Application.Exit is still called afterward in both
        ' cases.
        If (ProgramDisabled) Then
            Me.Hide()
            e.Cancel = True
            Call LoadFormRegisterReminder()
        End If
        Application.Exit()
    End Sub

    Private Sub btnRandomNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRandomNumbers.Click
        '//if ProgramDisabled  = True - IsDatabaseUpToDate will call UnRegisteredUserInfo()
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        ' The random-numbers form opens only after the database check passes.
        LoadfrmRandomNumbers()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        ' The import form opens only after the database check passes.
        LoadImportFilesForm()
    End Sub


    Private Sub btnDateRangeGetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateRangeGetter.Click
        If ProgramDisabled = True Then
            Call UnRegisteredUserInfo()
            Exit Sub
        End If
        If IsDatabaseUpToDate(Me) = False Then Exit Sub

        ' gGeneratingNumberRange stays True while the range is validated and loaded. Every early
        ' exit below sets it back to False before leaving.
        gGeneratingNumberRange = True

        ' The checks run in a fixed order: both dates missing, start missing, end missing, start
        ' not a date, end not a date. Each failure focuses and selects the offending box.
        If txtDateStart.Text = "" And txtEndDate.Text = "" Then
            MsgBox("Start and End Dates are missing", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "The Lottery Picker 2007")
            txtDateStart.Focus()
            txtDateStart.SelectionStart = 0
            txtDateStart.SelectionLength = Len(txtDateStart.Text)
            gGeneratingNumberRange = False
            Exit Sub
        ElseIf txtDateStart.Text = "" Then
            MsgBox("Starting Date is missing", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "The Lottery Picker 2007")
            txtDateStart.Focus()
            txtDateStart.SelectionStart = 0
            txtDateStart.SelectionLength = Len(txtDateStart.Text)
            gGeneratingNumberRange = False
            Exit Sub
        ElseIf txtEndDate.Text = "" Then
            MsgBox("Ending Date is missing", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "The Lottery Picker 2007")
            txtEndDate.Focus()
            txtEndDate.SelectionStart = 0
            txtEndDate.SelectionLength = Len(txtEndDate.Text)
            gGeneratingNumberRange = False
            Exit Sub
        Else
            If IsDate(txtDateStart.Text) = False Then
                MsgBox("Starting Date is incorrect format", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "The Lottery Picker 2007")
                txtDateStart.Focus()
                txtDateStart.SelectionStart = 0
                txtDateStart.SelectionLength = Len(txtDateStart.Text)
                gGeneratingNumberRange = False
                Exit Sub
            End If
            If IsDate(txtEndDate.Text) = False Then
                MsgBox("Ending Date is incorrect format", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "The Lottery Picker 2007")
                txtEndDate.Focus()
                txtEndDate.SelectionStart = 0
                txtEndDate.SelectionLength = Len(txtEndDate.Text)
                gGeneratingNumberRange = False
                Exit Sub
            End If
        End If
        ' CDate uses the current culture, the same rules IsDate used above, so both texts are
        ' known to convert.
        gStartDateRange = CDate(txtDateStart.Text)
        gEndDateRange = CDate(txtEndDate.Text)
        ' An end date later than today is refused. A start date later than the end date is refused
        ' too, while equal start and end dates are allowed.
        If gEndDateRange > Today Then
            MsgBox("User ERROR..." & vbNewLine & "End Date is Past todays date. Please enter an earlier Ending date...", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "The Lottery Picker 2007")
            txtEndDate.Focus()
            txtEndDate.SelectionStart = 0
            txtEndDate.SelectionLength = Len(txtEndDate.Text)
            gGeneratingNumberRange = False
            Exit Sub
        End If
        If gStartDateRange > gEndDateRange Then
            MsgBox("User ERROR..." & vbNewLine & "Start Date is Past End Date. Please enter an earlier Starting date or a later Ending Date...", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "The Lottery Picker 2007")
            txtDateStart.Focus()
            txtDateStart.SelectionStart = 0
            txtDateStart.SelectionLength = Len(txtDateStart.Text)
            gGeneratingNumberRange = False
            Exit Sub
        End If

        ' The database is reloaded for the range first, and the number array is rebuilt from it
        ' afterward. The reverse order would leave the array holding the old range.
        Call ReLoadDatabaseUsingSpecifiedDates(Me, gStartDateRange, gEndDateRange)

        Call AddNumbersToArray()  '//Added 2.0.0.0017

        ' Marking a custom range as loaded and enabling Button4 lets the user reset back to the
        ' default range later.
        gModifiedNumberRangeCurrentlyLoaded = True
        Button4.Enabled = True
        ClearDateRangeBoxesOnMainForm(Me)    '//BY 2.0.1.0018-C
        gGeneratingNumberRange = False

    End Sub

    Private Sub txtEndDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndDate.TextChanged
    End Sub

    Private Sub txtDateStart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.TextChanged
    End Sub

    ''' <summary>
    ''' Reloads the drawing history either from the game's default start or from a start date saved
    ''' in the INI file, always up to today.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim strSavedStartDateLoadDB As String, blnLoadFullDatabase As Boolean, msg_Reset_Database As String

        blnLoadFullDatabase = False
        msg_Reset_Database = ""

        msg_Reset_Database = "There has been no custom changes in the currently loaded database..." & _
        vbNewLine & vbNewLine & "This reset will only reset the loaded database when it has been changed using the " & _
        "(Go) button on the main window." & vbNewLine & vbNewLine & "To change the Starting Date that the The Lottery Picker 2007 loads when you first startup, go to Settings, " & _
        "Lottery Settings, Database Loading Preferences." & vbNewLine & vbNewLine & "Action Canceled..."

        ' These four fixed start dates count as "no custom range loaded". When gMatrixChangeDate
        ' equals any of them, the reset is refused with an explanation.
        Select Case gMatrixChangeDate
            Case #11/5/1997#
                MsgBox(msg_Reset_Database, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                Exit Sub
            Case #8/31/2005#
                MsgBox(msg_Reset_Database, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                Exit Sub
            Case #9/6/1996#
                MsgBox(msg_Reset_Database, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                Exit Sub
            Case #6/24/2005#
                MsgBox(msg_Reset_Database, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                Exit Sub
        End Select

        ' An empty saved value means no start date was stored for this game, so the full history
        ' is loaded from the game's default start date.
        strSavedStartDateLoadDB = INIRead(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME)
        If strSavedStartDateLoadDB = "" Then
            blnLoadFullDatabase = True
            gModifiedNumberRangeCurrentlyLoaded = False
            If gGAME = "PB" Then
                gMatrixChangeDate = #11/5/1997#
            ElseIf gGAME = "MM" Then
                ' Only "PB" and "MM" set a default. Any other game code leaves gMatrixChangeDate
                ' unchanged.
                gMatrixChangeDate = #9/6/1996#
            End If

        Else
            blnLoadFullDatabase = False
            ' A saved start date counts as a custom range, so gModifiedNumberRangeCurrentlyLoaded
            ' stays True.
            gMatrixChangeDate = CDate(strSavedStartDateLoadDB)
            gModifiedNumberRangeCurrentlyLoaded = True  '2.0.1.0018-B
        End If

        gStartDateRange = gMatrixChangeDate
        gEndDateRange = Today

        ' The date boxes are cleared before the reload. The array is rebuilt after it, the same
        ' order as the Go button uses.
        Call ClearDateRangeBoxesOnMainForm(Me)  '2.0.1.0018-C
        Call ReLoadDatabaseUsingSpecifiedDates(Me, gStartDateRange, gEndDateRange)
        Call AddNumbersToArray()  '//Added 2.0.0.0017

        If blnLoadFullDatabase = True Then
            msg_Reset_Database = "FULL Database has been reloaded..."
        Else
            msg_Reset_Database = "Database has been reloaded from the starting date of " & gMatrixChangeDate & " that you had saved in Settings/Lottery Settings/Database Loading Preferences"
        End If


        ' Button4 is disabled after a reset until a new custom range is loaded.
        Button4.Enabled = False  '//Added 2.0.1.0018-B
        MsgBox(msg_Reset_Database, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Lottery Picker 2007")

    End Sub

    ''' <summary>
    ''' Clicking either date box only runs the database check. Its result leads to an early exit,
    ''' and the handler does nothing else.
    ''' </summary>
    Private Sub txtDateStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Click
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
    End Sub

    Private Sub txtEndDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndDate.Click
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
    End Sub

    Private Sub btnTotalTimesDrawnEachBall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotalTimesDrawnEachBall.Click
        '//if ProgramDisabled  = True - IsDatabaseUpToDate will call UnRegisteredUserInfo()
        If IsDatabaseUpToDate(Me) = False Then Exit Sub

        ' The statistics form opens only after the database check passes.
        Call LoadFormStats() 'Shows form on load

    End Sub


    ''' <summary>
    ''' This one-shot timer clears the date-range boxes once and then disables itself.
    ''' </summary>
    Private Sub TimerClearDateRangeBoxes_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerClearDateRangeBoxes.Tick
        Call ClearDateRangeBoxesOnMainForm(Me)  '2.0.1.0018-C
        TimerClearDateRangeBoxes.Enabled = False
    End Sub

    Private Sub lstKeepers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstKeepers.SelectedIndexChanged

    End Sub
End Class
