Partial Public Class frmImportFiles
    Inherits System.Windows.Forms.Form

#Region "Open Existing Keeper File Page2==============================================================="
    ''' <summary>
    ''' Save and Import Now! share this button, and the visible page decides the action. Panel3 is
    ''' the new-list page, where Save is enabled only after the path box is confirmed. Panel4 is the
    ''' existing-list page, where the user must pick overwrite or append. On any other page a click
    ''' does nothing.
    ''' </summary>
    Private Sub btnImportNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportNow.Click
        If Panel3.Visible = True Then
            '--------------------------------
            Make_A_NewKeeperFileUsingTheUserEnteredName()
            '-------------------------------
        ElseIf Panel4.Visible = True Then
            ' This path was built by btnNext_Click when it moved to Panel4, from ProgramPath, the
            ' chosen list name and gFileExtension.
            Dim StrTempFileNameToCheck As String = gfileNameToSaveTo_FullPath

            ' The paths are compared after UCase, so "C:\Lists\a.txt" and "c:\lists\A.TXT" count
            ' as the same file and the overwrite is refused.
            If optOverWriteFIle.Checked = True Then
                '---check to make sure user is not trying to overrwrite the import file
                If UCase(StrTempFileNameToCheck) = UCase(gFileNameToImport_FullPath) Then
                    MsgBox("ERROR..." & vbCrLf _
                    & "Import file:" & vbCrLf _
                    & gFileNameToImport_FullPath & vbCrLf _
                    & "and" & vbCrLf _
                    & "File to save to:" & vbCrLf _
                    & StrTempFileNameToCheck & vbCrLf & vbCrLf _
                    & "are the same file and thus this action is not allowed.", MsgBoxStyle.Critical, strMessageBoxTitle)

                    ' Leaving here means the file being imported is never also the file that
                    ' OverwriteSelectedFileWithImportedFile writes over.
                    Exit Sub
                End If

                ' Only reached when the import path and the target path differ, ignoring case.
                OverwriteSelectedFileWithImportedFile()

            ElseIf optAppendFile.Checked = True Then
                AppendFile()

            Else
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Clicking into the new-name box clears any list selection, so page 2 holds either a typed
    ''' name or a chosen list. Next stays disabled until the KeyUp handler sees some text.
    ''' </summary>
    Private Sub txtImportFileNameToSaveTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtImportFileNameToSaveTo.Click
        UnSelectAllKeeperNamesPanel2()
        btnNext.Enabled = False
    End Sub
    Private Sub lstListOfSavedKeeperFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles lstListOfSavedKeeperFiles.Click
        ' The TEST and TEST1 lists are refused in any letter case, e.g. "test1" matches after
        ' UCase. The selection is then dropped and Next stays disabled.
        If UCase(lstListOfSavedKeeperFiles.SelectedItem) = "TEST" OrElse UCase(lstListOfSavedKeeperFiles.SelectedItem) = "TEST1" Then
            TestFileMessage = "You may not add numbers to the TEST file."

            MsgBox(TestFileMessage, MsgBoxStyle.Exclamation, strMessageBoxTitle)

            UnSelectAllKeeperNamesPanel2()
            btnNext.Enabled = False
            Exit Sub
        End If

        If lstListOfSavedKeeperFiles.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' Clearing the typed name is what sends btnNext_Click down its existing-list branch
        ' (Panel4) instead of the new-file branch (Panel3).
        txtImportFileNameToSaveTo.Text = ""
        btnNext.Enabled = True

    End Sub
    ''' <summary>
    ''' Next works as a step machine keyed on which panel is visible: Panel1 goes to Panel2, Panel2
    ''' goes to Panel3 or Panel4, and the export page validates and exports. The "Done" caption
    ''' check comes first so that it closes the form whatever panel is showing.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        '================================================================
        If btnNext.Text = "Done" Then
            Me.Close()
            Exit Sub
        End If

        If Panel1.Visible = True Then
            '=====================================================

            Panel2.Size = New System.Drawing.Size(384, 120)
            Panel2.Location = New System.Drawing.Point(0, 0)
            '------
            '--populate 
            lstListOfSavedKeeperFiles.Items.Clear()
            ' Copies the main form's saved-list names into the page 2 list and skips blank
            ' entries, so items "A", "", "B" give a list of A and B.
            For k As Integer = 0 To FormMain.cboListOfKeepers.Items.Count - 1
                If FormMain.cboListOfKeepers.Items(k) <> "" Then
                    lstListOfSavedKeeperFiles.Items.Add(FormMain.cboListOfKeepers.Items(k))
                End If
            Next
            '---------------------------------
            Panel1.Visible = False
            Panel2.Visible = True
            btnBack.Visible = True
            ' Next stays off until a name is typed (KeyUp) or an existing list is clicked.
            btnNext.Enabled = False
            btnImportNow.Visible = False
            '----- hide the analyze button
            btnAnalyzeImportButton.Visible = False
        ElseIf Panel2.Visible = True Then
            ' A typed name means a new list. For example, ProgramPath "C:\LP" and text "Picks"
            ' give gfileNameToSaveTo_FullPath "C:\LP\Picks." followed by gFileExtension.
            If txtImportFileNameToSaveTo.Text <> "" Then

                gfileNameToSaveTo_NameOnly_NoExtension = txtImportFileNameToSaveTo.Text
                gfileNameToSaveTo_NameOnly_WithExtension = txtImportFileNameToSaveTo.Text & "." & gFileExtension
                gfileNameToSaveTo_FullPath = ProgramPath & "\" & gfileNameToSaveTo_NameOnly_WithExtension
                Dim strMsg As String
                ' FileNameIsValid judges only the bare name, and the message it reports comes back
                ' through strMsg for display.
                If Not FileNameIsValid(gfileNameToSaveTo_NameOnly_NoExtension, strMsg) Then
                    MsgBox(strMsg, MsgBoxStyle.Critical, strMessageBoxTitle)
                    Exit Sub
                End If
                '============ the next test may not happen because the option to create something with the same name as a current file is given to user
                'once he has entered a file name and clicks save. That is handled in the file name box change event
                If FileExist(gfileNameToSaveTo_FullPath) = True Then
                    ' A name that already exists is refused here rather than overwritten. The
                    ' whole text is selected so the user can simply type over it.
                    MsgBox("The File Name you have entered:   " & ControlChars.Quote & gfileNameToSaveTo_NameOnly_NoExtension & ControlChars.Quote & "   already exist." _
                    & ControlChars.NewLine & ControlChars.NewLine & _
                    "Please enter a different file name or, select one from the list...", MsgBoxStyle.Critical, strMessageBoxTitle)
                    txtImportFileNameToSaveTo.Focus()
                    txtImportFileNameToSaveTo.SelectionStart = 0
                    txtImportFileNameToSaveTo.SelectionLength = Len(txtImportFileNameToSaveTo.Text)
                    Exit Sub
                End If

                '=====================================================
                '=====================================================
                '===== Change page to page 3 of segment
                chkConfirmFilePaths.Location = New System.Drawing.Point(183, 124)
                lblConfirmFilePaths.Location = New System.Drawing.Point(21, 120)
                lblConfirmFilePaths.Text = "Confirm Import Paths"
                chkConfirmFilePaths.Visible = True
                lblConfirmFilePaths.Visible = True
                lblshowSaveToFileName.Text = gfileNameToSaveTo_FullPath
                Panel3.Size = New System.Drawing.Size(384, 120)
                Panel3.Location = New System.Drawing.Point(0, 0)
                Panel3.Visible = True
                Panel2.Visible = False
                btnImportNow.Text = "Save"
                btnImportNow.BackColor = SystemColors.Control
                btnImportNow.Visible = True
                btnImportNow.Enabled = False
                btnNext.Visible = False

            Else
                ' No typed name means an existing list was clicked. Its name is already in
                ' gfileNameToSaveTo_NameOnly_NoExtension from the SelectedIndexChanged handler.
                Panel4.Size = New System.Drawing.Size(384, 120)
                Panel4.Location = New System.Drawing.Point(0, 0)
                Panel4.Visible = True
                Panel2.Visible = False
                btnImportNow.Text = "Import Now!"
                btnImportNow.Visible = True
                btnImportNow.BackColor = Color.LightGray
                btnImportNow.Enabled = False
                btnNext.Enabled = False
                btnNext.Visible = False

                ' Both options are cleared so that an earlier visit to this page cannot leave one
                ' checked while Import Now! is disabled. The user has to click one again.
                optOverWriteFIle.Checked = False
                optAppendFile.Checked = False

                '=====================================================
                '=====================================================
                gfileNameToSaveTo_NameOnly_WithExtension = gfileNameToSaveTo_NameOnly_NoExtension & "." & gFileExtension
                ' The full target path is rebuilt from the list name in the same way as on the
                ' new-file branch.
                gfileNameToSaveTo_FullPath = ProgramPath & "\" & gfileNameToSaveTo_NameOnly_WithExtension

                ' Keeps the main form's list selection in step with the list being imported into.
                FormMain.cboListOfKeepers.SelectedItem = gfileNameToSaveTo_NameOnly_NoExtension

            End If
        ElseIf Panel3.Visible = False Then
            ' This branch is reached only when Panel1, Panel2 and Panel3 are all hidden. It
            ' applies only while the export page shows.
            If pnlExport1.Visible = True Then
                Dim tempChecked As Integer = 0
                Dim indexOfChecked As Integer

                ' Only checked items with non-blank text are counted. Checking just a blank entry
                ' still gives zero and stops the export.
                For Each indexOfChecked In chklstKeepersToExport.CheckedIndices
                    If chklstKeepersToExport.Items(indexOfChecked) <> "" Then
                        tempChecked += 1
                    End If
                Next indexOfChecked
                If tempChecked = 0 Then
                    MsgBox("Nothing selected to Export!" & vbNewLine & _
                    "Please check the file names to the left that you wish to Export", MsgBoxStyle.Exclamation, strMessageBoxTitle)
                    Exit Sub
                End If

                ' The empty test uses the raw text but the directory test trims it. A path of only
                ' spaces passes here and is then rejected at the Exists check.
                If txtExportPath.Text = "" Then
                    MsgBox("Please select a destination path.", MsgBoxStyle.Exclamation, _
                    "The Lottery Picker 2007 Export error")
                    Exit Sub
                End If
                If (Not (System.IO.Directory.Exists(Trim(txtExportPath.Text)))) Then
                    MsgBox("The Dstination path is not valid.", MsgBoxStyle.Exclamation, _
                    "The Lottery Picker 2007 Export error")
                    Exit Sub
                End If

                ' Runs only after at least one non-blank list is checked and the folder exists.
                ExportKeepers()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Back mirrors Next. Import page 1 and the export page return to the welcome panel (Panel5),
    ''' and both final import pages return to page 2.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If Panel1.Visible = True Then
            btnBack.Visible = False
            Panel5.Visible = True
            Panel1.Visible = False
            btnNext.Visible = False
            Me.Text = strMessageBoxTitle

        ElseIf Panel2.Visible = True Then
            Panel1.Size = New System.Drawing.Size(384, 120)
            Panel1.Location = New System.Drawing.Point(0, 0)
            Panel1.Visible = True
            Panel2.Visible = False
            btnNext.Visible = True
            btnNext.Enabled = True
            btnImportNow.Visible = False
            '----- hide the analyze button
            btnAnalyzeImportButton.Visible = False
            chkConfirmFilePaths.Visible = False
            lblConfirmFilePaths.Visible = False

        ElseIf Panel3.Visible = True Then
            Panel2.Size = New System.Drawing.Size(384, 120)
            Panel2.Location = New System.Drawing.Point(0, 0)
            Panel2.Visible = True
            Panel3.Visible = False
            btnBack.Visible = True
            btnImportNow.Visible = False
            btnAnalyzeImportButton.Visible = False
            chkConfirmFilePaths.Visible = False
            lblConfirmFilePaths.Visible = False
            chkConfirmFilePaths.Checked = False
            btnNext.Visible = True
            btnNext.Enabled = True

        ElseIf Panel4.Visible = True Then
            Panel2.Size = New System.Drawing.Size(384, 120)
            Panel2.Location = New System.Drawing.Point(0, 0)
            Panel2.Visible = True
            Panel4.Visible = False
            btnBack.Visible = True
            btnImportNow.Visible = False
            btnAnalyzeImportButton.Visible = False
            btnNext.Visible = True
            btnNext.Enabled = True
            ' Clears the overwrite/append message so it does not show on the next visit.
            lblTellUserWhatTheyHaveChoosen.Visible = False

        ElseIf pnlExport1.Visible = True Then
            Me.Text = strMessageBoxTitle
            btnBack.Visible = False
            btnNext.Visible = False
            Panel5.Visible = True
            pnlExport1.Visible = False
            lblConfirmFilePaths.Visible = False
            chkConfirmFilePaths.Visible = False
        End If
    End Sub
    Private Sub frmImportFiles_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
    End Sub
    ''' <summary>
    ''' Next is enabled whenever the new-name box holds any text. Whether the name is valid is
    ''' checked only when Next is clicked.
    ''' </summary>
    Private Sub txtImportFileNameToSaveTo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImportFileNameToSaveTo.KeyUp
        If Len(txtImportFileNameToSaveTo.Text) > 0 Then
            btnNext.Enabled = True
        Else
            btnNext.Enabled = False
        End If
    End Sub
    Private Sub lstListOfSavedKeeperFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstListOfSavedKeeperFiles.SelectedIndexChanged
        ' The stored name is what the Panel4 branch of btnNext_Click and the option messages use.
        gfileNameToSaveTo_NameOnly_NoExtension = lstListOfSavedKeeperFiles.SelectedItem
    End Sub
    ''' <summary>
    ''' A path is accepted for analysis only if it contains a dot that is not its last character.
    ''' IndexOf finds the first dot. For "nums.txt" the dot is at 4 and the last index is 7, so the
    ''' path is accepted; "nums." has both at 4 and is refused; "a.b." has its first dot at 1 and
    ''' its last index at 3, so it is accepted. Next is disabled in every branch.
    ''' </summary>
    Private Sub txtImportFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImportFileName.TextChanged
        Dim charToCheckFor As Char
        Dim txtLocal As String = txtImportFileName.Text
        Dim intLocalLen As Integer = Len(txtImportFileName.Text) - 1
        charToCheckFor = "."
        Dim intLocal As Integer = -1

        intLocal = txtLocal.IndexOf(charToCheckFor)

        If intLocal <> -1 Then
            If intLocalLen > intLocal Then
                ' The import path is recorded before analysis so that the analyze step and the
                ' import read the same global path.
                gFileNameToImport_FullPath = txtLocal
                btnNext.Enabled = False
                btnAnalyzeImportButton.Visible = True
            Else
                btnNext.Enabled = False
                btnAnalyzeImportButton.Visible = False
            End If
        Else
            btnNext.Enabled = False
            btnAnalyzeImportButton.Visible = False
            lblInfo.Text = ""
        End If
    End Sub
    Private Sub btnAnalyzeImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyzeImportButton.Click
        AnalyzingNumberFileThread()
    End Sub
    ''' <summary>
    ''' MouseDown, not CheckedChanged, is what enables Import Now! and builds the message. So a
    ''' mouse click on the option is how the user arms the button.
    ''' </summary>
    Private Sub optAppendFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles optAppendFile.MouseDown
        btnImportNow.BackColor = Color.Green
        btnImportNow.Enabled = True
        lblTellUserWhatTheyHaveChoosen.Text = "Appending numbers to existing file " & ControlChars.Quote & gfileNameToSaveTo_NameOnly_NoExtension & ControlChars.Quote & ".  Click Import Now! to confirm..."
        '----------------
        CallBeeper()
        '----------------
        lblTellUserWhatTheyHaveChoosen.Visible = True
    End Sub
    Private Sub optOverWriteFIle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles optOverWriteFIle.MouseDown
        btnImportNow.BackColor = Color.Green
        btnImportNow.Enabled = True
        lblTellUserWhatTheyHaveChoosen.Text = "Overwriting Keeper File " & ControlChars.Quote & gfileNameToSaveTo_NameOnly_NoExtension & ControlChars.Quote & ".  Click Import Now! to confirm..."
        '----------------
        CallBeeper()
        '----------------
        lblTellUserWhatTheyHaveChoosen.Visible = True

    End Sub
    ''' <summary>
    ''' One checkbox serves both the new-file page and the export page. Each visible page gets its
    ''' own enable/disable of Save (btnImportNow) or Next.
    ''' </summary>
    Private Sub chkConfirmFilePaths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfirmFilePaths.CheckedChanged
        If chkConfirmFilePaths.Checked = True Then
            If Panel3.Visible = True Then
                lblConfirmFilePaths.Text = "Click Save to Finish"
                lblConfirmFilePaths.ForeColor = Color.Green
                btnImportNow.Enabled = True
                btnImportNow.BackColor = Color.Green
            End If
            If pnlExport1.Visible = True Then
                If txtExportPath.Text <> "" Then
                    lblConfirmFilePaths.Text = "Click Save to Finish"
                    lblConfirmFilePaths.ForeColor = Color.Green
                    btnNext.Enabled = True
                    btnNext.BackColor = Color.Green
                Else
                    MsgBox("Export Path Not Present.", MsgBoxStyle.Exclamation, _
                    "The Lottery Picker 2007 Export Error (Path Missing)")
                    ' Unchecking here raises this handler again. Its else branch then resets the
                    ' label and keeps Next disabled.
                    chkConfirmFilePaths.Checked = False
                End If
            End If
        Else
            If Panel3.Visible = True Then
                lblConfirmFilePaths.Text = "Confirm Import Paths"
                lblConfirmFilePaths.ForeColor = Color.Red
                btnImportNow.BackColor = SystemColors.Control
                btnImportNow.Enabled = False
            End If
            If pnlExport1.Visible = True Then
                lblConfirmFilePaths.Text = "Confirm Export Path"
                lblConfirmFilePaths.ForeColor = Color.Red
                btnNext.BackColor = SystemColors.Control
                btnNext.Enabled = False
            End If
        End If
    End Sub
    Private Sub optOverWriteFIle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOverWriteFIle.CheckedChanged

    End Sub
    Private Sub txtImportFileNameToSaveTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImportFileNameToSaveTo.TextChanged
    End Sub
    Private Sub RBWelcomeCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBWelcomeCancel.Click
        ' Cancel on the welcome page just closes the form.
        Me.Close()
    End Sub
    Private Sub RBWelcomeExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBWelcomeExport.Click
        ' When ProgramDisabled is set, export is refused and the main form's unregistered-user
        ' notice is shown instead.
        If ProgramDisabled = True Then
            FormMain.UnRegisteredUserInfo()
            Exit Sub
        End If
        ' ImportKeepers runs first, and then Next is relabeled Save and held disabled until the
        ' path is confirmed.
        ImportKeepers()
        btnNext.Text = "Save"
        btnNext.Enabled = False
        btnNext.Visible = True
        btnNext.BackColor = SystemColors.Control
        ' The last export folder is read from the per-user application settings and used to preset
        ' both the folder dialog and the path box.
        If GetSetting("The Lottery Picker", "Program Settings", "LastExportedFilePath", "") <> "" Then
            gLastExportedPath = GetSetting("The Lottery Picker", "Program Settings", "LastExportedFilePath", "")
            FBD_ExportFilePathFinder.SelectedPath = gLastExportedPath
            txtExportPath.Text = gLastExportedPath
        End If
        Me.Text = "Export Files"
        pnlExport1.Visible = True
        Panel5.Visible = False
        btnBack.Visible = True
        ' The welcome radio button is unchecked again so the same choice can be clicked on a later
        ' return.
        RBWelcomeExport.Checked = False
        chkConfirmFilePaths.Location = New System.Drawing.Point(183, 124)
        lblConfirmFilePaths.Location = New System.Drawing.Point(21, 120)
        lblConfirmFilePaths.Text = "Confirm Export Path"
        chkConfirmFilePaths.Visible = True
        lblConfirmFilePaths.Visible = True
        chkConfirmFilePaths.Checked = False

    End Sub
    Private Sub RBWelcomeImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBWelcomeImport.Click
        Me.Text = "Import Files"
        Panel1.Visible = True
        btnBack.Visible = True
        ' Clearing the import path also fires its TextChanged handler, which hides the analyze
        ' button and disables Next.
        txtImportFileName.Text = ""
        Panel5.Visible = False
        RBWelcomeImport.Checked = False
    End Sub
    ''' <summary>
    ''' Browses for an export folder, starting from the last one if it still exists. A new choice
    ''' resets the confirm box, so the new path must be confirmed before Save is enabled.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (System.IO.Directory.Exists(gLastExportedPath)) = True Then
            FBD_ExportFilePathFinder.SelectedPath = gLastExportedPath
        End If
        If FBD_ExportFilePathFinder.ShowDialog() = Windows.Forms.DialogResult.OK Then
            gLastExportedPath = FBD_ExportFilePathFinder.SelectedPath
            txtExportPath.Text = gLastExportedPath
            btnNext.Text = "Save"
            btnNext.Enabled = False
            chkConfirmFilePaths.Location = New System.Drawing.Point(183, 124)
            lblConfirmFilePaths.Location = New System.Drawing.Point(21, 120)
            chkConfirmFilePaths.Checked = False
            lblConfirmFilePaths.Text = "Confirm Export Path"
            chkConfirmFilePaths.Visible = True
            lblConfirmFilePaths.Visible = True
        End If
    End Sub
    Private Sub btnCheckUnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckUnCheckAll.Click
        Dim i As Integer = 0
        ' The button's caption holds the toggle state: "UnCheck All" clears every item, and any
        ' other caption checks every item.
        If btnCheckUnCheckAll.Text = "UnCheck All" Then
            For i = 0 To chklstKeepersToExport.Items.Count - 1
                chklstKeepersToExport.SetItemChecked(i, False)
            Next i
            btnCheckUnCheckAll.Text = "Check All"
        Else
            For i = 0 To chklstKeepersToExport.Items.Count - 1
                chklstKeepersToExport.SetItemChecked(i, True)
            Next i
            btnCheckUnCheckAll.Text = "UnCheck All"
        End If
    End Sub
    Private Sub RBWelcomeImport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBWelcomeImport.CheckedChanged
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
    End Sub
    ''' <summary>
    ''' Opens the help page for the visible panel by starting IExplore.exe with a path under
    ''' ProgramPath. Only the first visible panel in this order is used. Any failure to start the
    ''' browser is caught and shown as a message.
    ''' </summary>
    Private Sub btnImportHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportHelp.Click
        Try
            If Panel1.Visible = True Then
                System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Import\Import2.htm")
            ElseIf Panel2.Visible = True Then
                System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Import\Import3.htm")
            ElseIf Panel3.Visible = True Then
                System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Import\Import4a.htm")
            ElseIf Panel4.Visible = True Then
                System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Import\Import4b.htm")
            ElseIf Panel5.Visible = True Then
                System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Import\Import1.htm")
            ElseIf pnlExport1.Visible = True Then
                System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Import\ExportNumbers.htm")
            End If
        Catch ex As System.Exception
            MsgBox("Error opening help files..." & ControlChars.NewLine & _
           ControlChars.NewLine & _
            "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & ControlChars.NewLine & _
            ControlChars.NewLine & _
            "Check your firewall settings, Restart this program, and try again." & ControlChars.NewLine & _
            "ERROR NUMBER = HH654R65RGR", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & _
           "Unable to open web browser")
        End Try
    End Sub
    Private Sub frmImportFiles_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Integer = e.KeyValue
        Select Case KeyCode
            ' F1 always opens the first import help page, whatever panel is showing. Errors are
            ' handled in the same way as in the help button handler.
            Case System.Windows.Forms.Keys.F1
                Try
                    System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Import\Import1.htm")
                Catch ex As System.Exception
                    MsgBox("Error opening help files..." & ControlChars.NewLine & _
                    ControlChars.NewLine & _
                    "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & ControlChars.NewLine & _
                    ControlChars.NewLine & _
                    "Check your firewall settings, Restart this program, and try again." & ControlChars.NewLine & _
                    "ERROR NUMBER = HHJJWKWR569854", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & _
                    "Unable to open web browser")
                End Try
        End Select
    End Sub
    Private Sub RBWelcomeExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBWelcomeExport.CheckedChanged

    End Sub
#End Region
End Class
