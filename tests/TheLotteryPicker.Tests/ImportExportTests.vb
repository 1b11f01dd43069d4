''' <summary>
''' Keepers > Import/Export: rows from a text file into a new or an existing keeper file, and
''' keeper files copied to a folder.
''' </summary>
Public Class ImportExportTests

    ''' <summary>
    ''' All test input files, keeper files and the export target are made under the program folder
    ''' that FreshInstall sets up.
    ''' </summary>
    Private Shared ReadOnly Folder As String = ProgramDriver.ProgramFolder
    ''' <summary>
    ''' A single left click at 0,0, handed to optAppendFile_MouseDown because the wizard reacts to
    ''' the mouse going down rather than to Checked changing.
    ''' </summary>
    Private Shared ReadOnly Click As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)

    ''' <summary>
    ''' Opens the wizard from MenuItem1, picks Import and types a path. It returns only once the
    ''' analyze button can take focus, which needs it both visible and enabled, so the caller's
    ''' click is not lost.
    ''' </summary>
    Private Shared Function OpenImport(ByVal Program As ProgramDriver, ByVal ImportFile As String) As frmImportFiles
        Program.Post(Sub() Program.MainForm.MenuItem1.PerformClick())
        Dim Wizard = Program.WaitForForm(Of frmImportFiles)()
        Program.Run(Sub() Wizard.RBWelcomeImport.PerformClick())
        Program.Run(Sub() Wizard.txtImportFileName.Text = ImportFile)
        Program.WaitUntil(Function() Program.Run(Function() Wizard.btnAnalyzeImportButton.CanSelect), "the analyze button")
        Return Wizard
    End Function

    <Fact>
    Public Sub ImportIntoANewAndAnExistingKeeperFile()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB")
        ProgramDriver.WriteKeepers("Mine.win", "01 02 03 04 05 06")
        Dim First = Path.Combine(Folder, "first.txt")
        Dim Second = Path.Combine(Folder, "second.txt")
        ' Expected result: the blank line is dropped, and "11,12,…" and "11 12 …" read as the same
        ' row, which is the one duplicate. The two rows left are padded to "01 02 03 04 05 06" and
        ' "11 12 13 14 15 16".
        File.WriteAllLines(First, {"1 2 3 4 5 6", "", "11,12,13,14,15,16", "11 12 13 14 15 16"})
        ' Of these two rows, only "21 22 …" is new to Mine.win, which already holds "01 02 03 04
        ' 05 06".
        File.WriteAllLines(Second, {"21 22 23 24 25 26", "01 02 03 04 05 06"})
        Using Program = ProgramDriver.Start()
            ' A new keeper file from a typed path; the repeated row of the file is skipped.
            Dim Wizard = OpenImport(Program, First)
            Program.Post(Sub() Wizard.btnAnalyzeImportButton.PerformClick())
            Assert.StartsWith("1 duplicate lines were found within the imported file.", Program.AnswerMessage())
            Program.Run(Sub() Wizard.btnNext.PerformClick())
            Program.Run(Sub()
                            Wizard.txtImportFileNameToSaveTo.Text = "Imported"
                            ' Setting Text raises no KeyUp, so the handler is called by hand to
                            ' let the wizard take up the typed file name.
                            ProgramDriver.Handler(Wizard, "txtImportFileNameToSaveTo_KeyUp", New KeyEventArgs(Keys.D))
                        End Sub)
            Program.Run(Sub() Wizard.btnNext.PerformClick())
            Program.Run(Sub() Wizard.chkConfirmFilePaths.Checked = True)
            Program.Post(Sub() Wizard.btnImportNow.PerformClick())
            Assert.StartsWith("2 Numbers Imported Successfully.", Program.AnswerMessage())
            Assert.Equal({"01 02 03 04 05 06", "11 12 13 14 15 16"}, File.ReadAllLines(Path.Combine(Folder, "Imported.win")))
            Program.Run(Sub() Wizard.btnNext.PerformClick())

            ' Appended to an existing file from a second path typed after going back: only its own
            ' rows are read, and the row the file holds already is skipped.
            Program.Run(Sub() Program.MainForm.cboListOfKeepers.SelectedItem = "Mine")
            ' The first file is opened and analyzed only so that going back and switching to the
            ' second file can be checked.
            Wizard = OpenImport(Program, First)
            Program.Post(Sub() Wizard.btnAnalyzeImportButton.PerformClick())
            ' The duplicate notice for the first file is answered and its text ignored.
            Program.AnswerMessage()
            Program.Run(Sub() Wizard.btnBack.PerformClick())
            Program.Run(Sub() Wizard.RBWelcomeImport.PerformClick())
            Program.Run(Sub() Wizard.txtImportFileName.Text = Second)
            ' Run rather than Post, because the second file has no repeated row and so no message
            ' is expected.
            Program.Run(Sub() Wizard.btnAnalyzeImportButton.PerformClick())
            Program.Run(Sub() Wizard.btnNext.PerformClick())
            Program.Run(Sub()
                            Wizard.lstListOfSavedKeeperFiles.SelectedItem = "Mine"
                            ' Assigning SelectedItem in code raises no Click, so the wizard's
                            ' Click handler is invoked directly.
                            ProgramDriver.Handler(Wizard, "lstListOfSavedKeeperFiles_Click")
                        End Sub)
            Program.Run(Sub() Wizard.btnNext.PerformClick())
            Program.Run(Sub()
                            Wizard.optAppendFile.Checked = True
                            ProgramDriver.Handler(Wizard, "optAppendFile_MouseDown", Click)
                        End Sub)
            Program.Post(Sub() Wizard.btnImportNow.PerformClick())
            Assert.StartsWith("1 Numbers Imported Successfully." & vbNewLine & "1 Duplicate numbers were skipped.", Program.AnswerMessage())
            ' The new row is appended after Mine's existing row, and the duplicate row is not
            ' written twice.
            Assert.Equal({"01 02 03 04 05 06", "21 22 23 24 25 26"}, File.ReadAllLines(Path.Combine(Folder, "Mine.win")))

            ' A row with a ball out of range stops the analysis.
            Program.Run(Sub() Wizard.btnNext.PerformClick())
            ' 60 lies above the 55 allowed for a white ball, so the analysis aborts and Next stays
            ' hidden.
            File.WriteAllLines(First, {"1 2 3 4 5 60"})
            Wizard = OpenImport(Program, First)
            Program.Post(Sub() Wizard.btnAnalyzeImportButton.PerformClick())
            Assert.Contains("IMPORT ABORTED!", Program.AnswerMessage())
            Assert.False(Program.Run(Function() Wizard.btnNext.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub ExportKeeperFilesToATypedFolder()
        ProgramDriver.FreshInstall()
        ProgramDriver.WriteHistory("PB")
        ProgramDriver.WriteKeepers("Mine.win", "01 02 03 04 05 06")
        Dim Target = Path.Combine(Folder, "export")
        Directory.CreateDirectory(Target)
        Using Program = ProgramDriver.Start()
            Program.Post(Sub() Program.MainForm.MenuItem1.PerformClick())
            Dim Wizard = Program.WaitForForm(Of frmImportFiles)()
            Program.Run(Sub()
                            Wizard.RBWelcomeExport.PerformClick()
                            Wizard.chklstKeepersToExport.SetItemChecked(Wizard.chklstKeepersToExport.Items.IndexOf("Mine"), True)
                            ' The folder "missing" is never created, so the first attempt must be
                            ' refused with the message below, spelled as the program spells it.
                            Wizard.txtExportPath.Text = Path.Combine(Folder, "missing")
                            Wizard.chkConfirmFilePaths.Checked = True
                        End Sub)
            Program.Post(Sub() Wizard.btnNext.PerformClick())
            Assert.Equal("The Dstination path is not valid.", Program.AnswerMessage())

            Program.Run(Sub()
                            Wizard.txtExportPath.Text = Target
                            Wizard.chkConfirmFilePaths.Checked = True
                        End Sub)
            Program.Post(Sub() Wizard.btnNext.PerformClick())
            ' The export copies Mine.win unchanged into the target and stores the target path as
            ' the setting LastExportedFilePath.
            Assert.StartsWith("1 Files Exported Successfully to the following path:" & vbCrLf & Target, Program.AnswerMessage())
            Assert.Equal({"01 02 03 04 05 06"}, File.ReadAllLines(Path.Combine(Target, "Mine.win")))
            Assert.Equal(Target, GetSetting("The Lottery Picker", "Program Settings", "LastExportedFilePath"))
        End Using
    End Sub

End Class
