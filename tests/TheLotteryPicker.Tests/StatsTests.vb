''' <summary>
''' More Statistical Information: times each ball was drawn in the loaded drawings, balls drawn
''' in two drawings in a row, and a row picked by hand from the lists.
''' </summary>
Public Class StatsTests

    <Fact>
    Public Sub TimesEachBallWasDrawnRepeatsAndAHandPickedRow()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB", "01,02,03,04,05,06,2", "01,12,13,14,15,16,3", "01,02,23,24,25,26,4")
        ProgramDriver.WriteKeepers("Mine.win")
        Using Program = ProgramDriver.Start()
            Dim Main = Program.MainForm
            Dim Dates = File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm")).Select(Function(l) l.Split(","c)(7)).ToArray()
            Program.Run(Sub()
                            Main.txtDateStart.Text = Dates(2)
                            Main.txtEndDate.Text = Dates(0)
                            Main.btnDateRangeGetter.PerformClick()
                        End Sub)
            Program.Post(Sub() ProgramDriver.Field(Of Button)(Main, "_btnTotalTimesDrawnEachBall").PerformClick())
            Dim Stats = Program.WaitForForm(Of frmStats)()

            Program.Run(Sub() Stats.btnSortHighToLow.PerformClick())
            Assert.Equal({"Found ball #1  3   times", "Found ball #2  2   times", "Found ball #3  1   times"}, Program.Items(Stats.lstResults).Take(3))
            Assert.Equal({"Found ball #6  1   times", "Found ball #16 1   times", "Found ball #26 1   times"}, Program.Items(Stats.LstMoneyballs).Take(3))
            Program.Run(Sub() Stats.btnSortLowToHigh.PerformClick())
            Assert.Equal("Found ball #6  0   times", Program.Items(Stats.lstResults)(0))
            Program.Run(Sub() Stats.btnSortByBallNumber.PerformClick())
            Assert.Equal(55, Program.Items(Stats.lstResults).Length)
            Assert.Equal("Found ball #12 1   times", Program.Items(Stats.lstResults)(11))

            ' A row picked by hand from the lists goes to the keeper file; a ball twice is refused.
            Program.Run(Sub()
                            For Each Ball In {2, 12, 23, 24, 25}
                                Stats.lstResults.SelectedIndex = Ball - 1
                            Next
                            Stats.LstMoneyballs.SelectedIndex = 15
                        End Sub)
            Program.Post(Sub() Stats.lstResults.SelectedIndex = 1)
            Assert.StartsWith("You have already selected that number.", Program.AnswerMessage())
            Program.Post(Sub() Stats.btnSendToKeeperBox.PerformClick())
            Assert.StartsWith("Your numbers have been added to the Keeper Box", Program.AnswerMessage())
            Assert.Equal({"02 12 23 24 25 16"}, File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "Mine.win")))

            ' The first column repeats in every drawing of the range.
            Program.Run(Sub() Stats.C1.Checked = True)
            Assert.Equal(6, Program.Items(Stats.lstResults).Length)
            Assert.StartsWith("Column: 0   01,-----", Program.Items(Stats.lstResults)(0))
        End Using
    End Sub

End Class
