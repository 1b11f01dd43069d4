''' <summary>
''' Starts a fresh install and drives three main-window menu items: Help, which opens the local
''' index.htm help page, the Powerball site link, and Help &gt; About. It checks what each browser
''' opening reports, and that the About box shows the assembly version.
''' </summary>
Public Class HelpTests

    <Fact>
    Public Sub HelpWebSiteAndAboutFromTheMainWindow()
        ProgramDriver.FreshInstall()
        Using Program = ProgramDriver.Start()
            Program.Run(Sub() Program.MainForm.MenuHelpHelp.PerformClick())
            Assert.Equal("opened " & Path.Combine(ProgramDriver.ProgramFolder, "index.htm") & " (The Lottery Picker 2007 - Help)", Program.WaitForBrowser("index.htm"))

            Program.Run(Sub() Program.MainForm.mnuLotteryWWWDotPowerballDotCom.PerformClick())
            Assert.Equal("opened http://www.powerball.com", Program.WaitForBrowser("powerball"))

            Program.Post(Sub() Program.MainForm.MenuHelpAbout.PerformClick())
            Dim About = Program.WaitForForm(Of frmAbout)()
            ' This holds only while Application.ProductVersion, which frmAbout shows, equals the
            ' assembly version.
            Assert.Equal("Version " & GetType(frmAbout).Assembly.GetName().Version.ToString(), Program.Run(Function() About.lblVersion.Text))
            Program.Run(Sub() About.btnClose.PerformClick())
        End Using
    End Sub

End Class
