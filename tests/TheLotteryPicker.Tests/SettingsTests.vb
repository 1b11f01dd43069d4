' Tests the settings form of a started program against what it stores and what the program reads
' back. OpenSettings makes a fresh install for a game, starts the program and opens the form from
' the Settings menu. Each control is then worked on the program's thread through Click, TypeKeys
' or Run. Results are read from the registry settings (Setting), from PrintSet.ini (Ini) or from
' the program's shared variables. Any action that raises a message box is posted, so that
' AnswerMessage can answer the box while the test goes on.
Imports System.Reflection

''' <summary>
''' Settings (Settings menu): what each control saves, where, and what the program reads back.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' PrintSet.ini in the fresh install folder, which holds the printer offsets per state and the
    ''' database start date per game.
    ''' </summary>
    Private ReadOnly IniFile As String = Path.Combine(ProgramDriver.ProgramFolder, "PrintSet.ini")

    ''' <summary>
    ''' Program is returned ByRef so the caller's Using block owns the started driver and disposes
    ''' it. The game is stored before the start so that the program and the form open for that game.
    ''' </summary>
    Private Shared Function OpenSettings(ByVal Game As String, ByRef Program As ProgramDriver) As frmSettings
        ProgramDriver.FreshInstall()
        ProgramDriver.Setting("Program Settings", "Game", Game)
        ProgramDriver.WriteHistory(Game)
        Program = ProgramDriver.Start()
        Dim Main = Program.MainForm
        Program.Post(Sub() Main.MenuSettingsSettings.PerformClick())
        Return Program.WaitForForm(Of frmSettings)()
    End Function

    ''' <summary>
    ''' Clicks a check box or button as the mouse does, on the program's thread.
    ''' </summary>
    Private Shared Sub Click(ByVal Program As ProgramDriver, ByVal Target As Control)
        ' Control.OnClick is protected, so it is reached through reflection; this works for check
        ' boxes too, which have no PerformClick. The click is posted so a message box cannot block
        ' the test, and the Run of DoEvents queued behind it returns only after the click has been
        ' handled.
        Program.Post(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {EventArgs.Empty}))
        Program.Run(Sub() Application.DoEvents())
    End Sub

    Private Shared Function Setting(ByVal Section As String, ByVal Key As String) As String
        ' Reads the program's own registry section with "" as the default, so a key that was never
        ' written compares equal to "".
        Return GetSetting("The Lottery Picker", Section, Key, "")
    End Function

    Private Function Ini(ByVal Section As String, ByVal Key As String) As String
        ' Reads one key of one section from PrintSet.ini for the current install.
        Return INIRead(IniFile, Section, Key)
    End Function

    Private Shared Sub TypeKeys(ByVal Program As ProgramDriver, ByVal Settings As frmSettings, ByVal Word As String)
        For Each Letter As Char In Word
            ' Each character code is cast straight to Keys. Capital letters keep their key value
            ' this way ('O' is 79, which is Keys.O), so the words typed must be upper case.
            Program.Run(Sub() ProgramDriver.Handler(Settings, "TabControl1_KeyDown", New KeyEventArgs(CType(AscW(Letter), Keys))))
        Next
    End Sub

    <Fact>
    Public Sub ProgramChoicesAreSavedAndReadBackAtTheNextStart()
        Dim Program As ProgramDriver = Nothing
        Dim Settings = OpenSettings("PB", Program)
        Using Program
            For Each Box In {Settings.chkToolTip, Settings.chkKeepOnTop, Settings.ChkAutolaunch, Settings.chkUpdates, Settings.chkPBNewDrawingsUpdate, Settings.chkMMNewDrawingsUpdate}
                ' On a fresh install every box here starts unchecked, so a single click turns it
                ' on, as the "Yes" and "True" values read back below show.
                Click(Program, Box)
            Next
            Assert.Equal("Yes", Setting("Preferences", "ToolTip"))
            Assert.Equal("True", Setting("Program Settings", "MainFormOnTop"))
            Assert.True(Program.Run(Function() Program.MainForm.TopMost))
            Assert.Equal("True", Setting("Program Settings", "AutoLaunchBrowser"))
            Assert.Equal("True", Setting("Preferences", "AutoCheckUpdates"))
            Assert.Equal("True", Setting("Preferences", "AutoGetPBDrawings"))
            Assert.Equal("True", Setting("Preferences", "AutoGetMMDrawings"))
            ' Off again, so that the next start neither downloads nor checks for updates.
            For Each Box In {Settings.chkUpdates, Settings.chkPBNewDrawingsUpdate, Settings.chkMMNewDrawingsUpdate}
                Click(Program, Box)
                Assert.False(Program.Run(Function() Box.Checked))
            Next
            Assert.Equal("False", Setting("Preferences", "AutoGetMMDrawings"))

            ' The box is set through Checked rather than clicked. Doing so leaves the default
            ' download address equal to the download address for Powerball drawings.
            Program.Run(Sub() Settings.chkUsePowerfallURLToGetDrawings.Checked = True)
            Assert.Equal(gPB_Drawings_URL_OnBraraVioDotCom, gDefaultAutoNumberDownloadURL)

            ' The lottery address: an empty one is refused.
            Click(Program, Settings.btnSaveURL)
            Program.Run(Sub() Settings.txtURL.Text = "")
            Click(Program, Settings.btnSaveURL)
            Assert.Equal("Please enter the URL of the Lottery web site.", Program.AnswerMessage())
            Program.Run(Sub() Settings.txtURL.Text = "http://lotto.example/powerball")
            Click(Program, Settings.btnSaveURL)
            Assert.Equal("Edit URL", Program.Run(Function() Settings.btnSaveURL.Text))

            Click(Program, Settings.btnHelpTab1)
            Program.WaitForBrowser("Pages_Settings/Settings_Home.htm")
            Click(Program, Settings.btnClose)
            Program.WaitUntil(Function() Settings.IsDisposed OrElse Not Settings.Visible, "the settings to close")
        End Using

        Using Again = ProgramDriver.Start()
            ' The second start reads back the saved choices: browser auto-launch, the address,
            ' topmost, active tooltips, and Powerball auto-download off because it was unchecked
            ' again.
            Assert.True(AutoLaunchBrowser)
            Assert.Equal("http://lotto.example/powerball", DefaultURL)
            Assert.True(Again.Run(Function() Again.MainForm.TopMost))
            Assert.True(Again.Run(Function() Again.MainForm.ToolTip1.Active))
            Assert.False(gAutoGetPBDrawings)
        End Using
    End Sub

    <Fact>
    Public Sub TheMaximumNumbersAndTheDatabaseStartAreCheckedAndSaved()
        Dim Program As ProgramDriver = Nothing
        Dim Settings = OpenSettings("PB", Program)
        Using Program
            Program.Run(Sub() Settings.TabControl1.SelectedTab = Settings.TabLotterySettings)
            ' Edit unlocks the fields. "5a" is refused as holding a non-digit and 39 as too low,
            ' and Cancel then restores the stored 55.
            Click(Program, Settings.btnEdit)
            Program.Run(Sub() Settings.txtMaxi5LotteryNumbers.Text = "5a")
            Click(Program, Settings.btnSave)
            Assert.Equal("ERROR! Only Numbers 0 - 9 accepted", Program.AnswerMessage())
            Program.Run(Sub() Settings.txtMaxi5LotteryNumbers.Text = "39")
            Click(Program, Settings.btnSave)
            Assert.Equal("Number entered is to low..", Program.AnswerMessage())
            Click(Program, Settings.btnCancelSettings)
            Assert.Equal("55", Program.Run(Function() Settings.txtMaxi5LotteryNumbers.Text))

            Click(Program, Settings.btnEdit)
            Program.Run(Sub()
                            Settings.txtMaxi5LotteryNumbers.Text = "59"
                            Settings.txtMaxPowerball.Text = "39"
                        End Sub)
            Click(Program, Settings.btnSave)
            ' Saving asks for confirmation, which is answered Yes. Only after that are both
            ' maximums written.
            Assert.StartsWith("Are you sure", Program.AnswerMessage("Yes"))
            Assert.Equal("New Values Saved!", Program.AnswerMessage())
            Assert.Equal("59", Setting("Program Settings", "Max5 Lottery Numbers"))
            Assert.Equal("39", Setting("Program Settings", "Max Powerball numbers"))

            ' Loading the history from the matrix change, then from a date of the user's.
            Dim Before As String = Program.Run(Function() Settings.optLoadPartialDatabase.Checked & " " & ProgramDriver.Field(Of Boolean)(Settings, "SettingsFormLoading") & " " & Ini("StartingDateToLoadDatabaseFrom", "PB"))
            Program.Run(Sub() Settings.optLoadPartialDatabase.Checked = True)
            ' Choosing a partial load stores the matrix-change date, formatted as a short date in
            ' the current culture.
            Assert.True(New Date(2005, 8, 31).ToString("d") = Ini("StartingDateToLoadDatabaseFrom", "PB"), Before)
            Click(Program, Settings.btnEditDatabaseLoadDate)
            ' An impossible month and day is refused. A valid date is stored as typed, and the
            ' main list is reloaded so that its last row ends with that date in two-digit form.
            Program.Run(Sub() Settings.txtDateToSave.Text = "13/45/2020")
            Click(Program, Settings.btnEditDatabaseLoadDate)
            Assert.StartsWith("User ERROR 235556...", Program.AnswerMessage())
            Program.Run(Sub() Settings.txtDateToSave.Text = "1/6/2010")
            Click(Program, Settings.btnEditDatabaseLoadDate)
            Assert.Equal("1/6/2010", Ini("StartingDateToLoadDatabaseFrom", "PB"))
            Assert.EndsWith("01/06/2010", Program.Items(Program.MainForm.lstAllNumbers).Last())
            Program.Run(Sub() Settings.optLoadFullDatabase.Checked = True)
            ' Going back to a full load stores an empty date for the game.
            Assert.Equal("", Ini("StartingDateToLoadDatabaseFrom", "PB"))
        End Using
    End Sub

    <Fact>
    Public Sub MegaMillionsPayoutsAreCheckedAndSavedUnderTheirOwnKeys()
        Dim Program As ProgramDriver = Nothing
        Dim Settings = OpenSettings("MM", Program)
        Using Program
            ' TB is the form's array of payout boxes. The assertions below tie Boxes(0) to
            ' MegaBallPayment and Boxes(8) to FiveAndMegaBallPayment.
            Dim Boxes = ProgramDriver.Field(Of TextBox())(Settings, "TB")
            Program.Run(Sub() Settings.TabControl1.SelectedTab = Settings.TPagePayoffs)
            Click(Program, Settings.btnEditPayoffs)
            ' Both a non-digit and an empty box are refused, while commas are allowed, as in
            ' "20,000,000".
            For Each Bad In {"2x", ""}
                Program.Run(Sub() Boxes(0).Text = Bad)
                Click(Program, Settings.btnSavePayoffs)
                Assert.Equal("Only numbers 0 - 9 and commas can be entered as a payout.", Program.AnswerMessage())
            Next
            Program.Run(Sub()
                            Boxes(0).Text = "5"
                            Boxes(8).Text = "20,000,000"
                        End Sub)
            Click(Program, Settings.btnSavePayoffs)
            Assert.Equal("New Values Saved!", Program.AnswerMessage())
            Assert.Equal("5", Setting("Program Settings", "MegaBallPayment"))
            ' The Powerball key keeps "3", showing that a Mega Millions save writes only its own
            ' keys.
            Assert.Equal("3", Setting("Program Settings", "PowerballPayment"))
            ' The globals are cleared before they are reloaded, so the values asserted next can
            ' only have come from the stored settings.
            MegaBallPayment = "" : FiveAndMegaBallPayment = ""
            SetGlobalVariablesForDefaultMoneyPaymentsForLottery()
            Assert.Equal("5", MegaBallPayment)
            Assert.Equal("20,000,000", FiveAndMegaBallPayment)

            Click(Program, Settings.btnEditPayoffs)
            Program.Run(Sub() Boxes(0).Text = "7")
            ' Cancel restores the saved 5. Defaults puts back 2 and stores it at once, with no
            ' Save click.
            Click(Program, Settings.btnCancelPayoffs)
            Assert.Equal("5", Program.Run(Function() Boxes(0).Text))
            Click(Program, Settings.btnEditPayoffs)
            Click(Program, Settings.btnDefaults)
            Assert.Equal("2", Program.Run(Function() Boxes(0).Text))
            Assert.Equal("2", Setting("Program Settings", "MegaBallPayment"))
        End Using
    End Sub

    <Fact>
    Public Sub PrinterOffsetsOfTheStateAreCheckedSavedResetAndBackedUp()
        Dim Program As ProgramDriver = Nothing
        Dim Settings = OpenSettings("PB", Program)
        Using Program
            Program.Run(Sub() Settings.TabControl1.SelectedTab = Settings.TPagePrinterSettings)
            ' A fresh install shows MINNESOTA, and its offsets are stored under the INI section
            ' "MN".
            Assert.Equal("MINNESOTA", Program.Run(Function() Settings.lblStateForSettings.Text))
            Click(Program, Settings.btnWB_Alignment)
            ' A range, a value beyond 999 and an empty box are all refused. A valid -7 reaches
            ' both the INI file and gWB_H_Align as a Double.
            For Each Bad In {"1-2", "1000", ""}
                Program.Run(Sub() Settings.txtWB_H_Align.Text = Bad)
                Click(Program, Settings.btnWB_Alignment)
                Assert.Equal("Only a Positive or Negative Numeric values in the range of (-999 to +999)", Program.AnswerMessage())
            Next
            Program.Run(Sub() Settings.txtWB_H_Align.Text = "-7")
            Click(Program, Settings.btnWB_Alignment)
            Assert.Equal("-7", Ini("MN", "WB_H_Align"))
            Assert.Equal(-7.0, gWB_H_Align)

            ' One edit at a time; the refused button stays itself.
            Click(Program, Settings.btnSectionSpace)
            Click(Program, Settings.btnWB_BlockSize)
            Assert.Equal("Please save changes to other fields first.", Program.AnswerMessage())
            Assert.Equal("btnWB_BlockSize", Program.Run(Function() Settings.btnWB_BlockSize.Name))
            Program.Post(Sub() Settings.Close())
            Assert.Equal("You have one or more unsaved changes for the Printer Settings", Program.AnswerMessage())
            Program.Run(Sub() Settings.txtSectionSpace.Text = "150")
            Click(Program, Settings.btnSectionSpace)
            Assert.Equal(150.0, gSectionSpace)

            Click(Program, Settings.btntxtSlipNumbersAlign)
            Program.Run(Sub() Settings.txtSlipNumbers_H_Align.Text = "500")
            Click(Program, Settings.btntxtSlipNumbersAlign)
            Assert.Equal("500", Ini("SlipNumberAlign", "H_Align"))

            ' Back up, change, restore.
            Click(Program, Settings.Button2)
            Assert.Equal("There are no saved Printer settings to restore.", Program.AnswerMessage())
            Click(Program, Settings.btnSavePrinterSettings)
            Click(Program, Settings.btnPrintDefault)
            Assert.Equal("0", Ini("MN", "WB_H_Align"))
            Assert.Equal("160", Ini("MN", "SectionSpace"))
            Click(Program, Settings.Button2)
            Assert.Equal("-7", Ini("MN", "WB_H_Align"))
            Assert.Equal(150.0, gSectionSpace)
            Assert.Equal("150", Program.Run(Function() Settings.txtSectionSpace.Text))

            Click(Program, Settings.btnPrintHelp)
            Program.WaitForBrowser("Pages_Print/Print_Home.htm")
        End Using
    End Sub

    <Fact>
    Public Sub TheHiddenPanelWritesANewStateAndClosesAgain()
        Dim Program As ProgramDriver = Nothing
        Dim Settings = OpenSettings("PB", Program)
        Using Program
            Program.Run(Sub() Settings.TabControl1.SelectedTab = Settings.TPagePrinterSettings)
            ' Typing OPENIT on the printer tab shows the hidden panel. "z1" is refused as not two
            ' letters, and "zz" is shown upper case in the button's text.
            TypeKeys(Program, Settings, "OPENIT")
            Assert.True(Program.Run(Function() Settings.btnInI.Visible))
            Program.Run(Sub() Settings.txtStateToAddToInI_FileForPrinterSettings.Text = "z1")
            Click(Program, Settings.btnInI)
            Assert.Equal("Enter the two letters of the State.", Program.AnswerMessage())
            Program.Run(Sub() Settings.txtStateToAddToInI_FileForPrinterSettings.Text = "zz")
            Assert.Equal("OverWrite the setting for ""ZZ"" with the current settings for ""MN"".", Program.Run(Function() Settings.btnInI.Text))
            Click(Program, Settings.btnInI)
            ' The current "MN" values are written under both "ZZ" and "ZZ-Defaults", as the equal
            ' offset read from each shows.
            Assert.Equal("200", Ini("ZZ", "WB_Initial_V_Offset"))
            Assert.Equal("200", Ini("ZZ-Defaults", "WB_Initial_V_Offset"))

            ' CLOSEIT hides the panel and clears SecretSettingWindowOpen.
            TypeKeys(Program, Settings, "CLOSEIT")
            Assert.False(Program.Run(Function() Settings.GroupBox4.Visible))
            Assert.False(SecretSettingWindowOpen)
        End Using
    End Sub

    <Fact>
    Public Sub TheWinningSoundIsKeptAndPlayed()
        Dim Program As ProgramDriver = Nothing
        Dim Settings = OpenSettings("PB", Program)
        Using Program
            ' Choosing a sound saves it at once, to both the setting and MatchingFormDefaultSound.
            ' Playing it shows no message box.
            Program.Run(Sub() Settings.cboSoundForMatch.SelectedItem = "Question")
            Assert.Equal("Question", Setting("Preferences", "Default Winning Sound"))
            Assert.Equal("Question", MatchingFormDefaultSound)
            Click(Program, Settings.btnChecksound)
            Assert.Null(Program.FindMessageBox())
        End Using
    End Sub

End Class
