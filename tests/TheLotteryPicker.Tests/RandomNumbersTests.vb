''' <summary>
''' Generate Random Numbers: rows made from the most drawn balls of each column, chosen by hand
''' and added to the keeper file.
''' </summary>
Public Class RandomNumbersTests
    Implements IDisposable

    ''' <summary>
    ''' As on Windows under a debugger, a control changed off its own thread throws.
    ''' </summary>
    Public Sub New()
        Control.CheckForIllegalCrossThreadCalls = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Shared Sub Generate(ByVal Program As ProgramDriver, ByVal Dialog As frmRandomNumbers, ByVal Count As String, ByVal Depth As Integer)
        Program.Run(Sub()
                        Dialog.txtHowManyNumbersToGenerate.Text = Count
                        Dialog.cboRandomPick.SelectedIndex = Depth
                    End Sub)
        Program.WaitUntil(Function() Program.Run(Function() Dialog.cboRandomPick.Enabled AndAlso Dialog.ChkLstKeepers.Items.Count > 0), "the rows")
    End Sub

    <Fact>
    Public Sub GenerateChooseAndAddRandomRows()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB")
        ProgramDriver.WriteKeepers("Mine.win")
        Using Program = ProgramDriver.Start()
            Program.Post(Sub() ProgramDriver.Field(Of Button)(Program.MainForm, "_btnRandomNumbers").PerformClick())
            Dim Dialog = Program.WaitForForm(Of frmRandomNumbers)()

            ' Three rows from the three most drawn balls of each column.
            Generate(Program, Dialog, "3", 2)
            Dim Rows = Program.Items(Dialog.ChkLstKeepers)
            Assert.Equal(3, Rows.Length)
            Dim History = File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm")).Select(Function(l) l.Split(","c)).ToArray()
            For Each Row In Rows
                Dim Balls = Row.Split(","c)
                For Column = 0 To 5
                    Dim Counts = History.GroupBy(Function(r) r(Column)).Select(Function(g) g.Count()).OrderByDescending(Function(c) c).ToArray()
                    Assert.True(History.Count(Function(r) r(Column) = Balls(Column)) >= Counts(2), Row & " column " & Column)
                Next
                Assert.InRange(CInt(Balls(5)), 1, 42)
            Next

            ' Uncheck all, then click two rows to tick them (a click selects the row, then ticks it)
            ' and add them.
            Program.Run(Sub() Dialog.btnUncheckAll.PerformClick())
            For Each Clicked In {0, 2}
                Program.Run(Sub()
                                Dialog.ChkLstKeepers.SelectedIndex = Clicked
                                Dialog.ChkLstKeepers.SetItemChecked(Clicked, True)
                            End Sub)
            Next
            Program.Run(Sub() Dialog.btnAddNumbersToKeeperBox.PerformClick())
            Assert.Equal({Rows(0).Replace(",", " "), Rows(2).Replace(",", " ")}, File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "Mine.win")))

            ' The single row of the most drawn balls, twice (another depth in between): the second
            ' time it is already kept.
            Generate(Program, Dialog, "1", 0)
            Program.Run(Sub() Dialog.btnAddNumbersToKeeperBox.PerformClick())
            Generate(Program, Dialog, "1", 1)
            Generate(Program, Dialog, "1", 0)
            Program.Run(Sub() Dialog.btnAddNumbersToKeeperBox.PerformClick())
            Assert.Equal("0", Program.Run(Function() Dialog.lblResultsRandomNumbersAdded.Text))
            Assert.Equal("1", Program.Run(Function() Dialog.lblResultsNumbersRejected.Text))
            Assert.Equal(3, File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "Mine.win")).Count(Function(l) l <> ""))

            ' A count that is not a whole number is refused.
            Program.Post(Sub()
                             Dialog.cboRandomPick.Enabled = True
                             Dialog.txtHowManyNumbersToGenerate.Text = "x"
                             Dialog.cboRandomPick.SelectedIndex = 1
                         End Sub)
            Assert.StartsWith("You must enter ONLY 'whole' NUMBERS", Program.AnswerMessage())
        End Using

        ' Ball 12 is the most drawn in the first two columns, so the one row of the most drawn balls
        ' repeats it: the run ends with no row.
        ProgramDriver.WriteHistory("PB", Enumerable.Range(0, 800).Select(Function(i) If(i Mod 2 = 0, "12," & (20 + i Mod 18), "0" & (1 + i Mod 8) & ",12") & ",30,40,50,10,2").ToArray())
        Using Program = ProgramDriver.Start()
            Program.Post(Sub() ProgramDriver.Field(Of Button)(Program.MainForm, "_btnRandomNumbers").PerformClick())
            Dim Dialog = Program.WaitForForm(Of frmRandomNumbers)()
            Program.Run(Sub()
                            Dialog.txtHowManyNumbersToGenerate.Text = "1"
                            Dialog.cboRandomPick.SelectedIndex = 0
                        End Sub)
            Program.WaitUntil(Function() Program.Run(Function() Dialog.lblWorkingMessage.Text = "Randomization Complete."), "the end of the run")
            Assert.Empty(Program.Items(Dialog.ChkLstKeepers))
        End Using
    End Sub

End Class
