Imports System.Threading
''' <summary>
''' Download new drawings (toolbar, or at start) and Check for Updates, against the stand-in
''' server publishing what a test writes.
''' </summary>
Public Class DownloadTests
    Implements IDisposable

    Private Const PowerballResults As String = "powerball/winnums-text.txt"
    Private Const MegaResults As String = "winningpicks/download_numbers_execute.asp"

    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramDriver.StopServer()
    End Sub

    ''' <summary>
    ''' Takes the newest drawings out of a game's up-to-date history; returns the last ten
    ''' drawings (file lines, newest first), as the sites post their history, the missing first.
    ''' </summary>
    Private Shared Function HistoryLacking(ByVal Game As String, ByVal Count As Integer) As String()
        ProgramDriver.WriteHistory(Game)
        Dim HistoryFile = Path.Combine(ProgramDriver.ProgramFolder, If(Game = "PB", "AllNumbers.mwm", "MegaData.mwm"))
        Dim Lines = File.ReadAllLines(HistoryFile)
        File.WriteAllLines(HistoryFile, Lines.Skip(Count))
        Return Lines.Take(10).ToArray()
    End Function

    ''' <summary>
    ''' A history line as the Powerball site posts it: "MM/dd/yyyy  05  14  22  38  51  09  3".
    ''' </summary>
    Private Shared Function PowerballPost(ByVal Line As String) As String
        Dim Fields = Line.Split(","c)
        Return Fields(7) & "  " & String.Join("  ", Fields.Take(7))
    End Function

    ''' <summary>
    ''' A history line as the Mega Millions site posts it: "12/29/2006;03,17,25,40,51;07".
    ''' </summary>
    Private Shared Function MegaPost(ByVal Line As String) As String
        Dim Fields = Line.Split(","c)
        Return Fields(7) & ";" & String.Join(",", Fields.Take(5)) & ";" & Fields(5)
    End Function

    Private Shared Function OpenDownload(ByVal Program As ProgramDriver) As frmLiveDrawingsUpdater
        Program.Post(Sub() ProgramDriver.Handler(Program.MainForm, "ToolBar1_ButtonClick_1", New ToolBarButtonClickEventArgs(Program.MainForm.ToolBar1.Buttons(9))))
        Dim Updater = Program.WaitForForm(Of frmLiveDrawingsUpdater)()
        Program.WaitUntil(Function() Program.Run(Function() Updater.btnClose.Visible AndAlso Updater.RTB.Text.Length > 40), "the check")
        ' A user reads the result before closing; the close aborts a check thread that is still
        ' returning from the window, which can leave Mono's window system stuck.
        Dim CheckThread = ProgramDriver.Field(Of Thread)(Updater, If(gGAME = "PB", "Thread_AutoAddDrawings_PB", "Thread_AutoAddDrawings_MM"))
        Program.WaitUntil(Function() CheckThread Is Nothing OrElse Not CheckThread.IsAlive, "the check thread to end")
        Return Updater
    End Function

    <Fact>
    Public Sub PowerballDrawingsDownloadedAndInstalled()
        ProgramDriver.FreshInstall()
        Dim Missing = HistoryLacking("PB", 2)
        ProgramDriver.Publish("www.powerball.com", PowerballResults, {"Draw Date   WB1 WB2 WB3 WB4 WB5 PB  PP"}.Concat(Missing.Select(AddressOf PowerballPost)).ToArray())
        ProgramDriver.StartServer()
        Using Program = ProgramDriver.Start()
            Dim Updater = OpenDownload(Program)
            Assert.Equal(Missing.Take(2).Select(AddressOf PowerballPost), Program.Items(Updater.lstDatesNeeded))
            Program.Run(Sub() Updater.btnInstallNewNumbers.PerformClick())
            Assert.Equal(Missing.Take(2), File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "AllNumbers.mwm")).Take(2))
            Assert.Contains("UPDATE COMPLETED!", Program.Run(Function() Updater.RTB.Text))

            ' Check the keepers against the new drawing.
            Program.Post(Sub() Updater.btnCheckNumbers.PerformClick())
            Dim Check = Program.WaitForForm(Of frmMatchingNumbers)()
            Program.CloseDialog(Check)
            Program.WaitUntil(Function() Updater.IsDisposed, "the download window to close")

            ' Nothing is due any more.
            Updater = OpenDownload(Program)
            Assert.Contains("up to date", Program.Run(Function() Updater.RTB.Text))
            Program.Run(Sub() Updater.btnClose.PerformClick())
        End Using

        ' The installed drawings are there at the next start.
        Using Program = ProgramDriver.Start()
            Assert.Equal(Missing(0).Substring(0, 17), Program.Items(Program.MainForm.lstAllNumbers)(0).Substring(0, 17))
        End Using

        ' A drawing is due but the server is gone, then answers with its header alone: the check
        ' fails and the program goes on.
        HistoryLacking("PB", 1)
        ProgramDriver.StopServer()
        For Each ServerAnswers In {False, True}
            If ServerAnswers Then
                ProgramDriver.Publish("www.powerball.com", PowerballResults, "Draw Date   WB1 WB2 WB3 WB4 WB5 PB  PP")
                ProgramDriver.StartServer()
            End If
            Using Program = ProgramDriver.Start()
                Dim Updater = OpenDownload(Program)
                Assert.Contains("CONNECTION FAILED!", Program.Run(Function() Updater.RTB.Text))
                Program.Run(Sub() Updater.btnClose.PerformClick())
                Assert.False(Program.Ended)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub MegaMillionsDrawingsAtStartAndAfterARefresh()
        ProgramDriver.FreshInstall()
        ProgramDriver.Setting("Program Settings", "Game", "MM")
        ProgramDriver.Setting("Preferences", "AutoGetMMDrawings", "True")
        Dim Missing = HistoryLacking("MM", 2)
        ' Posted oldest first, the newest not yet; the site ends with a line that is not a drawing.
        ProgramDriver.Publish("www.megamillions.com", MegaResults, Missing.Skip(1).Reverse().Select(AddressOf MegaPost).Concat({"End of results"}).ToArray())
        ProgramDriver.StartServer()
        Using Program = ProgramDriver.Start()
            ' The check runs by itself at start: one drawing posted, one still pending.
            Dim Updater = Program.WaitForForm(Of frmLiveDrawingsUpdater)()
            Program.WaitUntil(Function() Program.Run(Function() Updater.lstDatesNeeded.Items.Count) = 1, "the posted drawing")
            Assert.Contains("1 Drawings PENDING", Program.Run(Function() Updater.RTB.Text))

            Program.Run(Sub() Updater.btnInstallNewNumbers.PerformClick())
            Assert.Contains("PENDING", Program.Run(Function() Updater.RTB.Text))

            ' A reply that holds no drawing fails the check, and the program goes on.
            ProgramDriver.Publish("www.megamillions.com", MegaResults, "End of results")
            Program.Run(Sub() Updater.btnManualRefresh.PerformClick())
            Program.WaitUntil(Function() Program.Run(Function() Updater.RTB.Text.Contains("CONNECTION FAILED!")), "the failed check")

            ' The newest is posted now, as the last line: a refresh reads the posts afresh and finds it.
            ProgramDriver.Publish("www.megamillions.com", MegaResults, Missing.Reverse().Select(AddressOf MegaPost).ToArray())
            Program.Run(Sub() Updater.btnManualRefresh.PerformClick())
            Program.WaitUntil(Function() Program.Run(Function() Updater.lstDatesNeeded.Items.Count = 1 AndAlso Updater.btnInstallNewNumbers.Visible), "the newest drawing")
            Program.Run(Sub() Updater.btnInstallNewNumbers.PerformClick())
            ' Mega Millions posts carry no Megaplier.
            Dim Installed = Missing.Take(2).Select(Function(l) String.Join(",", l.Split(","c).Take(6)) & ",0," & l.Split(","c)(7))
            Assert.Equal(Installed, File.ReadAllLines(Path.Combine(ProgramDriver.ProgramFolder, "MegaData.mwm")).Take(2))
        End Using
    End Sub

    <Fact>
    Public Sub CheckForUpdatesTellsANewerVersionAndShowsAMessageOnce()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB")
        ProgramDriver.Publish("www.braravio.com", "LP_Messages/Version.txt", "2.0.1.0018")
        ProgramDriver.Publish("www.braravio.com", "LP_Messages/UserMessage.txt", "12/01/2026 New drawings are posted every draw night.")
        ProgramDriver.StartServer()
        Using Program = ProgramDriver.Start()
            Dim Check = Function() As String
                            Program.Post(Sub() Program.MainForm.mnuCheckForUpdates.PerformClick())
                            Dim Updates = Program.WaitForForm(Of frmUpdateProgress)()
                            Program.WaitUntil(Function() Program.Run(Function() Updates.btnClose.Enabled AndAlso {"Message", "CONNECTION FAILED!"}.Any(Function(Last) Updates.RTB.Text.Contains(Last))), "the update check")
                            Dim Text = Program.Run(Function() Updates.RTB.Text)
                            Program.Run(Sub() Updates.btnClose.PerformClick())
                            Program.WaitUntil(Function() Updates.IsDisposed, "the update window to close")
                            Return Text
                        End Function
            Dim First = Check()
            Assert.Contains("Newer Version is Available.", First)
            Assert.Contains("12/01/2026 New drawings are posted every draw night.", First)
            Assert.Contains("No new Messages...", Check())
            Assert.Equal("12/01/2026 New drawings are posted every draw night.", GetSetting("The Lottery Picker", "Program Settings", "LastMessage"))

            ProgramDriver.Publish("www.braravio.com", "LP_Messages/Version.txt", GetType(frmMain).Assembly.GetName().Version.ToString())
            Assert.Contains("Your product is up to date.", Check())

            ProgramDriver.StopServer()
            Assert.Contains("CONNECTION FAILED!", Check())
        End Using
    End Sub

End Class
