''' <summary>
''' Lottery > Add Drawing: a drawing typed by hand goes to the top of the history file and is
''' there at the next start.
''' </summary>
Public Class AddDrawingTests

    ''' <summary>
    ''' Leaves the newest drawing out of a game's history and returns its date: the one to add.
    ''' </summary>
    Private Shared Function HistoryMissingItsNewestDrawing(ByVal Game As String) As Date
        ProgramDriver.WriteHistory(Game)
        Dim HistoryFile = Path.Combine(ProgramDriver.ProgramFolder, If(Game = "PB", "AllNumbers.mwm", "MegaData.mwm"))
        Dim Lines = File.ReadAllLines(HistoryFile)
        File.WriteAllLines(HistoryFile, Lines.Skip(1))
        Return Date.ParseExact(Lines(0).Split(","c)(7), "MM/dd/yyyy", Nothing)
    End Function

    Private Shared Sub AddDrawing(ByVal Program As ProgramDriver, ByVal Day As Date, ByVal ParamArray Balls() As String)
        Program.Post(Sub() Program.MainForm.mnuLotteryAddDrawing.PerformClick())
        Dim Dialog = Program.WaitForForm(Of frmAdd_All_Files)()
        Program.Run(Sub() ProgramDriver.Handler(Dialog, "PictureBox1_Click"))
        Assert.Equal(Day, Program.Run(Function() Dialog.MonthCalendar1.SelectionStart))
        Program.Run(Sub()
                        ProgramDriver.Handler(Dialog, "MonthCalendar1_DateSelected", New DateRangeEventArgs(Day, Day))
                        Dim Boxes = ProgramDriver.Field(Of TextBox())(Dialog, "TB")
                        For i = 0 To Balls.Length - 1
                            Boxes(i).Text = Balls(i)
                        Next
                    End Sub)
        ' Saved; the drawing is due, so the check of the keepers against it opens next. The
        ' history is out of date until then, and the program says so first.
        Program.Post(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
        Program.WaitUntil(Function()
                              Dim Notice = Program.FindForm(Of frmDB_OutOfDateMessage)()
                              If Notice IsNot Nothing Then
                                  Program.Run(Sub() Notice.btnOK.PerformClick())
                              End If
                              Return Program.FindForm(Of frmMatchingNumbers)() IsNot Nothing
                          End Function, "the save")
        Dim Check = Program.WaitForForm(Of frmMatchingNumbers)()
        Program.CloseDialog(Check)
        Program.WaitUntil(Function() Dialog.IsDisposed, "the drawing dialog to close")
    End Sub

    <Fact>
    Public Sub AddADrawingByHandForBothGames()
        ProgramDriver.FreshInstall()
        Dim PowerballDay = HistoryMissingItsNewestDrawing("PB")
        Dim MegaDay = HistoryMissingItsNewestDrawing("MM")
        Using Program = ProgramDriver.Start()
            ' A day that is no Powerball draw day is refused.
            Program.Post(Sub() Program.MainForm.mnuLotteryAddDrawing.PerformClick())
            Dim Dialog = Program.WaitForForm(Of frmAdd_All_Files)()
            Program.Run(Sub() ProgramDriver.Handler(Dialog, "PictureBox1_Click"))
            Program.Post(Sub() ProgramDriver.Handler(Dialog, "MonthCalendar1_DateSelected", New DateRangeEventArgs(PowerballDay.AddDays(1), PowerballDay.AddDays(1))))
            Assert.StartsWith("Dates only allowed for a Wednesday or Saturday.", Program.AnswerMessage())
            Program.CloseDialog(Dialog)

            ' The same ball in two boxes is refused, with or without a leading zero.
            Program.Post(Sub() Program.MainForm.mnuLotteryAddDrawing.PerformClick())
            Dialog = Program.WaitForForm(Of frmAdd_All_Files)()
            Program.Run(Sub()
                            ProgramDriver.Handler(Dialog, "PictureBox1_Click")
                            ProgramDriver.Handler(Dialog, "MonthCalendar1_DateSelected", New DateRangeEventArgs(PowerballDay, PowerballDay))
                            Dim Boxes = ProgramDriver.Field(Of TextBox())(Dialog, "TB")
                            Dim Balls = {"7", "22", "07", "38", "51", "9", "3"}
                            For i = 0 To Balls.Length - 1
                                Boxes(i).Text = Balls(i)
                            Next
                        End Sub)
            Program.Post(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            Assert.StartsWith("Warning, two boxes may NOT have the same value", Program.AnswerMessage())
            Program.CloseDialog(Dialog)

            AddDrawing(Program, PowerballDay, "5", "14", "22", "38", "51", "9", "3")
            Assert.Equal("05,14,22,38,51,09,3," & PowerballDay.ToString("MM/dd/yyyy"), File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm"))(0))

            Program.Run(Sub() Program.MainForm.mnuGameMM.PerformClick())
            AddDrawing(Program, MegaDay, "3", "17", "25", "40", "51", "7")
            Assert.Equal("03,17,25,40,51,07,0," & MegaDay.ToString("MM/dd/yyyy"), File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "MegaData.mwm"))(0))
        End Using

        ' Read back at the next start.
        Using Program = ProgramDriver.Start()
            Assert.Equal("03,17,25,40,51,07 x0 " & MegaDay.ToString("MM/dd/yyyy"), Program.Items(Program.MainForm.lstAllNumbers)(0))
            Program.Run(Sub() Program.MainForm.mnuGamePB.PerformClick())
            Assert.Equal("05,14,22,38,51,09 x3 " & PowerballDay.ToString("MM/dd/yyyy"), Program.Items(Program.MainForm.lstAllNumbers)(0))
        End Using
    End Sub

End Class
