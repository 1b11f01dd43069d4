''' <summary>
''' The analyses, keeper files and game switch of the main window, as a user runs them.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Four drawings listed newest first: six balls then a seventh value that the history list
    ''' shows after an x; the first two share one row, which the repeat and three-drawing checks
    ''' below rely on.
    ''' </summary>
    Private Shared ReadOnly Newest As String() = {"01,02,03,04,05,06,2", "01,02,03,04,05,06,3", "11,12,13,14,15,16,4", "21,22,23,24,25,26,5"}

    ''' <summary>
    ''' Fresh install with this PB history and a Mine.win holding the given rows, which may be none.
    ''' </summary>
    Private Shared Function StartWith(ByVal ParamArray Keepers() As String) As ProgramDriver
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB", Newest)
        ProgramDriver.WriteKeepers("Mine.win", Keepers)
        Return ProgramDriver.Start()
    End Function

    <Fact>
    Public Sub AveragesOfTheLastDrawingsAndAddingTheShownRow()
        Using Program = StartWith("31 32 33 34 35 36")
            Dim Main = Program.MainForm
            ' Clicking the fourth drawing averages the four newest, rounded half to even:
            ' (1+1+11+21)/4 = 8.5 gives 08, (2+2+12+22)/4 = 9.5 gives 10.
            Program.Run(Sub() Main.lstAllNumbers.SelectedIndex = 3)
            ' The other columns go the same way: 10.5 gives 10, 11.5 gives 12, 12.5 gives 12 and
            ' 13.5 gives 14, the sixth column averaging the bonus balls.
            Assert.Equal("08,10,10,12,12,14", Program.Run(Function() Main.lblDisplayUsersSelectedNumbers.Text))
            ' Index 2 averages the three newest: (1+1+11)/3 = 4.33 gives 04, through (6+6+16)/3 =
            ' 9.33 gives 09.
            Program.Run(Sub() Main.cboNumDrawToAverage.SelectedIndex = 2)
            Assert.Equal("04,05,06,07,08,09", Program.Run(Function() Main.lblDisplayUsersSelectedNumbers.Text))

            ' Clicking the shown row adds it to the keeper file; a second click is refused.
            Program.Run(Sub() ProgramDriver.Handler(Main, "Label17_Click"))
            ' The label's click handler, called directly, adds the shown numbers as a keeper row,
            ' written with spaces in place of commas after the row already there.
            Assert.Equal({"31 32 33 34 35 36", "04 05 06 07 08 09"}, File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "Mine.win")))
            ' Posted because the repeat is refused with a message.
            Program.Post(Sub() ProgramDriver.Handler(Main, "Label17_Click"))
            Assert.Equal("That number has already been selected and will not be added.", Program.AnswerMessage())
        End Using
    End Sub

    <Fact>
    Public Sub MostDrawnBallsPerColumnAndRow()
        Using Program = StartWith()
            Dim Main = Program.MainForm
            ' The history file as the program holds it is read back, so the expected values are
            ' computed from every row it has rather than from the four given.
            Dim History = File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm")).Select(Function(l) l.Split(","c)).ToArray()
            ' Balls of a column, most drawn first; equal counts keep the ball order.
            Dim Ranked = Function(Column As Integer) History.GroupBy(Function(r) CInt(r(Column))).OrderByDescending(Function(g) g.Count()).ThenBy(Function(g) g.Key).ToArray()

            ' Ranked orders a column's balls by count, most first, ties by ball; index 2 is the
            ' third column, reported as column 3.
            Program.Run(Sub() Main.cboFindMatchingBalls.SelectedIndex = 2)
            Dim Top = Ranked(2)(0)
            ' Built as the program pads it: the count, then spaces up to four characters, then the
            ' ball, so a count of 12 gives "Found 12", two spaces, then the ball.
            Assert.Equal("Found " & Top.Count() & Space(4 - Len(CStr(Top.Count()))) & Top.Key & "s in column 3 ", Program.Items(Main.lstShowSelected)(0))

            ' The second most drawn ball of every column.
            Program.Run(Sub() Main.cboTopBalls.SelectedIndex = 1)
            ' Ranked(c)(1) is the second group of column c, padded to two digits and joined by
            ' commas like the label.
            Dim Second = String.Join(",", Enumerable.Range(0, 6).Select(Function(c) Ranked(c)(1).Key.ToString("00")))
            Assert.Equal(Second, Program.Run(Function() Main.lblDisplayUsersSelectedNumbers.Text))

            ' Over the last three drawings only the repeated row counts.
            Program.Run(Sub() Main.cbo6.SelectedIndex = 2)
            ' Among the three newest, 01 to 06 is drawn twice and 11 to 16 once, so each column's
            ' most drawn ball is that of the repeated row.
            Assert.Equal("01,02,03,04,05,06", Program.Run(Function() Main.lblDisplayUsersSelectedNumbers.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CompleteRowRepeats()
        Using Program = StartWith()
            ' The button is reached through its _btnAllMatching field with ProgramDriver.Field.
            Program.Run(Sub() ProgramDriver.Field(Of Button)(Program.MainForm, "_btnAllMatching").PerformClick())
            Dim Shown = Program.Items(Program.MainForm.lstShowSelected)
            ' The first 21 characters hold the row and its x value; the order of the repeat lines
            ' is not fixed, so the shown lines are sorted before comparing.
            Assert.Equal({"01,02,03,04,05,06 x2 ", "01,02,03,04,05,06 x3 "}, Shown.Take(2).Select(Function(l) l.Substring(0, 21)).OrderBy(Function(l) l))
            ' No other drawing repeats: one group and its blank line.
            Assert.Equal(3, Shown.Length)
        End Using

        ' A row drawn three times shows each of its drawings once.
        ProgramDriver.FreshInstall()
        ' A second run, from a fresh install, with three drawings of the same row.
        ProgramDriver.WriteHistory("PB", "01,02,03,04,05,06,2", "01,02,03,04,05,06,3", "01,02,03,04,05,06,4")
        Using Program = ProgramDriver.Start()
            Program.Run(Sub() ProgramDriver.Field(Of Button)(Program.MainForm, "_btnAllMatching").PerformClick())
            Dim Shown = Program.Items(Program.MainForm.lstShowSelected)
            Assert.Equal({"01,02,03,04,05,06 x2 ", "01,02,03,04,05,06 x3 ", "01,02,03,04,05,06 x4 "}, Shown.Take(3).Select(Function(l) l.Substring(0, 21)).OrderBy(Function(l) l))
            ' Three lines for the one group plus its blank line.
            Assert.Equal(4, Shown.Length)
        End Using
    End Sub

    <Fact>
    Public Sub DateRangeNeverDrawnBallsAndBackToTheFullDatabase()
        Using Program = StartWith()
            Dim Main = Program.MainForm
            ' The eighth field of each history line is its date, used as stored so the range boxes
            ' get text in the program's own format.
            Dim Dates = File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm")).Select(Function(l) l.Split(","c)(7)).ToArray()
            Program.Run(Sub()
                            ' The start is the fourth drawing and the end the first, since the
                            ' file runs newest first.
                            Main.txtDateStart.Text = Dates(3)
                            Main.txtEndDate.Text = Dates(0)
                            Main.btnDateRangeGetter.PerformClick()
                        End Sub)
            ' The range holds exactly the four given drawings.
            Assert.Equal(4, Program.Run(Function() Main.lstAllNumbers.Items.Count))

            ' The white balls and bonus balls that no drawing of the range holds.
            Program.Run(Sub() Main.cboNoNumbers.SelectedIndex = 0)
            ' The white balls drawn in the range are 1 to 5, 11 to 15 and 21 to 25; every other
            ' ball from 1 to 55 is listed, joined by commas and followed by eight dots.
            Dim White = Enumerable.Range(1, 55).Where(Function(b) Not {1, 2, 3, 4, 5, 11, 12, 13, 14, 15, 21, 22, 23, 24, 25}.Contains(b))
            Assert.Contains(String.Join(",", White) & "........", Program.Items(Main.lstShowSelected))
            Program.Run(Sub() Main.cboNoNumbers.SelectedIndex = 1)
            ' The bonus balls of the range are 6, 16 and 26, so the rest of 1 to 42 is listed.
            Dim Bonus = Enumerable.Range(1, 42).Where(Function(b) Not {6, 16, 26}.Contains(b))
            Assert.Contains(String.Join(",", Bonus) & "........", Program.Items(Main.lstShowSelected))

            ' Button4 reloads the full history and confirms it with a message.
            Program.Post(Sub() Main.Button4.PerformClick())
            Assert.Equal("FULL Database has been reloaded...", Program.AnswerMessage())
            Assert.Equal(Dates.Length, Program.Run(Function() Main.lstAllNumbers.Items.Count))

            ' A range that ends after today is refused.
            Program.Post(Sub()
                             Main.txtDateStart.Text = Dates(3)
                             ' Tomorrow, written as a short date string.
                             Main.txtEndDate.Text = Today.AddDays(1).ToString("d")
                             Main.btnDateRangeGetter.PerformClick()
                         End Sub)
            Assert.Contains("End Date is Past todays date", Program.AnswerMessage())
            ' The refused range leaves the full history loaded.
            Assert.Equal(Dates.Length, Program.Run(Function() Main.lstAllNumbers.Items.Count))
        End Using
    End Sub

    <Fact>
    Public Sub KeeperFilesChosenRowDeletedAndFileDeleted()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB", Newest)
        ProgramDriver.WriteKeepers("Other.win", "41 42 43 44 45 01")
        ProgramDriver.WriteKeepers("Mine.win", "01 02 03 04 05 06", "11 12 13 14 15 16")
        Using Program = ProgramDriver.Start()
            Dim Main = Program.MainForm
            ' Choosing a file loads its rows into the list and saves it as the last keeper file.
            Program.Run(Sub() Main.cboListOfKeepers.SelectedItem = "Other")
            Assert.Equal({"41 42 43 44 45 01"}, Program.Items(Main.lstKeepers))
            Assert.Equal("Other.win", GetSetting("The Lottery Picker", "Program Settings", "Last Keeper File"))

            Program.Run(Sub() Main.cboListOfKeepers.SelectedItem = "Mine")
            Program.Run(Sub() Main.lstKeepers.SelectedIndex = 0)
            Program.Post(Sub() ProgramDriver.Handler(Main, "mnuDeleteKeeperRow_Click"))
            ' The confirmation names the row; answering Yes deletes it and rewrites the file with
            ' the rows left.
            Assert.Contains("01 02 03 04 05 06", Program.AnswerMessage("Yes"))
            Assert.Equal({"11 12 13 14 15 16"}, File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "Mine.win")))

            ' This item deletes the whole shown file after a Yes and drops it from the combo.
            Program.Post(Sub() Main.mnuKeepersClearNumbers.PerformClick())
            Assert.Contains("Sure to DELETE Keeper File ""Mine""", Program.AnswerMessage("Yes"))
            Assert.False(File.Exists(Path.Combine(ProgramDriver.ProgramFolder, "Mine.win")))
            Assert.DoesNotContain("Mine", Program.Items(Main.cboListOfKeepers))

            ' The TEST file is protected.
            Program.Run(Sub() Main.cboListOfKeepers.SelectedItem = "Test")
            Program.Run(Sub() Main.lstKeepers.SelectedIndex = 0)
            Program.Post(Sub() ProgramDriver.Handler(Main, "mnuDeleteKeeperRow_Click"))
            ' The Test keeper file, present after a fresh install, refuses row deletion.
            Assert.Equal("You may not delete numbers from the TEST file.", Program.AnswerMessage())
        End Using
    End Sub

    <Fact>
    Public Sub SwitchingGamesLoadsEachGamesHistoryAndKeepers()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB", Newest)
        ' The MM drawing holds 56 and 46, above the PB tops of 55 and 42.
        ProgramDriver.WriteHistory("MM", "05,10,15,20,56,46,3")
        Using Program = ProgramDriver.Start()
            Dim Main = Program.MainForm
            ' Switching games reloads the history and sets the ball tops, read here straight from
            ' the program's shared values.
            Program.Run(Sub() Main.mnuGameMM.PerformClick())
            Assert.StartsWith("05,10,15,20,56,46 x3 ", Program.Items(Main.lstAllNumbers)(0))
            Assert.Equal(56, HighestPossibleLotteryNumber)
            Assert.Equal(46, HighestPossiblePowerBallNumber)
            ' No keeper file was written for MM, and the combo lists only Test1.
            Assert.Equal({"Test1"}, Program.Items(Main.cboListOfKeepers))
            ' The chosen game is saved in the registry settings.
            Assert.Equal("MM", GetSetting("The Lottery Picker", "Program Settings", "Game"))

            Program.Run(Sub() Main.mnuGamePB.PerformClick())
            ' Switching back brings back the PB history and its tops.
            Assert.StartsWith("01,02,03,04,05,06 x2 ", Program.Items(Main.lstAllNumbers)(0))
            Assert.Equal(55, HighestPossibleLotteryNumber)
            Assert.Equal(42, HighestPossiblePowerBallNumber)
        End Using
    End Sub

    <Fact>
    Public Sub DeletingTheTopDrawingIsSavedAndOnlyTheTopOneMayGo()
        Using Program = StartWith()
            Dim Main = Program.MainForm
            ' Row 1 is not the top row, so deletion is refused.
            Program.Run(Sub() Main.lstAllNumbers.SelectedIndex = 1)
            Program.Post(Sub() ProgramDriver.Handler(Main, "mnuDeleteAllFilesRow_Click"))
            Assert.Equal("You may only delete the last row that was entered, which will be the top most row.", Program.AnswerMessage())

            Program.Run(Sub() Main.lstAllNumbers.SelectedIndex = 0)
            Program.Post(Sub() ProgramDriver.Handler(Main, "mnuDeleteAllFilesRow_Click"))
            ' Yes deletes the top drawing, the x2 copy of 01 to 06, leaving the x3 copy first.
            Program.AnswerMessage("Yes")
            ' The history may now be out of date: its notice is closed before the row is saved.
            Program.WaitUntil(Function()
                                  ' The notice is searched on each try since it may appear at any
                                  ' point while the row is saved.
                                  Dim Notice = Program.FindForm(Of frmDB_OutOfDateMessage)()
                                  If Notice IsNot Nothing AndAlso Notice.Visible Then Program.Run(Sub() Notice.Close())
                                  ' The file is read back whole; while the program writes it, it may be empty.
                                  Return If(File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm")).FirstOrDefault(), "").StartsWith("01,02,03,04,05,06,3,")
                              End Function, "the saved history")
            ' The list shown follows the saved file.
            Assert.StartsWith("01,02,03,04,05,06 x3 ", Program.Items(Main.lstAllNumbers)(0))
        End Using
    End Sub

    <Fact>
    Public Sub PrintPreviewAndPrintAllKeepers()
        Using Program = StartWith("01 02 03 04 05 06", "11 12 13 14 15 16")
            Dim Main = Program.MainForm
            ' A page that ends on a blank row goes on to the rest of the file.
            File.AppendAllLines(Path.Combine(ProgramDriver.ProgramFolder, "Mine.win"), Enumerable.Repeat("", 100).Concat({"21 22 23 24 25 26"}))
            Program.Post(Sub() Main.mnuFilePrintPreview.PerformClick())
            ' The preview only has to open; its pages are not checked.
            Dim Preview = Program.WaitForForm(Of PrintPreviewDialog)()
            Program.Run(Sub() Preview.Close())

            ' The time taken before printing lets WaitForPrintout pick only output made by this
            ' print.
            Dim Since As Date = Now
            Program.Post(Sub() Main.mnuFilePrintKeepers.PerformClick())
            ' AnswerPrintDialog accepts the print dialog the menu item opens.
            Program.AnswerPrintDialog()
            Dim Printout = Program.WaitForPrintout(Since)
            Assert.Contains("01 02 03 04 05 06", Printout)
            Assert.Contains("11 12 13 14 15 16", Printout)
            Assert.Contains("21 22 23 24 25 26", Printout)

            ' With no keeper file left there is nothing to print.
            File.Delete(Path.Combine(ProgramDriver.ProgramFolder, "Mine.win"))
            ' The shown file is gone from disk, so this print run cannot read it.
            Program.Post(Sub() Main.mnuFilePrintKeepers.PerformClick())
            ' The failure is reported in a message rather than raised out of the program.
            Assert.StartsWith("An error occurred printing the file - ", Program.AnswerMessage())
        End Using
    End Sub

End Class
