''' <summary>
''' Adding and editing keeper rows, and making and renaming keeper files, through the dialogs the
''' main window opens.
''' </summary>
Public Class KeeperDialogTests

    ''' <summary>
    ''' The keeper file that StartWith writes and most assertions read back.
    ''' </summary>
    Private Shared ReadOnly MineFile As String = Path.Combine(ProgramDriver.ProgramFolder, "Mine.win")

    ''' <summary>
    ''' Fresh install with Powerball history and Mine.win holding the given rows, then a started
    ''' program. The caller must dispose it, which every test does through Using.
    ''' </summary>
    Private Shared Function StartWith(ByVal ParamArray Keepers() As String) As ProgramDriver
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB")
        ProgramDriver.WriteKeepers("Mine.win", Keepers)
        Return ProgramDriver.Start()
    End Function

    ''' <summary>
    ''' Fills the dialog's first six boxes, five white balls and then the Powerball. Balls must have
    ''' at least six entries or the loop goes out of range.
    ''' </summary>
    Private Shared Sub Type(ByVal Program As ProgramDriver, ByVal Dialog As frmAddKeeperNumbers, ByVal ParamArray Balls() As String)
        Program.Run(Sub()
                        Dim Boxes = ProgramDriver.Field(Of TextBox())(Dialog, "TB")
                        For i = 0 To 5
                            Boxes(i).Text = Balls(i)
                        Next
                    End Sub)
    End Sub

    <Fact>
    Public Sub AddKeeperRowsWithTheirChecks()
        Using Program = StartWith("01 02 03 04 05 06")
            Program.Post(Sub() Program.MainForm.mnuKeepersAddKeeperNumbers.PerformClick())
            Dim Dialog = Program.WaitForForm(Of frmAddKeeperNumbers)()

            ' Typed out of order, saved in order.
            Type(Program, Dialog, "44", "3", "19", "27", "12", "8")
            ' Run, not Post, because a valid row raises no message.
            Program.Run(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            ' Worked example: 44,3,19,27,12,8 keeps 8 as the Powerball at the end and sorts the
            ' whites, giving "03 12 19 27 44 08" with two-digit padding.
            Assert.Equal({"01 02 03 04 05 06", "03 12 19 27 44 08"}, File.ReadAllLines(MineFile))
            Assert.Equal("2 Keepers", Program.Run(Function() Program.MainForm.NumberOfKeepers.Text))

            ' The same row in another order is already kept.
            Type(Program, Dialog, "12", "03", "44", "19", "27", "08")
            ' Sorted and padded, 12,03,44,19,27,08 is the same row as the one just saved, so it is
            ' refused.
            Program.Post(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            Assert.Equal("That number has already been selected and will not be added.", Program.AnswerMessage())

            ' An empty box, a letter, a ball out of range and a white ball given twice are refused.
            Type(Program, Dialog, "", "3", "19", "27", "12", "8")
            Program.Post(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            ' The white-ball range in the message is 1 to 55, and an empty box fails it.
            Assert.Equal("Please enter a number between 1 and 55 for the first number", Program.AnswerMessage())
            Type(Program, Dialog, "1", "x", "19", "27", "12", "8")
            Program.Post(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            Assert.Equal("Please enter a number between 1 and 55 for the second number", Program.AnswerMessage())
            Type(Program, Dialog, "1", "2", "19", "27", "12", "43")
            Program.Post(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            ' 43 is one past the Powerball limit of 42.
            Assert.Equal("Please enter a number between 1 and 42 for the Powerball number", Program.AnswerMessage())
            Type(Program, Dialog, "1", "2", "19", "2", "12", "8")
            Program.Post(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            Assert.Equal("Warning, two boxes may NOT have the same value within the first 5 white boxes!", Program.AnswerMessage())
            Type(Program, Dialog, "1", "2", "19", "02", "12", "8")
            Program.Post(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            ' "02" and "2" count as the same white ball, so a leading zero does not slip a
            ' duplicate past the check.
            Assert.Equal("Warning, two boxes may NOT have the same value within the first 5 white boxes!", Program.AnswerMessage())
            ' None of the refused rows reached the file; it still holds the starting row and the
            ' one saved row.
            Assert.Equal(2, File.ReadAllLines(MineFile).Length)
            Program.Run(Sub() Dialog.Close())
        End Using
    End Sub

    <Fact>
    Public Sub EditAKeeperRow()
        Using Program = StartWith("01 02 03 04 05 06", "11 12 13 14 15 16")
            ' The edit dialog loads the selected row, so row 0 must be selected before the handler
            ' runs.
            Program.Run(Sub() Program.MainForm.lstKeepers.SelectedIndex = 0)
            Program.Post(Sub() ProgramDriver.Handler(Program.MainForm, "mnuEditKeeperRow_Click"))
            Dim Dialog = Program.WaitForForm(Of frmAddKeeperNumbers)()
            Assert.Equal("01", Program.Run(Function() ProgramDriver.Field(Of TextBox())(Dialog, "TB")(0).Text))

            Type(Program, Dialog, "09", "02", "03", "04", "05", "06")
            Program.Run(Sub() Dialog.btnEnterMoreNumbers.PerformClick())
            Program.WaitUntil(Function() Dialog.IsDisposed, "the edit to close")
            ' The edited row replaces row 0 in place, sorted to "02 03 04 05 09 06", and the
            ' keeper count stays at 2.
            Assert.Equal({"02 03 04 05 09 06", "11 12 13 14 15 16"}, File.ReadAllLines(MineFile))
            Assert.Equal("2 Keepers", Program.Run(Function() Program.MainForm.NumberOfKeepers.Text))
        End Using
    End Sub

    <Fact>
    Public Sub NewKeeperFileAndRenameWithTheNameRules()
        Using Program = StartWith("01 02 03 04 05 06")
            Program.Post(Sub() Program.MainForm.mnuKeepersMakeNewKeeperFile.PerformClick())
            Dim Dialog = Program.WaitForForm(Of frmNewKeeperFile)()
            ' Name refusals appear in lblInstructions rather than in a message box, so the helper
            ' can use Run and read the label straight after the click.
            Dim TrySave = Function(Name As String) As String
                              Program.Run(Sub()
                                              Dialog.txtNewKeeperFile.Text = Name
                                              Dialog.btnSaveKeeper.PerformClick()
                                          End Sub)
                              Return Program.Run(Function() Dialog.lblInstructions.Text)
                          End Function
            ' A name made only of spaces counts as no name.
            Assert.Equal("Nothing to save.  Please enter a file name...", TrySave(" "))
            Assert.StartsWith("Your file name contains invalid characters.", TrySave("My/File"))
            Assert.StartsWith("The name you selected (con) is a reserve name for windows.", TrySave("con"))
            Assert.StartsWith("The name you have entered: (Mine) already exist.", TrySave("Mine"))
            ' Test.win is deleted first, so this refusal comes from the name itself and not from
            ' an existing file.
            File.Delete(Path.Combine(ProgramDriver.ProgramFolder, "Test.win"))
            Assert.StartsWith("The name you have entered: (Test) is not allowed.", TrySave("Test"))

            ' Posted because a successful save ends in a message box, which AnswerMessage then
            ' answers.
            Program.Post(Sub()
                             Dialog.txtNewKeeperFile.Text = "Friday"
                             Dialog.btnSaveKeeper.PerformClick()
                         End Sub)
            Assert.StartsWith("New File: ""Friday"" has been created...", Program.AnswerMessage())
            Assert.True(File.Exists(Path.Combine(ProgramDriver.ProgramFolder, "Friday.win")))
            ' The new file becomes the keeper file shown in the main window.
            Assert.Equal("Friday", Program.Run(Function() Program.MainForm.cboListOfKeepers.Text))
            Program.WaitUntil(Function() Dialog.IsDisposed, "the new-file dialog to close")

            ' Rename the file that is shown.
            Program.Run(Sub() Program.MainForm.cboListOfKeepers.SelectedItem = "Mine")
            Program.Post(Sub() ProgramDriver.Handler(Program.MainForm, "mnuRenameKeeperFile_Click"))
            Dim Rename = Program.WaitForForm(Of frmNewKeeperFile)()
            ' Rename reuses the new-file dialog, prefilled with the current name.
            Assert.Equal("Mine", Program.Run(Function() Rename.txtNewKeeperFile.Text))
            Program.Run(Sub()
                            Rename.txtNewKeeperFile.Text = "Saturday"
                            Rename.btnSaveKeeper.PerformClick()
                        End Sub)
            ' Renaming moves the rows to Saturday.win, removes Mine.win, and stores the new name
            ' with its extension as Last Keeper File.
            Assert.False(File.Exists(MineFile))
            Assert.Equal({"01 02 03 04 05 06"}, File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "Saturday.win")))
            Assert.Equal("Saturday.win", GetSetting("The Lottery Picker", "Program Settings", "Last Keeper File"))
        End Using
    End Sub

End Class
