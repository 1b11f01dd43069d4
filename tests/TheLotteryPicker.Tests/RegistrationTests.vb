''' <summary>
''' The trial, the register form and the register reminder, through their own paths; no test makes
''' or uses a serial number.
''' </summary>
Public Class RegistrationTests

    ''' <summary>
    ''' Writes the install date as today minus Days through ProgramDriver.Setting. A negative Days
    ''' therefore puts the date in the future: -5 gives a date five days ahead.
    ''' </summary>
    Private Shared Sub InstalledDaysAgo(ByVal Days As Integer)
        ProgramDriver.Setting("Program Settings", "Install Date", CStr(Today.AddDays(-Days)))
    End Sub

    <Fact>
    Public Sub TheTrialRunsForItsLengthFromTheInstallDate()
        ProgramDriver.FreshInstall()
        ' CheckIfRegistered is called directly here rather than through a started program, so the
        ' shared ProgramPath is first pointed at the fresh install's folder and
        ' HumptyDumptyDumpty1 is run before the first check.
        ProgramPath = ProgramDriver.ProgramFolder
        HumptyDumptyDumpty1()
        ' The first run stores today as the install date.
        CheckIfRegistered(Nothing)
        Assert.Equal(CStr(Today), GetSetting("The Lottery Picker", "Program Settings", "Install Date"))
        Assert.True(TrialPeriodRunning)
        Assert.False(ProgramDisabled)

        ' These three steps pin the boundary. An install date TrialLengthInDays - 1 days back
        ' keeps the trial running, while exactly TrialLengthInDays days back ends it and sets
        ' ProgramDisabled.
        InstalledDaysAgo(EncryptIt.TrialLengthInDays - 1)
        CheckIfRegistered(Nothing)
        Assert.True(TrialPeriodRunning)

        InstalledDaysAgo(EncryptIt.TrialLengthInDays)
        CheckIfRegistered(Nothing)
        Assert.False(TrialPeriodRunning)
        Assert.True(ProgramDisabled)

        ' An install date ahead of today does not start a trial either.
        InstalledDaysAgo(-5)
        CheckIfRegistered(Nothing)
        Assert.True(ProgramDisabled)
    End Sub

    <Fact>
    Public Sub ATrialUserGetsToTheRegisterFormWhichRefusesAWrongSerial()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB")
        Using Program = ProgramDriver.Start()
            Dim Main = Program.MainForm
            ' During a trial the Register menu item is hidden. The expired-trial test below shows
            ' it becoming visible once the program is disabled.
            Assert.False(Program.Run(Function() Main.MenuHelpRegister.Visible))
            ' The link flashes.
            Program.WaitUntil(Function() Program.Run(Function() Main.LinkLabel3.Visible), "the register link")

            ' The handler is looked up by name and given the label's first link, as a real click
            ' would. It is posted rather than run so the test is not held while the handler opens
            ' the register form.
            Program.Post(Sub() ProgramDriver.Handler(Main, "LinkLabel3_LinkClicked", New LinkLabelLinkClickedEventArgs(Main.LinkLabel3.Links(0))))
            Dim Register = Program.WaitForForm(Of frmRegister)()
            Program.Run(Sub()
                            Register.txtCode.Text = ""
                            Register.txtFirstName.Text = "Mary"
                            Register.txtLastName.Text = "Smith"
                            Register.txtEmail.Text = "mary@example.com"
                        End Sub)
            ' Posted because the click raises a message box, which AnswerMessage then answers; a
            ' blocking Run would wait on it.
            Program.Post(Sub() Register.Button1.PerformClick())
            Assert.StartsWith("Serial Number Missing!", Program.AnswerMessage())
            Program.Run(Sub() Register.txtCode.Text = "NOT-A-SERIAL-NUMBER")
            Program.Post(Sub() Register.Button1.PerformClick())
            Assert.StartsWith("There is a problem with the Serial Number you entered.", Program.AnswerMessage())
            Assert.StartsWith("There is a problem", Program.Run(Function() Register.ErrorProvider1.GetError(Register.txtCode)))
            ' A refused serial writes nothing: the stored serial is still DefaultSerialNumber, no
            ' first name is stored, and the trial keeps running.
            Assert.Equal(DefaultSerialNumber, GetSetting("The Lottery Picker", "Program Settings", "Serial Number"))
            Assert.Equal("", GetSetting("The Lottery Picker", "User Settings", "First Name", ""))
            Assert.True(TrialPeriodRunning)
        End Using
    End Sub

    <Fact>
    Public Sub AnExpiredTrialStartsDisabledAndRemindsOnClose()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB")
        ProgramPath = ProgramDriver.ProgramFolder
        ' On a fresh install this first check stores today as the install date. Only then is the
        ' date moved TrialLengthInDays + 1 days back, one day past the end of the trial, so the
        ' program starts disabled.
        CheckIfRegistered(Nothing)
        InstalledDaysAgo(EncryptIt.TrialLengthInDays + 1)
        Using Program = ProgramDriver.Start()
            Dim Main = Program.MainForm
            ' The register form opens at start.
            Dim Register = Program.WaitForForm(Of frmRegister)()
            Program.CloseDialog(Register)
            Assert.True(Program.Run(Function() Main.MenuHelpRegister.Visible))
            Assert.StartsWith("Click REGISTER under the HELP MENU", Program.Run(Function() Main.lblRemindToRegister.Text))

            ' A gated job shows the notice and the register form.
            Program.Post(Sub() ProgramDriver.Field(Of Button)(Main, "_btnAllMatching").PerformClick())
            Register = Program.WaitForForm(Of frmRegister)()
            Program.CloseDialog(Register)
            ' After the register form is closed, the gated button leaves its notice line in
            ' lstShowSelected.
            Assert.Contains("It's Time to enter", Program.Items(Main.lstShowSelected))

            ' Closing shows the reminder; its links go to the browser and Close ends the program.
            Program.Post(Sub() Main.MenuFileExit.PerformClick())
            Dim Reminder = Program.WaitForForm(Of frmRegisterReminder)()
            Program.Run(Sub() ProgramDriver.Handler(Reminder, "LinkLabel3_LinkClicked", New LinkLabelLinkClickedEventArgs(Reminder.LinkLabel3.Links(0))))
            ' WaitForBrowser confirms that the reminder's link passed this address to the browser.
            Program.WaitForBrowser("lotto-store.example/buynow.asp")
            Program.Post(Sub() Reminder.btnClose.PerformClick())
            Program.WaitForEnd()
        End Using
    End Sub

    <Fact>
    Public Sub NameAndEMailRules()
        ' Names must be letters only, and a single letter is enough. Spaces, apostrophes, hyphens,
        ' digits and the empty string are all refused.
        For Each Good In {"Mary", "O"}
            Assert.True(NameIsValid(Good), Good)
        Next
        For Each Bad In {"", "Mary Ann", "O'Neil", "Smith-Jones", "R2D2"}
            Assert.False(NameIsValid(Bad), Bad)
        Next
        ' An e-mail needs an @ and a dotted domain with no spaces, and its last part must have at
        ' least two letters: ".c" is refused, while ".de" and ".info" pass.
        For Each Good In {"mary@example.com", "Mary.Smith@Example.org", "a_b@c.de", "mary@example.info"}
            Assert.True(eMailIsValid(Good), Good)
        Next
        For Each Bad In {"", "mary.example.com", "mary@examplecom", "mary smith@example.com", "mary@example.c"}
            Assert.False(eMailIsValid(Bad), Bad)
        Next
    End Sub

End Class
