''' <summary>
''' Checks that a first start on a fresh install writes default game settings and a sample keeper
''' file, then fills the main form's drawing, keeper and welcome lists. Form controls are read only
''' inside Program.Run, while settings and files are read directly. A second start must load the
''' same number of drawings and then leaves through the File menu.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstAndSecondStartShowHistoryKeepersAndWelcome()
        ' Must run before Start so that the settings checked below come from a first start.
        ProgramDriver.FreshInstall()
        Using Program = ProgramDriver.Start()
            ' First-run settings written before Main reads the game.
            Assert.Equal("PB", GetSetting("The Lottery Picker", "Program Settings", "Game"))
            Assert.Equal("55", GetSetting("The Lottery Picker", "Program Settings", "Max5 Lottery Numbers"))
            Assert.Equal("46", GetSetting("The Lottery Picker", "Program Settings", "Max MegaBall numbers"))
            Assert.Equal("15,000,000", GetSetting("The Lottery Picker", "Program Settings", "FiveAndPowerballPayment"))
            Assert.Equal("12,000,000", GetSetting("The Lottery Picker", "Program Settings", "FiveAndMegaBallPayment"))
            Assert.True(File.Exists(Path.Combine(ProgramDriver.ProgramFolder, "Test.win")))

            ' One drawings list entry is expected for each line of the history file.
            Dim Drawings = File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm"))
            Program.Run(Sub()
                            Assert.Equal(Drawings.Length, Program.MainForm.lstAllNumbers.Items.Count)
                            Assert.Equal("09,12,20,31,49,20 x5 12/16/2026", Program.MainForm.lstAllNumbers.Items(0))
                            Assert.Contains("Test", Program.MainForm.cboListOfKeepers.Items.Cast(Of Object).Select(Function(i) CStr(i)))
                            Assert.Equal("05 33 35 40 44 11", Program.MainForm.lstKeepers.Items(0))
                            Assert.Contains("Welcome To:", Program.MainForm.lstShowSelected.Items.Cast(Of Object).Select(Function(i) CStr(i)))
                        End Sub)
            ' A normal start leaves no message box open.
            Assert.Null(Program.FindMessageBox())
        End Using

        ' A second start finds its settings and starts the same way.
        Using Program = ProgramDriver.Start()
            Program.Run(Sub() Assert.Equal(File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm")).Length, Program.MainForm.lstAllNumbers.Items.Count))
            ' Exits through the menu, then waits for the program to end before it is disposed.
            Program.Run(Sub() Program.MainForm.MenuFileExit.PerformClick())
            Program.WaitForEnd()
        End Using
    End Sub

End Class
