Imports System.Windows.Forms.DataFormats
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Function SwitchToPowerball()
        If mnuGamePB.Checked Then Exit Function
        ' Cleared first and set back to True further down only when the INI file holds a saved
        ' starting date for this game.
        gModifiedNumberRangeCurrentlyLoaded = False
        ' The label stays visible while the lists are rebuilt and is hidden again once the combo
        ' boxes are refilled.
        lblDisplayUsersSelectedNumbers.Show()
        ' GameInPlay and gMoneyBall hold display names; gGAME, set below, is the short code that
        ' the INI lookup and FillComboBox2's Select Case test.
        GameInPlay = "Powerball"
        gMoneyBall = "Powerball"
        mnuGamePB.Checked = True
        mnuGameMM.Checked = False
        mnuLotteryWWWDotPowerballDotCom.Text = "www.Powerball.com"
        ' Both range maximums come from registry settings kept separately per game, so each switch
        ' reloads them rather than keeping the other game's values.
        HighestPossibleLotteryNumber = GetSetting("The Lottery Picker", "Program Settings", "Max5 Lottery Numbers")
        HighestPossiblePowerBallNumber = GetSetting("The Lottery Picker", "Program Settings", "Max Powerball numbers")
        gGAME = "PB"
        gFileExtension = "win"
        ' Saving the game code to the registry makes the choice persist between runs.
        SaveSetting("The Lottery Picker", "Program Settings", "Game", gGAME)

        Dim PBImage As Bitmap
        ' The image file is loaded from ProgramPath, so it has to exist in the program folder when
        ' the game is switched.
        PBImage = New Bitmap(New MemoryStream(File.ReadAllBytes(ProgramPath & "\" & "PB.bmp")))
        PictureBox1.Image = PBImage
        Call GetStateFromRegistry()
        ' Mid starting at character 6 drops the first five characters of gCurrentState; for
        ' example "ABCDEOhio" is shown as "Ohio".
        Text = "The Lottery Picker 2007 - (" & Mid(gCurrentState, 6, Len(gCurrentState)) & ") - Press F2 to change State"

        ' The "d" format gives the short date pattern of the current culture, so the stored text
        ' follows the user's regional settings.
        gEndDateRange = Today.ToString("d") 'reset today's date - after new drawing(s) are added

        ' This end date is reset every time pick is clicked to End Date range new today's date.
        txtEndDate.Text = ""
        txtDateStart.Text = ""

        ' A non-empty value under the section "StartingDateToLoadDatabaseFrom", keyed by the game
        ' code, means drawings load from a saved date instead of the game's fixed start; the key
        ' is read twice, once to test and once to store.
        If INIRead(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME) <> "" Then
            gMatrixChangeDate = INIRead(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME)
            gStartDateRange = gMatrixChangeDate
            gModifiedNumberRangeCurrentlyLoaded = True 'used to format listbox
        Else
            ' With no saved date there is no matrix change date, and the start of the range falls
            ' back to a fixed date per game; gGAME was set to "PB" above, so the first branch is
            ' the one taken here.
            gMatrixChangeDate = Nothing
            gModifiedNumberRangeCurrentlyLoaded = False
            If gGAME = "PB" Then
                gStartDateRange = #11/5/1997# 'set listbox numbers to load from 11-05-1997 forward
            ElseIf gGAME = "MM" Then
                gStartDateRange = #9/6/1996# 'set listbox numbers to load from 09-06-1996 forward
            End If
        End If
        ' BeginUpdate stops both controls from repainting while they are cleared and refilled, and
        ' EndUpdate repaints them once at the end.
        lstAllNumbers.BeginUpdate()
        cboNumDrawToAverage.BeginUpdate()
        lstAllNumbers.Items.Clear()
        ' cboNumDrawToAverage has to be cleared here because FillComboBox6 adds to it without
        ' clearing it first; skipping this would leave duplicate entries.
        cboNumDrawToAverage.Items.Clear()
        ' While the main form is still loading the drawings list is left empty, and only the two
        ' controls are cleared.
        If MainFormLoading = False Then
            Call PopulateAllNumbersListBox()
        End If
        lstAllNumbers.EndUpdate()
        cboNumDrawToAverage.EndUpdate()

        ' FillComboBox6 fills its boxes from gTotalDrawingsLoaded, so it runs after the drawings
        ' list has been repopulated for the new game.
        Call FillComboBox2() 'get info to list all matching numbers
        Call FillComboBoxs(cboTopBalls) 'and this.
        Call FillComboBox6()

        ' Keeper files are listed again and the current keeper numbers reloaded so the keeper
        ' boxes match the new game; this is skipped during form load.
        If MainFormLoading = False Then
            cboListOfKeepers.Items.Clear()
            cboListOfKeepers.Text = ""
            lstKeepers.Items.Clear()
            GetAllKeeperFilesAndDisplayIntoComboBox()
            GetKeepersFromFile()
        End If
        lblDisplayUsersSelectedNumbers.Hide()

        ' Three blank rows push the notice down in the results box before the game name is shown.
        If MainFormLoading = False Then
            lstShowSelected.Items.Clear()
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("Changed to Game")
            lstShowSelected.Items.Add(GameInPlay)
        End If

        'Now fix ranges and clear the numbers from the on screen comboboxs.
        Call ResetAllComboBoxesOnMainForm(Me)
        If MainFormLoading = False Then
            ' Outside form load, starting Timer2 goes with showing the notice label; both are set
            ' together.
            Timer2.Enabled = True
            lblDeleteNumberMessage.Text = "Changed to Powerball"


            lblDeleteNumberMessage.Visible = True
        End If

    End Function

    ''' <summary>
    ''' Does the same steps as the PB switch, in almost the same order, but with the MM settings
    ''' keys, image, bonus-ball name and the "mmb" file extension. The checked menu item is the
    ''' guard that makes a repeated click do nothing. Here the selection label is hidden before the
    ''' keeper lists are reloaded.
    ''' </summary>
    Function SwitchToMegaMillions()
        If mnuGameMM.Checked Then Exit Function
        gModifiedNumberRangeCurrentlyLoaded = False
        lblDisplayUsersSelectedNumbers.Show()
        GameInPlay = "Mega Millions"
        gMoneyBall = "Mega Ball"
        mnuGamePB.Checked = False
        mnuGameMM.Checked = True
        mnuLotteryWWWDotPowerballDotCom.Text = "www.MegaMillions.com"
        ' Uses the MM-specific registry keys, so the two games keep independent number ranges.
        HighestPossibleLotteryNumber = GetSetting("The Lottery Picker", "Program Settings", "Max5 Lottery NumbersMM")
        HighestPossiblePowerBallNumber = GetSetting("The Lottery Picker", "Program Settings", "Max MegaBall numbers")
        gGAME = "MM"
        gFileExtension = "mmb"
        SaveSetting("The Lottery Picker", "Program Settings", "Game", gGAME)

        Dim MMImage As Bitmap
        MMImage = New Bitmap(New MemoryStream(File.ReadAllBytes(ProgramPath & "\" & "MM.bmp")))
        PictureBox1.Image = MMImage
        Call GetStateFromRegistry()
        Text = "The Lottery Picker 2007 - (" & Mid(gCurrentState, 6, Len(gCurrentState)) & ") - Press F2 to change State"

        gEndDateRange = Today.ToString("d") 'reset today's date - after new drawing(s) are added

        ' This end date is reset every time pick is clicked to End Date range new today's date.
        txtEndDate.Text = ""
        txtDateStart.Text = ""

        ' The same INI section is read, but under the key "MM", so each game keeps its own saved
        ' starting date.
        If INIRead(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME) <> "" Then
            gMatrixChangeDate = INIRead(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME)
            gStartDateRange = gMatrixChangeDate
            gModifiedNumberRangeCurrentlyLoaded = True 'used to format listbox
        Else
            gMatrixChangeDate = Nothing
            gModifiedNumberRangeCurrentlyLoaded = False
            ' gGAME is "MM" at this point, so only the second branch can assign the default start
            ' date.
            If gGAME = "PB" Then
                gStartDateRange = #11/5/1997# 'set listbox numbers to load from 11-05-1997 forward
            ElseIf gGAME = "MM" Then
                gStartDateRange = #9/6/1996# 'set listbox numbers to load from 09-06-1996 forward
            End If
        End If
        lstAllNumbers.BeginUpdate()
        cboNumDrawToAverage.BeginUpdate()
        lstAllNumbers.Items.Clear()
        cboNumDrawToAverage.Items.Clear()
        ' As in the PB switch, the drawings list is only loaded when the form is not in its load
        ' phase.
        If MainFormLoading = False Then ' frmMain.Form_Load fix
            Call PopulateAllNumbersListBox()
        End If
        lstAllNumbers.EndUpdate()
        cboNumDrawToAverage.EndUpdate()

        Call FillComboBox2() 'get info to list all matching numbers
        Call FillComboBoxs(cboTopBalls) 'and this.
        Call FillComboBox6()

        lblDisplayUsersSelectedNumbers.Hide()

        If MainFormLoading = False Then 'frmMain.Form_Load fix
            cboListOfKeepers.Items.Clear()
            cboListOfKeepers.Text = ""
            lstKeepers.Items.Clear()
            GetAllKeeperFilesAndDisplayIntoComboBox()
            GetKeepersFromFile()
        End If

        If MainFormLoading = False Then
            lstShowSelected.Items.Clear()
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("Changed to Game")
            lstShowSelected.Items.Add(GameInPlay)
        End If

        'Now fix ranges and clear the numbers from the on screen comboboxs.
        Call ResetAllComboBoxesOnMainForm(Me)
        If MainFormLoading = False Then
            Timer2.Enabled = True
            ' Shows a notice in the same label, and Timer2 is started alongside it, as in the PB
            ' switch.
            lblDeleteNumberMessage.Text = "Changed Mega Millions"


            lblDeleteNumberMessage.Visible = True
        End If
    End Function

    ''' <summary>
    ''' sender is untyped, so the Cursor property is set late-bound and any control can be passed;
    ''' the help cursor appears only while ToolTip1 is active, which tells the user that hover help
    ''' is available.
    ''' </summary>
    Function ChangeHelpCursorForLables(ByVal sender)
        If ToolTip1.Active = False Then
            sender.Cursor = Cursors.Default
        Else
            sender.Cursor = Cursors.Help
        End If
    End Function

    ''' <summary>
    ''' Fills the column picker with five column entries plus a sixth named after the current game's
    ''' bonus ball; if gGAME is neither "PB" nor "MM", only the five columns are listed.
    ''' </summary>
    Function FillComboBox2()
        cboFindMatchingBalls.Items.Clear()
        cboFindMatchingBalls.Items.Add("Column 1")
        cboFindMatchingBalls.Items.Add("Column 2")
        cboFindMatchingBalls.Items.Add("Column 3")
        cboFindMatchingBalls.Items.Add("Column 4")
        cboFindMatchingBalls.Items.Add("Column 5")
        Select Case gGAME
            Case "PB"
                cboFindMatchingBalls.Items.Add("Powerball")
            Case "MM"
                cboFindMatchingBalls.Items.Add("Mega Ball")
        End Select

    End Function

    ''' <summary>
    ''' Adds the values 1 to gTotalDrawingsLoaded to both cbo6 and cboNumDrawToAverage; with zero or
    ''' fewer drawings the loop adds nothing. Only cbo6 is cleared here, so callers must clear
    ''' cboNumDrawToAverage first.
    ''' </summary>
    Function FillComboBox6()
        cbo6.Items.Clear()
        For i As Integer = 1 To gTotalDrawingsLoaded
            cbo6.Items.Add(i)
            cboNumDrawToAverage.Items.Add(i)
        Next
    End Function

    Function TooTips()
        ' 1000 / 10 gives 100 ms, so tooltips appear almost right away and reappear just as
        ' quickly when the pointer moves between controls.
        ToolTip1.InitialDelay = (1000 / 10)
        ToolTip1.ReshowDelay = (1000 / 10)
        ' 1005 * 1000 gives 1,005,000 ms as the requested display time.
        ToolTip1.AutoPopDelay = 1005 * 1000
        ' ShowAlways lets tooltips appear even when the form is not the active window.
        ToolTip1.ShowAlways = True

        ' Chr(13) + Chr(10) is a carriage return and line feed, which breaks the tooltip text into
        ' lines; a pair of them leaves a blank line.
        Dim ALLStr As String = "This window list every lottery drawing since the date at the bottom in order " + Chr(13) + Chr(10) + "according to date drawn.  You must enter new drawings each time " + Chr(13) + Chr(10) + "there is one using the RED P Icon in order to keep the database " + Chr(13) + Chr(10) + "up to date." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "You can click here to get an average set on numbers from each column " + Chr(13) + Chr(10) + "for as many drawings back as you like." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(lstAllNumbers, ALLStr)

        Dim btnAllMatchingStr = "Click this button to find out if the same lottery numbers have ever been drawn twice." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(btnAllMatching, btnAllMatchingStr)

        Dim btnTotalTimesDrawnEachBallstr = "Click this button to get even more Statistical Information and the ability to do complex analyzation on past drawn numbers." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(btnTotalTimesDrawnEachBall, btnTotalTimesDrawnEachBallstr)

        'Select how many drawings you want to average - must select one - default value some saved value.
        Dim Label5str = "Click here to get an average set on numbers from each column for as many" + Chr(13) + Chr(10) + "drawings back as you like.  This does the same thing as clicking in the window to the right." + Chr(13) + Chr(10) + "Except here you can see (count) the number of rows from which to calculate the average." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ' The label and its combo box share one text, so hovering over either one shows the same
        ' help; the pairs below follow the same pattern.
        ToolTip1.SetToolTip(Label5, Label5str)
        ToolTip1.SetToolTip(cboNumDrawToAverage, Label5str)

        Dim Label6str As String = "Click here to find balls drawn the most from the column you select." + Chr(13) + Chr(10) + "They will be listed in the order of balls drawn the most.  Use this" + Chr(13) + Chr(10) + "to find the HOT balls..." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(Label6, Label6str)
        ToolTip1.SetToolTip(cboFindMatchingBalls, Label6str)

        'find balls never drawn
        Dim Label7str As String = "Click here to find balls that have never been drawn before." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(Label7, Label7str)
        ToolTip1.SetToolTip(cboNoNumbers, Label7str)

        Dim Label8str As String = "Click here to get the program to make you a set of numbers to play" + Chr(13) + Chr(10) + "based on the (n) most drawn balls in each column. Replace the (n) with" + Chr(13) + Chr(10) + "the number in rank that you specify." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(Label8, Label8str)
        ToolTip1.SetToolTip(cboTopBalls, Label8str)

        Dim btnRandomNumbersStr As String = "This is by far one of the best feature of the program." + Chr(13) + Chr(10) + "This program will make random selections based on the frequency of times drawn that you can specify." + Chr(13) + Chr(10) + "For example:  lets say you want a set of random numbers based on the third (3rd) most drawn " + Chr(13) + Chr(10) + "numbers in each column.  You would select """ + "3rd" + """ as shown in help.  The program will generate a " + Chr(13) + Chr(10) + "set of random numbers based on your selection """ + "3rd" + """ up to the 1st (or) most drawn numbers " + Chr(13) + Chr(10) + "for each column and display a set of numbers for you to play similar to (F2) shown in the (FAQ) section in help. " + "" + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(btnRandomNumbers, btnRandomNumbersStr)

        Dim Label15str As String = "Selecting this option will calculate a set of numbers of the most drawn balls from for the" + Chr(13) + Chr(10) + "number of drawings back that you specify.  If in any column, there has not been a number" + Chr(13) + Chr(10) + "that has been drawn more than once, the output will be (0) zero for that column." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(Label15, Label15str)
        ToolTip1.SetToolTip(cbo6, Label15str)

        Dim ShowSelectedstr As String = "This is the OutPut or (Results) window.  This simply display the " + Chr(13) + Chr(10) + "numbers that you may be interested in playing based on statistical " + Chr(13) + Chr(10) + "information generated by the program.  When you see a row of numbers listed here, " + Chr(13) + Chr(10) + "Click this number to add it to your Keeper list below." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(lstShowSelected, ShowSelectedstr)

        Dim lstListOfKeepersStr As String = "Select or create a new Keeper File to use.  Then add numbers by " + Chr(13) + Chr(10) + "clicking the box above or, add your own numbers by selecting " + Chr(13) + Chr(10) + "Magnet Icon on the toolBar.  After you have all your numbers " + Chr(13) + Chr(10) + "selected, you may print them onto a play slip or compare them " + Chr(13) + Chr(10) + "to previously drawn numbers to check your winnings." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(cboListOfKeepers, lstListOfKeepersStr)

        Dim lstKeepersStr As String = "This is called your Keepers Box.  This is your selected Numbers " + Chr(13) + Chr(10) + "you have saved to play.  If you Right Click on this window you " + Chr(13) + Chr(10) + "will see a menu that has many things you can do with these numbers " + Chr(13) + Chr(10) + "Or, you can use the toolBar or the MenuBar to make the selections. " + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "You may also save many different Keeper files.  For instance, You " + Chr(13) + Chr(10) + "may want to keep up with some of your family members numbers to check " + Chr(13) + Chr(10) + "for them.  If you select the box just above,  you can select " + Chr(13) + Chr(10) + "the different files you have created.  Once selected, you can " + Chr(13) + Chr(10) + "print the lottery play slips, or check your winnings against the " + Chr(13) + Chr(10) + "previously drawn numbers." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click the help menu."
        ToolTip1.SetToolTip(lstKeepers, lstKeepersStr)

        Dim lblr4dbeforeexitStr = "Click here to read FAQ/Help information for ""The Lottery Picker 2007.""" + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "For more information, click help."
        ToolTip1.SetToolTip(LinkLabel2, lblr4dbeforeexitStr)

        Dim LinkLabel3donotShowStr = "If you find this program useful, please registry it." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "See Help for more information on the benefits of registration..."
        ToolTip1.SetToolTip(LinkLabel3, LinkLabel3donotShowStr)

        Dim Listofnumbersselectedtoplay As String = "This is how many numbers you have saved in your Keepers Box above."
        ' These items take their text through their own ToolTipText property rather than through
        ' ToolTip1.
        NumberOfKeepers.ToolTipText = Listofnumbersselectedtoplay

        Dim Selectedrowsback As String = "You have selected this many rows back, from which to get an average set of numbers"
        SelectedRows.ToolTipText = Selectedrowsback

        Dim TotalrowsLoadedms As String = "This is the Total number of Drawings listed in the right box."
        TotalRows.ToolTipText = TotalrowsLoadedms

        ' The date is captured when TooTips runs, so the tooltip keeps that day's date until
        ' TooTips is called again.
        Dim TodaysDateTooTip As String = "Today is: " + Today.ToLongDateString()
        DisplayDate.ToolTipText = TodaysDateTooTip

    End Function

    Function ToggleToolTips()
        ' Tooltips are turned on only when the stored preference is exactly "Yes"; any other
        ' value, including a missing one, turns them off.
        If GetSetting("The Lottery Picker", "Preferences", "ToolTip") = "Yes" Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
    End Function

    Public Sub LoadFormCheckUpdates()
        ' The dialog gets the main form through its constructor, is shown modally and is disposed
        ' once it closes; the Refresh then repaints the main form.
        Dim FUP As New frmUpdateProgress(Me)
        FUP.ShowDialog()
        FUP.Dispose()
        Me.Refresh()
    End Sub

    Function LoadFormAutoAddNewDawings()
        ' The dialog is held in the FUD field rather than in a local variable, so other code can
        ' reach it while it is open.
        FUD = New frmLiveDrawingsUpdater(Me)
        FUD.ShowDialog()
        ' From here to the end of the function, errors are ignored, so a failure in Dispose or
        ' Refresh does not reach the caller.
        On Error Resume Next
        FUD.Dispose()
        Me.Refresh()
    End Function

    Function LoadformSplash()
        FS.Show()
    End Function
    Function CloseFormSplash()
        ' The splash is closed through TimerSplashClose; this call only starts that timer.
        TimerSplashClose.Enabled = True
    End Function

    Function LoadFormAbout()
        FA = New frmAbout
        ' The flag and TOpen are set before ShowDialog because ShowDialog blocks until the dialog
        ' closes, while timer ticks still run during the modal loop; each dialog launcher below
        ' sets its own flag in the same way.
        UsingTimer_TOpen_ForFormAbout = True
        TOpen.Enabled = True
        FA.ShowDialog()
        On Error Resume Next
        FA.Dispose()
        Me.Refresh()
    End Function

    Function LoadFormRegister()
        FR = New frmRegister(Me)
        UsingTimer_TOpen_ForFormRegister = True
        TOpen.Enabled = True
        FR.ShowDialog()
        On Error Resume Next
        FR.Dispose()
        Me.Refresh()
    End Function

    Function LoadFormSettings()
        ' Like the other launchers, this one shows the settings dialog modally after setting its
        ' flag and starting TOpen.
        FST = New frmSettings(Me)
        UsingTimer_TOpen_ForFormSettings = True
        TOpen.Enabled = True
        FST.ShowDialog()
        On Error Resume Next
        Me.Refresh()
    End Function

    'This form is used in the main lsitbox and also to find the numbers selected by the cbotopballs and cboFindMatching...
    Function LoadFormMatchingNumbers(ByVal WhatCalled)

        ' The flag is set for both paths below; a WhatCalled value other than "NewNumbers" or
        ' "Click" only copies the keepers and sets this flag.
        UsingTimer_TOpen_ForFormMatchingNumbers = True

        ' AllLoadedKeepers is resized to the number of keeper files and filled with the combo box
        ' entries; with no entries ReDim gets an upper bound of -1 and the array is empty.
        ReDim AllLoadedKeepers(cboListOfKeepers.Items.Count - 1)
        Dim i As Integer
        For i = 0 To cboListOfKeepers.Items.Count - 1
            AllLoadedKeepers(i) = cboListOfKeepers.Items.Item(i)
        Next

        Dim I2 As Integer
        Dim StrSelectedDrawingDate As String

        ' The "NewNumbers" path fills the dialog with every drawing date but leaves the first date
        ' selected without a prompt, because there is no selected drawing to check against.
        If WhatCalled = "NewNumbers" Then 'This is a call after keepers numbers have been entered so there is no selected drawing date
            FM = New frmMatchingNumbers(Me)
            'get data for the form

            FM.cboDateToCheck.Items.Clear()
            FM.rtb3.Text = ""

            FM.lblWin.Visible = False
            FM.lblDollar1.Visible = False
            FM.lblDollar2.Visible = False

            FM.cboDateToCheck.BeginUpdate()
            ' Each row of AllNumbers has its column 7 formatted as a long date, so the date list
            ' follows the row order of AllNumbers.
            For I2 = 0 To AllNumbers.GetUpperBound(0)
                StrSelectedDrawingDate = Strings.Format(AllNumbers(I2, 7), "long date")
                FM.cboDateToCheck.Items.Add(StrSelectedDrawingDate)
            Next
            FM.cboDateToCheck.EndUpdate()

            'sets to first date and displays numbers drawn (ball order ready for easy print)
            FM.lblPowerPlay.Text = "x" & AllNumbers(0, 6)
            FM.cboDateToCheck.SelectedIndex = 0

            Cursor = Cursors.Default

            TOpen.Enabled = True
            FM.ShowDialog()
            On Error Resume Next
            FM.Dispose()
            Me.Refresh()
            Exit Function
        End If

        ' The "Click" path shows a wait cursor while the dialog is built, then overwrites the date
        ' box text with a prompt.
        If WhatCalled = "Click" Then 'Click button from the main form was pressed or you selected a low frequency number combination to figure out what numbers to play.
            Cursor = Cursors.WaitCursor

            FM = New frmMatchingNumbers(Me)
            'get data for the form

            FM.cboDateToCheck.Items.Clear()
            FM.rtb3.Text = ""

            FM.lblWin.Visible = False
            FM.lblDollar1.Visible = False
            FM.lblDollar2.Visible = False

            FM.lblPowerPlay.Text = "x" & AllNumbers(0, 6)
            For I2 = 0 To AllNumbers.GetUpperBound(0)
                StrSelectedDrawingDate = Strings.Format(AllNumbers(I2, 7), "long date")
                FM.cboDateToCheck.Items.Add(StrSelectedDrawingDate)
            Next
            'sets to first date and displays numbers drawn (ball order ready for easy print)
            FM.cboDateToCheck.SelectedIndex = 0
            Dim strTextToSelect = "Select Date to Check"
            ' The prompt replaces the text of the first date, which was selected one line earlier.
            FM.cboDateToCheck.Text = strTextToSelect
            If FM.cboDateToCheck.Focus = False Then
                FM.cboDateToCheck.Focus()
            End If
            ' Selecting the whole prompt means that typing in the box replaces it at once.
            FM.cboDateToCheck.Select(0, Len(strTextToSelect))
            ' CallingFromMainForm is set only on this path, before the dialog opens.
            CallingFromMainForm = True

            Cursor = Cursors.Default

            TOpen.Enabled = True
            FM.ShowDialog()
            On Error Resume Next
            FM.Dispose()
            Me.Refresh()
        End If

    End Function

    Function LoadfrmAddKeeperNumbers()
        ' Adding numbers requires a current keeper file; without one a message is shown and no
        ' dialog opens.
        If gKeeperFile = "" Then
            MsgBox("You must make a file before you can add numbers.  Click the Filing Cabinet Icon to make a File.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Function
        End If

        ' UCase makes the check case-insensitive, so "test", "Test" and "TEST" all block adding
        ' numbers.
        If UCase(cboListOfKeepers.SelectedItem) = "TEST" Then
            MsgBox("Can not add numbers to the test file (TEST)!", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Function
        End If

        ' The main form's combo boxes are reset before the dialog opens.
        ResetAllComboBoxesOnMainForm(Me)
        UsingTimer_TOpen_ForFormAddKeeper = True
        FK = New frmAddKeeperNumbers(Me)
        TOpen.Enabled = True
        FK.ShowDialog()
        On Error Resume Next
        FK.Dispose()
        Me.Refresh()
    End Function

    Function LoadfrmAdd_All_Files()
        ResetAllComboBoxesOnMainForm(Me)

        ' When AutoLaunchBrowser is set, the game web page is opened by calling the menu item's
        ' click handler directly before the dialog is shown.
        If AutoLaunchBrowser = True Then
            Dim e As System.EventArgs
            Dim ss As Object
            mnuLotteryWWWDotPowerballDotCom_Click(ss, e)
        End If
        ' The main form is minimized while the add-drawings dialog is shown.
        Me.WindowState = FormWindowState.Minimized
        FA_A_F = New frmAdd_All_Files(Me)
        UsingTimer_TOpen_ForFormAddNewDrawing = True
        TOpen.Enabled = True
        FA_A_F.ShowDialog()
        On Error Resume Next
        FA_A_F.Dispose()
        Me.Refresh()
    End Function

    Function LoadFormPrint()

        ' Printing requires a current keeper file; without one a message is shown and no dialog
        ' opens.
        If gKeeperFile = "" Then
            MsgBox("You must make a file and add numbers before you can Print.  Click the Filing Cabinet Icon to make a File.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Function
        End If
        UsingTimer_TOpen_ForFormPrint = True
        FP = New frmPrint(Me)
        TOpen.Enabled = True
        FP.ShowDialog()
        On Error Resume Next
        FP.Dispose()
        Me.Refresh()
    End Function

    Function LoadFormfrmNewKeeperFile()
        FAK = New frmNewKeeperFile(Me)
        UsingTimer_TOpen_ForFormNewFile = True
        TOpen.Enabled = True
        FAK.ShowDialog()
        On Error Resume Next
        FAK.Dispose()
        Me.Refresh()
    End Function
    Function LoadFormRegisterReminder()
        FRR = New frmRegisterReminder(Me)
        FRR.ShowDialog()
        On Error Resume Next
        FRR.Dispose()
        Me.Refresh()
    End Function

    Function SetFormBackgroundTranspatent()
        Dim bm_off As System.Drawing.Bitmap
        ' The file name is a relative path, so the image is loaded from the current working
        ' directory, not from ProgramPath.
        bm_off = System.Drawing.Bitmap.FromFile("frmMain background.bmp")
        ' The color of the pixel at (560, 20) is made transparent in the bitmap, and the same
        ' pixel's color is then used as the form's TransparencyKey, so areas of that color show
        ' through the form.
        bm_off.MakeTransparent(bm_off.GetPixel(560, 20))
        Me.BackgroundImage = bm_off
        Me.TransparencyKey = bm_off.GetPixel(560, 20)
    End Function

    Function SetFrmMainTopMost()
        ' The form stays on top only when the stored value is exactly "True"; any other value
        ' turns that off.
        If GetSetting("The Lottery Picker", "Program Settings", "MainFormOnTop") = "True" Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Function

    ''' <summary>
    ''' The result goes back through the ByRef argument, and the function returns nothing. It keeps
    ''' characters 1 to 14, drops character 15, takes up to 17 characters from 16 onward and joins
    ''' them with " + ". For example "01 02 03 04 05-06" becomes "01 02 03 04 05 + 06".
    ''' </summary>
    Function FormatForDisplayInMatchingDialogForm(ByRef StringToFormat)
        Dim LeftStr As String
        Dim RightStr As String
        LeftStr = Mid(StringToFormat, 1, 14)
        RightStr = Mid(StringToFormat, 16, 17)
        StringToFormat = LeftStr & " + " & RightStr
    End Function

    Function DisplayWelcomeMessageInListBox()
        ' The results box is cleared first, so the welcome text replaces whatever was shown
        ' before.
        lstShowSelected.Items.Clear()
        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("Welcome To:")
        lstShowSelected.Items.Add("The Lottery Picker")
        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("Click help or hold")
        lstShowSelected.Items.Add("your mouse over")
        lstShowSelected.Items.Add("things to learn")
        lstShowSelected.Items.Add("more about it.")
        lstShowSelected.Items.Add("")
    End Function

    Function LoadfrmRandomNumbers()
        ' Like the other launchers, this one sets its flag and starts TOpen before the modal
        ' dialog opens.
        UsingTimer_TOpen_ForFormRandomNumbers = True
        FRN = New frmRandomNumbers(Me)
        TOpen.Enabled = True
        FRN.ShowDialog()
        On Error Resume Next
        FRN.Dispose()
        Me.Refresh()
    End Function

    Function LoadImportFilesForm()
        ' The import dialog uses the same flag-and-TOpen sequence before its modal ShowDialog.
        UsingTimer_TOpen_ForFormImportExport = True
        FrmImport = New frmImportFiles(Me)
        TOpen.Enabled = True
        FrmImport.ShowDialog()
        On Error Resume Next
        FrmImport.Dispose()
        Me.Refresh()
    End Function

    Function LoadFormStats()
        ' The statistics dialog follows the same sequence and is disposed after it closes.
        UsingTimer_TOpen_ForFormStats = True
        FormStats = New frmStats(Me)
        TOpen.Enabled = True
        FormStats.ShowDialog()
        On Error Resume Next
        FormStats.Dispose()
        Me.Refresh()
    End Function


    'Function to rearrange powerPlay numbers - My bad on getting them from the net. So I went thru the printer files and put them back into the AllNumbers.txt file.
    Function FOR_TESTING_ReArrangeAllNumbersFile()
        Dim i As Integer
        ' pp.txt is opened relative to the working directory, and only its first line is read.
        Dim AllNumbersFileReader As New StreamReader("pp.txt")
        Dim strAllNumbers_LineRead As String = AllNumbersFileReader.ReadLine() 'get first line - whole file as one long string.
        Dim iTotalLength As Integer = strAllNumbers_LineRead.Length 'get the length of string
        ' Character i + 1 of the line goes into column 6 of row i. Past the end of the line Mid
        ' returns an empty string, which compares equal to Nothing, so those rows get "0". For
        ' example the line "23" with four rows gives "2", "3", "0", "0".
        For i = 0 To AllNumbers.GetUpperBound(0)
            If Mid(strAllNumbers_LineRead, i + 1, 1) <> Nothing Then
                AllNumbers(i, 6) = Mid(strAllNumbers_LineRead, i + 1, 1)
            Else
                AllNumbers(i, 6) = "0"
            End If
        Next
        ' The updated AllNumbers is saved before the reader is closed.
        SaveFile()

        AllNumbersFileReader.Close()
    End Function

End Class
