''' <summary>
''' Keepers > Check Numbers: the keeper rows against one drawing and against all drawings, with
''' the payouts of each game.
''' </summary>
Public Class MatchingTests

    Private Shared Function OpenCheck(ByVal Program As ProgramDriver) As frmMatchingNumbers
        Program.Post(Sub() Program.MainForm.mnuKeepersCheckNumbers.PerformClick())
        Return Program.WaitForForm(Of frmMatchingNumbers)()
    End Function

    Private Shared Function Results(ByVal Program As ProgramDriver, ByVal Check As frmMatchingNumbers) As String
        Return Program.Run(Function() Check.rtb3.Text)
    End Function

    <Fact>
    Public Sub WinningsOfTheKeepersForADrawingWithAndWithoutTheMultiplier()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB", "05,10,15,20,25,30,2")
        ' Five and the Powerball, three and the Powerball, two, the Powerball alone.
        ProgramDriver.WriteKeepers("Mine.win", "05 10 15 20 25 30", "05 10 15 40 41 30", "05 10 41 42 43 01", "44 45 46 47 48 30")
        ProgramDriver.WriteKeepers("Other.win", "06 11 16 21 26 31")
        ProgramDriver.Setting("Program Settings", "Last Keeper File", "Mine.win")
        Using Program = ProgramDriver.Start()
            Dim Check = OpenCheck(Program)
            ' The Power Play (on at first) multiplies every prize but the jackpot.
            Program.Run(Sub() Check.cboDateToCheck.SelectedIndex = 0)
            Assert.Contains("Total Winnings = $15,000,206.00", Results(Program, Check))
            Program.Run(Sub()
                            Check.chkPowerPlay.Checked = False
                            ProgramDriver.Handler(Check, "chkPowerPlay_Click")
                        End Sub)
            Assert.Contains("Total Winnings = $15,000,103.00", Results(Program, Check))

            ' Another keeper file, chosen in the window, with nothing won.
            Program.Run(Sub() Check.cboFileName.SelectedItem = "Other")
            Assert.Contains("Total Winnings = $0.00", Results(Program, Check))
            Assert.Equal({"06 11 16 21 26 31"}, Program.Items(Program.MainForm.lstKeepers))
        End Using
    End Sub

    <Fact>
    Public Sub OneDrawingAndAllDrawingsPayMegaMillionsRowsAlike()
        ProgramDriver.FreshInstall()
        ProgramDriver.Setting("Program Settings", "Game", "MM")
        ProgramDriver.WriteHistory("MM", "05,10,15,20,25,30,2")
        ' Three and the Mega Ball, written with one digit where it can be.
        ProgramDriver.WriteKeepers("Mine.mmb", "5 10 15 40 41 30")
        Using Program = ProgramDriver.Start()
            Dim Newest As String = File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "MegaData.mwm"))(0).Split(","c)(7)
            Dim Check = OpenCheck(Program)
            Program.Run(Sub() Check.cboDateToCheck.SelectedIndex = 0)
            ' 150 for three and the Mega Ball, times the Megaplier 2.
            Assert.Contains("Total Winnings = $300.00", Results(Program, Check))

            Program.Run(Sub() Check.btnCompareWithAll.PerformClick())
            Dim Line = Results(Program, Check).Split(vbLf(0)).First(Function(l) l.Contains(Newest))
            Assert.Contains("$300.00", Line)
        End Using
    End Sub

    <Fact>
    Public Sub TheTestKeeperFileJumpsToItsDrawingAndNoRowsAreReported()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB")
        Using Program = ProgramDriver.Start()
            Dim Check = OpenCheck(Program)
            Assert.Equal("12/31/2003", Program.Run(Function() AllNumbers(Check.cboDateToCheck.SelectedIndex, 7)))
            ' The sample rows win on their drawing, the jackpot among them.
            Assert.Contains("JackPot!", Results(Program, Check))
            Program.CloseDialog(Check)

            ' A keeper file with no rows.
            File.WriteAllText(Path.Combine(ProgramDriver.ProgramFolder, "Empty.win"), "")
            Program.Run(Sub()
                            Program.MainForm.GetAllKeeperFilesAndDisplayIntoComboBox()
                            Program.MainForm.cboListOfKeepers.SelectedItem = "Empty"
                        End Sub)
            Check = OpenCheck(Program)
            Program.Run(Sub() Check.cboDateToCheck.SelectedIndex = 0)
            Assert.Contains("You have no numbers saved to check.", Results(Program, Check))
        End Using
    End Sub

End Class
