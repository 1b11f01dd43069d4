Imports System.Drawing.Printing
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Dim gProgrammerInitialsAct As System.Int32

    '***********************************************************
    '
    '   Program:        The Lottery Picker
    '
    '   Purpose:        The Lottery Picker is a database system
    '                   that is designed to assist the user
    '                   in selecting winning numbers.
    '
    '***********************************************************

    Public Function FinishingAddingNewAllNumbers()

        ' Rebuilds AllNumbers from the current drawings first, so the bounds and column 7 dates
        ' read below describe the list as it is now.
        AddNumbersToArray()

        Dim LastDate As Integer = AllNumbers.GetUpperBound(0)
        Dim FirstDate As Integer = AllNumbers.GetLowerBound(0)
        Dim EndDate As String = AllNumbers(LastDate, 7)
        Dim BegDate As String = AllNumbers(FirstDate, 7)

        ' The date from the highest row of AllNumbers is shown first, then the date from row 0.
        ProgBar.Text = "Drawings from " & EndDate & " to " & BegDate

        ' A custom (modified) date range gets its own icon and tooltip and skips the database
        ' check. The check below only makes sense when the full database is loaded.
        If gModifiedNumberRangeCurrentlyLoaded = True Then
            ProgBar.Icon = New System.Drawing.Icon("MISC15.ICO")
            ProgBar.ToolTipText = "Custom dates loaded..."

        Else

            ProgBar.Icon = New System.Drawing.Icon("MISC13.ICO")
            ProgBar.ToolTipText = "Full database dates loaded..."

            Dim FormWidth As Object = SystemInformation.WorkingArea.Width

            ' Make sure that the Matrix has not been set to a value for a date AFTER
            ' the first drawing in the database.

            Dim StartingDBDate As Date
            ' Takes the last 10 characters of the oldest list item (index gTotalDrawingsLoaded -
            ' 1) as its date. This needs at least one drawing loaded and a date-parsable tail, or
            ' CInt/CDate throws.
            StartingDBDate = CDate(Microsoft.VisualBasic.Right(CStr(Me.lstAllNumbers.Items(CInt(gTotalDrawingsLoaded - 1))), 10))
            ' Any difference between the oldest drawing's date and gMatrixChangeDate stops the
            ' program. The message is shown through InputBox, placed near the centre of the
            ' working area, and End then terminates without normal form closing.
            If StartingDBDate <> gMatrixChangeDate Then
                Dim Dmsg1, Dtitle, Dhelp As String
                Dmsg1 = "ERROR: 5568777" & vbCrLf &
                        "The Lottery Database is corrupt..." & vbCrLf & vbCrLf &
                        "Please re-install The Lottery Picker 2007" & vbCrLf & vbCrLf &
                        "The program will now Terminate."

                Dtitle = "The Lottery Picker 2007" ' Set title.
                Dhelp = "Please re-install The Lottery Picker 2007" ' Set default text.
                ' Display DBMESSAGE.
                InputBox(Dmsg1, Dtitle, Dhelp, SystemInformation.WorkingArea.Width / 2 - 175, SystemInformation.WorkingArea.Height / 2 - 235)
                End ' End the Program
            End If
        End If

        ' These string builders run last so they read the freshly rebuilt AllNumbers.
        MakeStringOf_AllPowerballs()
        MakeStringOf_AllWhiteNumbers(Me)
    End Function

    ''' <summary>
    ''' Shared by both list boxes. On a single right click it moves the selection to the row under
    ''' the pointer, so the context menu command acts on that row. Any other click clears the flag.
    ''' The sender is late-bound, so any control passed here must expose IndexFromPoint and
    ''' SelectedIndex.
    ''' </summary>
    Public Function MouseDownAllControls_ContextMenuOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        '  Just select a row if it is right clicked...

        If e.Clicks = 1 And e.Button = MouseButtons.Right Then
            ' Set on a right click in either list box, not only lstAllNumbers.
            gRightMouseButtonClickedInAllNumbersListBox = True ' used to detect which list box was clicked on when the context menu is requested.
            Dim IndexClicked As Object = sender.IndexFromPoint(New Point(e.X, e.Y))
            ' IndexFromPoint returns -1 below the last row, which leaves nothing selected.
            sender.SelectedIndex = sender.IndexFromPoint(New Point(e.X, e.Y))
        Else
            gRightMouseButtonClickedInAllNumbersListBox = False ' used to detect which list box was clicked on when the context menu is requested.

        End If

    End Function
    Private Sub lstAllNumbers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAllNumbers.MouseDown
        ' Passes the list box itself rather than sender, so the shared handler always works on
        ' this control.
        MouseDownAllControls_ContextMenuOperations(lstAllNumbers, e)
    End Sub


    Private Sub lstKeepers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstKeepers.MouseDown
        MouseDownAllControls_ContextMenuOperations(lstKeepers, e)
    End Sub

    Private Sub frmMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
    End Sub

    Private Sub frmMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
    End Sub

    Private Sub frmMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

    End Sub
    ''' <summary>
    ''' The colour changes give a hover highlight; MouseLeave restores blue.
    ''' </summary>
    Private Sub LinkLabel2_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel2.MouseEnter
        LinkLabel2.LinkColor = Color.White
    End Sub


    Private Sub LinkLabel2_MouseLeave(sender As Object, e As EventArgs) Handles LinkLabel2.MouseLeave
        LinkLabel2.LinkColor = Color.Blue
    End Sub

    Private Sub LinkLabel3_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel3.MouseEnter
        LinkLabel3.LinkColor = Color.Green

    End Sub

    Private Sub LinkLabel3_MouseLeave(sender As Object, e As EventArgs) Handles LinkLabel3.MouseLeave

        LinkLabel3.LinkColor = Color.Blue
    End Sub


    Private Sub btnAllMatching_MouseEnter(sender As Object, e As EventArgs) Handles btnAllMatching.MouseEnter

    End Sub
    Private Sub btnAllMatching_MouseLeave(sender As Object, e As EventArgs) Handles btnAllMatching.MouseLeave

    End Sub


    ''' <summary>
    ''' Draws one page of the keeper file, one line per row, for as many rows as fit in the margin
    ''' area. For example, a 900-unit margin height and a 16-unit font give 56.25, so rows 0 through
    ''' 56 are drawn.
    ''' </summary>
    Protected Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As _
    System.Drawing.Printing.PrintPageEventArgs)
        Dim linesPerPage As Single = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim line As String = Nothing

        ' Calculate the number of lines per page.
        linesPerPage = e.MarginBounds.Height / printFont.GetHeight(e.Graphics)

        ' Print each line of the file.

        line = streamToPrint.ReadLine()
        While count < linesPerPage
            yPos = topMargin + (count _
            * printFont.GetHeight(e.Graphics))
            e.Graphics.DrawString(line, printFont, Brushes.Black, _
               leftMargin, yPos, New StringFormat())
            count += 1
            If count < linesPerPage Then
                ' No read happens after the final row, so the reader's position is where the next
                ' page starts.
                line = streamToPrint.ReadLine()
            End If
        End While

        ' If more lines exist, print another page.
        If streamToPrint.Peek() >= 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        ' Each print run starts from the top of the keeper file.
        streamToPrint.DiscardBufferedData()
        streamToPrint.BaseStream.Seek(0, SeekOrigin.Begin)
    End Sub
#Region " Routines === MenuBar Options"

    Private Sub MenuFileSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFileSave.Click
        ' Each menu action stops the flashing-selection timer first, so it does not keep firing
        ' while another operation or dialog runs.
        TimerFlashNewNumberSelection.Stop()
        SaveFile()
    End Sub

    Private Sub MenuFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the keeper file and shows a maximised print preview. Rendering happens inside
    ''' ShowDialog, so the reader has to stay open until the dialog returns.
    ''' </summary>
    Private Sub mnuFilePrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrintPreview.Click
        TimerFlashNewNumberSelection.Stop()
        ' Use the PrintPreviewDialog to print the document.
        Dim PV As New PrintPreviewDialog
        Dim document As New PrintDocument
        Try


            ' The file is looked up in the program folder. An open
            ' failure skips the inner Try and is reported by the outer Catch.
            streamToPrint = New StreamReader(ProgramPath & "\" & gKeeperFile)
            Try
                printFont = New Font("Arial", 10)
                ' PrintPage calls go to the shared handler, which reads from streamToPrint and
                ' printFont. Both must be set before the preview renders.
                AddHandler document.PrintPage, AddressOf Me.PrintDocument1_PrintPage
                AddHandler document.BeginPrint, AddressOf Me.PrintDocument1_BeginPrint
                PV.Document = document

                PV.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
                PV.WindowState = FormWindowState.Maximized

                PV.ShowDialog()


            Finally
                ' Closed whether or not the preview throws, which releases the keeper file.
                streamToPrint.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show("An error occurred printing the file - " & ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Unregistered users are turned away before anything is opened. Otherwise it opens the keeper
    ''' file and sends it to the printer chosen in PrintDialog1.
    ''' </summary>
    Private Sub mnuFilePrintKeepers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrintKeepers.Click
        If ProgramDisabled Then
            UnRegisteredUserInfo()
            Exit Sub
        End If
        TimerFlashNewNumberSelection.Stop()

        ' Use the PrintPreviewDialog to print the document.
        Dim PV As New PrintPreviewDialog
        Dim document As New PrintDocument

        Try
            streamToPrint = New StreamReader(ProgramPath & "\" & gKeeperFile)
            Try
                printFont = New Font("Arial", 10)
                AddHandler document.PrintPage, AddressOf Me.PrintDocument1_PrintPage

                PrintDialog1.Document = document
                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Print runs the PrintPage calls before returning, so the Finally below closes
                    ' the reader only after the last page.
                    document.Print()
                End If


            Finally
                streamToPrint.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show("An error occurred printing the file - " & ex.Message)
        End Try


    End Sub
    Private Sub mnuFilePrintPlaySlips_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrintPlaySlips.Click
        TimerFlashNewNumberSelection.Stop()
        LoadFormPrint()
    End Sub


    Private Sub MenuSettingsSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSettingsSettings.Click
        TimerFlashNewNumberSelection.Stop()
        LoadFormSettings()
    End Sub

    ''' <summary>
    ''' Blocks the TEST files, clears the main form's combo boxes, and opens the keeper form in edit
    ''' mode. EditRequest tells that form to edit rather than add.
    ''' </summary>
    Private Sub mnuEditKeeperRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The comparison is case-insensitive, so "test" and "Test1" are protected too.
        If UCase(Me.cboListOfKeepers.Text) = "TEST" Or UCase(Me.cboListOfKeepers.Text) = "TEST1" Then
            TestFileMessage = "You may not edit the TEST file."
            MsgBox(TestFileMessage, 64, "The Lottery Picker 2007")
            Exit Sub
        End If

        ResetAllComboBoxesOnMainForm(Me)

        EditRequest = True

        UsingTimer_TOpen_ForFormAddKeeper = True
        FK = New frmAddKeeperNumbers(Me)
        ' TOpen is enabled before the modal ShowDialog, so its ticks run while the edit form is
        ' open.
        TOpen.Enabled = True

        FK.ShowDialog()
        ' Any error raised while disposing the form is ignored.
        On Error Resume Next
        FK.Dispose()

    End Sub


    ''' <summary>
    ''' Puts the selected keeper row on the clipboard and repeats it in lstShowSelected. A success
    ''' note goes in lblShowNumberAdded, and Timer2 is started.
    ''' </summary>
    Private Sub mnuCopyKeeperRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim TempObject As New DataObject()


        Try
            TempObject.SetData(lstKeepers.SelectedItem)
            ' The True argument keeps the data on the clipboard after the program exits.
            Clipboard.SetDataObject(TempObject, True)


            lstShowSelected.Items.Clear() ' Clear all numbers so that the new user number may be displayed.

            ' Three blank rows push the message below the top of lstShowSelected.
            For IteratorZero As Integer = 0 To 2
                lstShowSelected.Items.Add("") ' Clear out previous displayed numbers
            Next IteratorZero
            lstShowSelected.Items.Add("The number:")
            lstShowSelected.Items.Add(lstKeepers.SelectedItem)
            lstShowSelected.Items.Add("has been copied to")
            lstShowSelected.Items.Add("the clipboard.")
        Catch ex As Exception
            ' Show an error message.
            MsgBox("Number not copied... ERROR " & ex.Message & vbCrLf & "Attempted Number: " & lstKeepers.SelectedItem)
            ' On failure the success label and Timer2 are skipped.
            Exit Sub
        End Try

        lblShowNumberAdded.Text = "Number copied to clipboard"

        lblShowNumberAdded.Visible = True

        Timer2.Enabled = True ' Starts Timer in this module.


    End Sub

    ''' <summary>
    ''' Blocks the TEST files, then hands deletion of the selected keeper row to DeleteOneKeeperRow.
    ''' </summary>
    Private Sub mnuDeleteKeeperRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If UCase(Me.cboListOfKeepers.Text) = "TEST" Or UCase(Me.cboListOfKeepers.Text) = "TEST1" Then
            TestFileMessage = "You may not delete numbers from the TEST file."
            MsgBox(TestFileMessage, 64, "The Lottery Picker 2007")
            Exit Sub
        End If

        DeleteOneKeeperRow()

    End Sub


    ''' <summary>
    ''' Deletes the whole current keeper file from ProgramPath after confirmation. It then updates
    ''' the lists and status bar, and selects the next file in cboListOfKeepers or clears the saved
    ''' choice if none remain.
    ''' </summary>
    Private Sub mnuKeepersClearNumbers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKeepersClearNumbers.Click
        If ProgramDisabled Then
            UnRegisteredUserInfo()
            Exit Sub
        End If
        Dim DeleteKeeperFileButtonClicked As Integer
        TimerFlashNewNumberSelection.Stop()
        If Not IsDatabaseUpToDate(Me) Then Exit Sub
        If gKeeperFile = "" Then Exit Sub

        Dim strTempFileName As String = ProgramPath & "\" & gKeeperFile

        ' 36 + 256 + 4096 is Yes/No with a question icon, No as the default button, and
        ' system-modal. The answer is 6 for Yes and 7 for No. Mid drops the last four characters,
        ' so "Mine.txt" is shown as "Mine".
        DeleteKeeperFileButtonClicked = MsgBox("This action will permanently delete this file and all numbers saved within it." & vbCrLf & _
                                                vbCrLf & "Sure to DELETE Keeper File " & Chr(34) & _
                                                Mid(gKeeperFile, 1, Len(gKeeperFile) - 4) & Chr(34) & " ?", 36 + 256 + 4096, "The Lottery Picker 2007")

        Try

            Select Case DeleteKeeperFileButtonClicked
                ' The screen is cleared and DeletedKeeperFile is set before Kill runs. If Kill
                ' throws, the Catch below runs with that state already changed.
                Case 6

                    lblDisplayUsersSelectedNumbers.Hide()
                    Me.lstKeepers.Items.Clear()
                    Me.NumberOfKeepers.Text = "0 Keepers"

                    lblShowNumberAdded.Text = "File Deleted: " & vbCrLf & "(" & Mid(gKeeperFile, 1, Len(gKeeperFile) - 4) & ")"
                    lblShowNumberAdded.Visible = True
                    Timer2.Enabled = True ' Starts Timer in this module.
                    DeletedKeeperFile = True
                    Kill(strTempFileName) ' Do the deletion

                    lstShowSelected.Items.Clear() ' Clear all numbers so that the new user number may be displayed.

                    For IteratorZero As Integer = 0 To 2
                        lstShowSelected.Items.Add("") ' Clear out previous displayed numbers
                    Next
                    lstShowSelected.Items.Add("You just deleted")
                    lstShowSelected.Items.Add("a Keeper file.  To")
                    lstShowSelected.Items.Add("create a new one,")
                    lstShowSelected.Items.Add("click the filing")
                    lstShowSelected.Items.Add("cabinet icon above.")
                    lstShowSelected.Items.Add("")
                    lstShowSelected.Items.Add("To learn more,")
                    lstShowSelected.Items.Add("press F1 for Help")
                    cboListOfKeepers.Items.Remove(cboListOfKeepers.SelectedItem) ' Remove the file from the combo box
                    ' A nonzero item count is treated as True, so the first remaining file is
                    ' selected.
                    If cboListOfKeepers.Items.Count Then
                        cboListOfKeepers.SelectedIndex = 0
                    Else
                        cboListOfKeepers.Text = "Click to make a file"

                        ' With no files left, the empty name is written to the registry setting
                        ' read as the last keeper file, so no file is expected next time.
                        gKeeperFile = ""
                        SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", gKeeperFile)
                    End If

                Case 7
                    Exit Sub
            End Select


        Catch ex As Exception
            ' Error 53 is file-not-found. The file is still removed from the combo box so the list
            ' matches the folder.
            If Err.Number = 53 Then
                MsgBox("Error while trying to delete file " & Chr(34) & gKeeperFile & Chr(34) & "..." & vbCrLf & vbCrLf & "ERROR: " & Err.Description, 16, "The Lottery Picker 2007")
                cboListOfKeepers.Items.Remove(cboListOfKeepers.SelectedItem) ' Remove the file from the combo box

                If cboListOfKeepers.Items.Count Then
                    cboListOfKeepers.SelectedIndex = 0
                End If
            Else
                MsgBox("Error while trying to clear Saved Numbers..." & vbCrLf & vbCrLf & "ERROR: " & Err.Description, 16, "The Lottery Picker 2007")
            End If
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Checks registration and that the database is current, refuses the TEST files, then opens the
    ''' add-keeper form.
    ''' </summary>
    Private Sub mnuKeepersAddKeeperNumbers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKeepersAddKeeperNumbers.Click
        TimerFlashNewNumberSelection.Stop()
        If ProgramDisabled Then
            UnRegisteredUserInfo()
            Exit Sub
        End If
        If Not IsDatabaseUpToDate(Me) Then Exit Sub


        If UCase(Me.cboListOfKeepers.Text) = "TEST" Or UCase(Me.cboListOfKeepers.Text) = "TEST1" Then
            TestFileMessage = "You may not Add numbers to the TEST file."
            MsgBox(TestFileMessage, 64, "The Lottery Picker 2007")
            Exit Sub
        End If
        LoadfrmAddKeeperNumbers()
    End Sub

    ''' <summary>
    ''' After the registration and up-to-date checks, opens the matching numbers form with the
    ''' "Click" argument.
    ''' </summary>
    Private Sub mnuKeepersCheckNumbers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKeepersCheckNumbers.Click
        TimerFlashNewNumberSelection.Stop()
        If ProgramDisabled Then
            UnRegisteredUserInfo()
            Exit Sub
        End If
        If Not IsDatabaseUpToDate(Me) Then Exit Sub

        LoadFormMatchingNumbers("Click")

    End Sub

    ''' <summary>
    ''' Refuses the TEST files, then opens the new keeper file form with EditRequest set so it runs
    ''' as a rename.
    ''' </summary>
    Private Sub mnuRenameKeeperFile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim OrigionalKeeperFileName As String
        OrigionalKeeperFileName = CStr(cboListOfKeepers.SelectedItem)

        If UCase(Me.cboListOfKeepers.Text) = "TEST" Or UCase(Me.cboListOfKeepers.Text) = "TEST1" Then
            TestFileMessage = "You may not rename to the TEST file."
            MsgBox(TestFileMessage, 64, "The Lottery Picker 2007")
            Exit Sub
        End If

        EditRequest = True

        LoadFormfrmNewKeeperFile()

    End Sub

    ''' <summary>
    ''' New drawings may only be added while the full database is loaded, not a custom date range.
    ''' </summary>
    Private Sub mnuLotteryAddDrawing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLotteryAddDrawing.Click
        TimerFlashNewNumberSelection.Stop()


        If gModifiedNumberRangeCurrentlyLoaded = True Then
            MsgBox("You cannot add a new drawing while you have a modified number range loaded as " & _
                   "the current database." & vbCrLf & vbCrLf & _
                                "Please reload the full database then add the new drawings", 48, "The Lottery Picker 2007")
        Else
            LoadfrmAdd_All_Files()
        End If
    End Sub

    Private Sub mnuLotteryWWWDotPowerballDotCom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLotteryWWWDotPowerballDotCom.Click
        TimerFlashNewNumberSelection.Stop()
        Dim URLStr As String
        ' gGAME picks the results page: "PB" opens DefaultURL and "MM" opens DefaultURLMM.
        Select Case gGAME
            Case "PB" : URLStr = DefaultURL
            Case "MM" : URLStr = DefaultURLMM
        End Select
        Try
            ' The browser is started with the URL, as the help pages are. A failure is shown as a
            ' message rather than ending the program.
            Process.Start("IExplore.exe", URLStr)
        Catch ex As Exception
            ' Show an error message.
            MsgBox("Can't load Web page" & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                   "Please check your firewall settings and allow this program permission to access the internet", 0, "The Lottery Picker 2007")
        End Try
    End Sub

    Private Sub mnuGamePB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGamePB.Click
        TimerFlashNewNumberSelection.Stop()
        SwitchToPowerball()
    End Sub

    Private Sub mnuGameMM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGameMM.Click
        TimerFlashNewNumberSelection.Stop()
        SwitchToMegaMillions()
    End Sub

    Private Sub MenuHelpAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuHelpAbout.Click
        TimerFlashNewNumberSelection.Stop()
        LoadFormAbout()
    End Sub

    Private Sub MenuHelpHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuHelpHelp.Click
        TimerFlashNewNumberSelection.Stop()
        Try
            ' Help is the index.htm page in the program folder, opened explicitly in Internet
            ' Explorer.
            Process.Start("IExplore.exe", ProgramPath & "\index.htm")
        Catch ex As Exception
            ' Show an error message.
            MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings and try again." & vbCrLf & "ERROR NUMBER = H54984135ERFS5", 48, "The Lottery Picker 2007" & "Unable to open web browser")
        End Try
    End Sub

    Private Sub MenuHelpRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuHelpRegister.Click
        TimerFlashNewNumberSelection.Stop()
        lblDisplayUsersSelectedNumbers.Hide()
        LoadFormRegister()
    End Sub

    Private Sub mnuCheckForUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdates.Click
        TimerFlashNewNumberSelection.Stop()
        ' Marks the update check as user-requested before the update form opens.
        ManuallyCheckForUpdates = True

        LoadFormCheckUpdates()
    End Sub

    ''' <summary>
    ''' Deletes only the newest drawing, the top row of lstAllNumbers, after confirmation. It then
    ''' rebuilds AllNumbers, shrinks the related combo boxes, refreshes the status bar and saves the
    ''' database.
    ''' </summary>
    Private Sub mnuDeleteAllFilesRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer, strMsg As String, DeleteLastDBRow As Integer
        ' A custom date range is only part of the database, so deleting from it is refused.
        If gModifiedNumberRangeCurrentlyLoaded = True Then
            MsgBox("You cannot delete a drawing while you have a modified number range loaded as " & _
                   "the current database." & vbCrLf & vbCrLf & _
                                "Please reload the full database then you may delete a drawing.", 48, "The Lottery Picker 2007")
            Exit Sub

        End If

        strMsg = "Sure to delete this row containing " & Me.lstAllNumbers.SelectedItem & " from the list?"

        ' Do not allow the user to delete a drawing that is not the very last drawing that data was added
        ' to.  This prevents a destructive editing of the database.
        Dim DBIterator As Integer
        DBIterator = Me.lstAllNumbers.SelectedIndex
        ' Any selection other than row 0 is refused, including no selection (-1).
        If DBIterator <> 0 Then
            ' Must be selecting an item that is not the last
            ' drawing loaded.  Thus, do not allow deletion.
            MsgBox("You may only delete the last row that was entered, which will be the top most row.", 48, "The Lottery Picker 2007")
            Exit Sub
        End If


        ' 3 + 32 + 256 + 4096 is Yes/No/Cancel with a question icon, the second button as default,
        ' and system-modal. The answers are 6 Yes, 7 No and 2 Cancel.
        DeleteLastDBRow = MsgBox(strMsg, 3 + 32 + 256 + 4096, "Delete Row?")

        Select Case DeleteLastDBRow
            Case 6 'Yes
                ' The count is lowered first so the status bar text below shows the new total. For
                ' example, 1200 drawings becomes "1199 Drawings".
                gTotalDrawingsLoaded -= 1

                Me.TotalRows.Text = gTotalDrawingsLoaded & " Drawings"

                Dim SelectedDate As String = Mid(CStr(Me.lstAllNumbers.SelectedItem), 1, 17)
                Me.lstAllNumbers.Items.Remove(Me.lstAllNumbers.SelectedItem)  'deletes it from listbox.
                ' The array is rebuilt after the list item is removed, so AllNumbers no longer
                ' holds the deleted drawing when the dates are read below.
                AddNumbersToArray()

                i += 1

                ' Each combo drops its final item for the one drawing removed. cboNumDrawToAverage
                ' goes back to its first entry, since the old selection may have pointed past the
                ' new end.
                Me.cboNumDrawToAverage.Items.RemoveAt(Me.cboNumDrawToAverage.Items.Count - 1)
                Me.cbo6.Items.RemoveAt(Me.cbo6.Items.Count - 1)
                Me.cboNumDrawToAverage.SelectedIndex = 0

                ' Show the new date range in the Status Bar

                Dim LastDate As Integer = AllNumbers.GetUpperBound(0)
                Dim FirstDate As Integer = AllNumbers.GetLowerBound(0)
                Dim EndDate As String = AllNumbers(LastDate, 7)

                Dim BegDate As String = AllNumbers(FirstDate, 7)

                ProgBar.Text = "Drawings from " & EndDate & " to " & BegDate


                ' Saving happens after the list and array are updated, so the file written matches
                ' what is on screen.
                SaveFile()


                ' Timer2 is started for the "Deleted!" message shown just below.
                Timer2.Enabled = True ' Starts Timer in this module.

                lblDeleteNumberMessage.Text = "Deleted!"
                lblDeleteNumberMessage.Visible = True


            Case 7 'No
                Exit Sub
            Case 2 'Cancel
                Exit Sub
        End Select

    End Sub

#End Region
End Class
