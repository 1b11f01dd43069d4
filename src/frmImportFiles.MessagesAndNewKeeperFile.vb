#Region "Imports"

Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic
Imports Microsoft.Win32

Imports System.Text
Imports System.Threading.Thread
Imports System.Xml.Serialization
Imports System.IO

#End Region

Partial Public Class frmImportFiles
    Inherits System.Windows.Forms.Form

#Region "Get Messages for inside Functions - usually in Module 2"

    ''' <summary>
    ''' Builds the import form's error messages, appends imported rows to the selected keeper list,
    ''' creates new keeper files, checks typed file names and lets the user pick the file to import.
    ''' The click handler stores the chosen path in gFileNameToImport_FullPath, clears
    ''' lstHiddenListBox and remembers the folder and extension in the registry. AppendFile later
    ''' reads the rows from lstHiddenListBox and sets aside those already in FormMain.lstKeepers. It
    ''' adds the rest, saves the list through FormMain and reports how many rows were added and
    ''' skipped. Make_A_NewKeeperFileUsingTheUserEnteredName creates and selects an empty keeper
    ''' file before it calls AppendFile, because AppendFile needs a selected keeper.
    ''' </summary>
    Function GetMessageSomethingOtherThanTwoDigitNumbersFound(ByVal LineNumber, ByVal ExactError, ByVal LineContents)
        Dim strHeader As String
        strHeader = "IMPORT ABORTED!  Found ERROR in file at line:  " & LineNumber

        Dim strMessage2 As String
        ' Chr(34) puts quotes around the line contents, so leading and trailing spaces or an empty
        ' line can be seen in the message.
        strMessage2 = "IMPORT ABORTED!" & vbNewLine & vbNewLine & _
                                "Unknown characters at line: " & LineNumber & vbNewLine & vbNewLine & _
                                "File Name: " & gFileNameToImport_FullPath & vbNewLine & _
                                "Problem In Question: " & Chr(34) & ExactError & Chr(34) & vbNewLine & _
                                "ERROR NUMBER: 54581522" & vbNewLine & _
                                "Error line: " & LineNumber & vbNewLine & _
                                "Line Contents = " & Chr(34) & LineContents & Chr(34) & vbNewLine & _
                                vbNewLine & "Results: " & "Unable to Correct problem."

        ' All four message builders give their header and body to ShowEmptyFileMessageAndExit. The
        ' body reads the shared gFileNameToImport_FullPath, so it shows whatever path the file
        ' dialog last stored.
        ShowEmptyFileMessageAndExit(strHeader, strMessage2)
    End Function

    ''' <summary>
    ''' Builds the abort message for a line that repeats a number. The layout is the same as the
    ''' other builders but the title and error code differ.
    ''' </summary>
    Function GetMessageFoundDuplicateNumbersInLine(ByVal LineNumber, ByVal ExactError, ByVal LineContents)
        Dim strHeader As String
        strHeader = "IMPORT ABORTED!   Found duplicate numbers in line:  " & LineNumber

        Dim strMessage2 As String
        strMessage2 = "IMPORT ABORTED!" & vbNewLine & vbNewLine & _
                                "Found duplicate numbers in line: " & LineNumber & vbNewLine & vbNewLine & _
                                "File Name: " & gFileNameToImport_FullPath & vbNewLine & _
                                 "ERROR NUMBER: 459155654" & vbNewLine & _
                                "Error line: " & LineNumber & vbNewLine & _
                                "Line Contents = " & Chr(34) & LineContents & Chr(34) & vbNewLine & _
                                vbNewLine & "Results: " & "Unable to Correct problem."

        ShowEmptyFileMessageAndExit(strHeader, strMessage2)
    End Function

    ''' <summary>
    ''' Builds the abort message for a line whose shape is wrong. The message also spells out the
    ''' expected row format: six two-digit numbers, or seven with a leading line number, separated
    ''' by commas, spaces or tabs.
    ''' </summary>
    Function GetMessageBadRowFormat(ByVal LineNumber, ByVal ExactError, ByVal LineContents)
        Dim strHeader As String
        strHeader = "IMPORT ABORTED!  Incorrectly formatted at Line:  " & LineNumber

        Dim strMessage2 As String
        strMessage2 = "IMPORT ABORTED!" & vbNewLine & vbNewLine & _
                                "Line incorrectly formatted." & vbNewLine & _
                                "There should be 6 double-digit numbers per row (7 if your rows starts" & vbNewLine & _
                                "with a line number) separated by either commas, spaces, or tabs." & vbNewLine & vbNewLine & _
                                "File Name: " & gFileNameToImport_FullPath & vbNewLine & _
                                "ERROR NUMBER: 45671555" & vbNewLine & _
                                "Error line: " & LineNumber & vbNewLine & _
                                "Line Contents = " & Chr(34) & LineContents & Chr(34) & vbNewLine & _
                                vbNewLine & "Results: " & "Unable to Correct problem."


        ShowEmptyFileMessageAndExit(strHeader, strMessage2)
    End Function

    ''' <summary>
    ''' Wraps an exception's text, passed in as ErrorMessage, under a fixed header so that
    ''' file-reading failures show the same way as row errors.
    ''' </summary>
    Function GetMessageErrorOpeningFile(ByVal ErrorMessage)
        Dim strHeader As String
        strHeader = "IMPORT ABORTED!"

        Dim strMessage2 As String
        strMessage2 = "Error in Phase 2..." & vbNewLine & _
                      "Problems encountered while analizing file contents." & vbNewLine & ErrorMessage

        ShowEmptyFileMessageAndExit(strHeader, strMessage2)
    End Function

#End Region

    'appends keeper values to current keeper file or to a SELECTED Keeper file when
    'working in Tools>Selected numbers>Import numbers to selected>
    Function AppendFile()

        'Create A keeper file if none exists
        If FormMain.cboListOfKeepers.SelectedIndex = -1 Then
            Dim intAns As Integer
            ' This check runs only when no keeper file is selected in FormMain.cboListOfKeepers,
            ' because the import has nowhere to go. MsgBoxStyle.SystemModal keeps the prompt above
            ' other windows.
            intAns = MsgBox("You must select (or) create a Keepers file before adding numbers." & vbNewLine & vbNewLine & "Would you like to create a NEW Keepers file?", MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.SystemModal, strMessageBoxTitle)

            ' Both answers leave the function, so nothing is imported on this call. Yes only opens
            ' the new-keeper form.
            If intAns = MsgBoxResult.Yes Then
                FormMain.LoadFormfrmNewKeeperFile()
                Exit Function

            ElseIf intAns = MsgBoxResult.No Then
                Exit Function

            End If


        End If

        Dim k As Integer
        Dim intKeeperTotal As Integer
        ' DummyKeeperArray is a snapshot of the existing keeper rows taken before any import row
        ' is added. Duplicates are looked up only in this snapshot.
        Dim DummyKeeperArray() As String

        'get total Keeper count
        intKeeperTotal = FormMain.lstKeepers.Items.Count - 1

        'Make a NEW array that holds the total number of keeper rows.
        ReDim DummyKeeperArray(intKeeperTotal)

        ' This counts only the non-blank keeper rows. For example, 7 list items with one blank
        ' give intKeeperTotal = 6 and intKeeperNumberCount = 6, and the ReDim Preserve below
        ' leaves 7 slots with the last one Nothing.
        Dim intKeeperNumberCount As Integer = 0
        'Add each existing keeper row to this NEW array
        'Loop while k < total Keepers in KeeperBox
        If intKeeperTotal <> -1 Then


            ' This block is skipped when lstKeepers is empty. In that case the array stays
            ' zero-length and Array.IndexOf finds nothing, so every import row counts as new.
            For k = 0 To intKeeperTotal
                'If a row does not equal nothing then
                If (FormMain.lstKeepers.Items(k) <> "") Then
                    'Add current row to the 1st position of the new array
                    DummyKeeperArray(intKeeperNumberCount) = FormMain.lstKeepers.Items(k)
                    intKeeperNumberCount = intKeeperNumberCount + 1
                End If
            Next


            'Reset this new array back to its new size which is the count of all keepers
            'that the program added.  Now this new array is the Keeper array
            ReDim Preserve DummyKeeperArray(intKeeperNumberCount)

        End If


        'Make a variable that counts the number of import lines
        Dim intImportNumberCount As Integer
        ' The count is one less than the number of rows, so an empty lstHiddenListBox gives -1 and
        ' the import loop below never runs.
        intImportNumberCount = lstHiddenListBox.Items.Count - 1

        'Create arrays to put IMPORT lines into
        Dim ImportArray() As String
        Dim DuplicatesArray() As String
        'Resize these arrays to the count of the import lines
        ReDim ImportArray(intImportNumberCount)
        ' Both arrays are sized for the worst case: every row could be new, or every row could be
        ' a duplicate. The exact counts are set after the loop.
        ReDim DuplicatesArray(intImportNumberCount)
        'dim a variable to carry the index location of a duplicate found in the array search
        Dim indexOfFoundDuplicate As Integer
        ' -1 is the value Array.IndexOf returns when there is no match, so it means "not found".
        indexOfFoundDuplicate = -1
        'To count only NON-duplicats in the duplicate array
        Dim ImportNumbersCount As Integer = 0
        Dim DuplicateCount As Integer = 0
        Dim currentLine As String

        'Loop thru every line in the IMPORT file
        For k = 0 To intImportNumberCount
            ' lstHiddenListBox holds the rows to import. The file picker clears it whenever a new
            ' file is chosen.
            currentLine = lstHiddenListBox.Items(k)

            '===================================================================
            'Look for Import Rows in Keeper LIST Array
            'to find out if import rows already exist
            indexOfFoundDuplicate = Array.IndexOf(DummyKeeperArray, currentLine)
            ' Array.IndexOf compares whole strings exactly, so a row that differs from a keeper
            ' only in spacing or separators is treated as new.
            If (indexOfFoundDuplicate <> -1) Then
                'Then a matching value was found at an index within the array.
                'Add this row to the duplicate array
                DuplicatesArray(DuplicateCount) = currentLine
                ' DuplicateCount is also the next free slot, so the array fills from index 0 with
                ' no gaps.
                DuplicateCount = DuplicateCount + 1

            Else '(found a non-duplicate row)
                '=========================================================


                'Add each import row to this NEW ImportArray
                'And give each row its own index starting @ 0
                ImportArray(ImportNumbersCount) = currentLine
                'Add one to the line count
                ImportNumbersCount = ImportNumbersCount + 1

            End If 'this command is for searching of dupicate lines
        Next


        'Reset the array to the exact size of duplicates
        ReDim Preserve DuplicatesArray(DuplicateCount)

        'REMOVE DUPLICATE NUMBERS
        'Resize to size of actual non-duplicate array counts so blank rows, length for loops are accurate
        ReDim Preserve ImportArray(ImportNumbersCount)
        'Loop through Import array and add each value of this array to the keeper array
        'ADD EACH UNIQUE IMPORT ROW CONTENT TO LIST
        'So now add these numbers to the LISTBOX - this is the import array list

        For k = 0 To UBound(ImportArray)
            ' BeginUpdate and EndUpdate surround each added row, which pauses list redrawing for
            ' each call to Add_A_space_after_each_5_rows.
            FormMain.lstKeepers.BeginUpdate()
            ' After ReDim Preserve(ImportNumbersCount) the last slot is Nothing, and VB treats
            ' Nothing as equal to vbNullString, so that slot is never added.
            If (ImportArray(k) <> vbNullString) Then
                FormMain.Add_A_space_after_each_5_rows(ImportArray(k))
            End If
            FormMain.lstKeepers.EndUpdate()
        Next

        ' The keeper file is written once, after every new row is in lstKeepers. This way the file
        ' matches the list shown to the user.
        FormMain.WriteKeepersToFile()

        Dim intNumberOfKeepers As Integer
        ' The keeper count on the label comes from FormMain.NumberOfRowsInKeeperBox, not from
        ' Items.Count.
        intNumberOfKeepers = FormMain.NumberOfRowsInKeeperBox()
        FormMain.NumberOfKeepers.Text = intNumberOfKeepers & " Keepers"

        FormMain.lblShowNumberAdded.Text = "Import" & vbNewLine & "Successful"
        FormMain.lblShowNumberAdded.Visible = True
        FormMain.Timer2.Enabled = True
        ' This selects the last item in the keeper list, which is the end of the rows just added.
        FormMain.lstKeepers.SelectedIndex = FormMain.lstKeepers.Items.Count - 1

        'Show what was imported to the user

        'The import file has no lines
        If UBound(ImportArray) = 0 Then

            'Clear the show selected box to prepare it for the user's selected numbers
            FormMain.lstShowSelected.Items.Clear()
            ' UBound(ImportArray) is 0 only when ImportNumbersCount is 0. That happens when every
            ' row matched an existing keeper or lstHiddenListBox was empty, and the message below
            ' is shown in both cases.
            FormMain.lblDisplayUsersSelectedNumbers.Hide()
            FormMain.lstShowSelected.Items.Add("")

            FormMain.lstShowSelected.Items.Add("")
            FormMain.lstShowSelected.Items.Add("")
            FormMain.lstShowSelected.Items.Add("Import FAILED...")

            FormMain.lstShowSelected.Items.Add("All Import Numbers")
            FormMain.lstShowSelected.Items.Add("were found to be")
            FormMain.lstShowSelected.Items.Add("duplicates of")
            FormMain.lstShowSelected.Items.Add("existing Keeper")
            FormMain.lstShowSelected.Items.Add("numbers.")

            ' DoEvents lets the summary and the changed controls repaint before the modal MsgBox
            ' blocks the UI thread.
            Application.DoEvents()

            lblExportCompleted3.Text = "Imported Failed!"
            lblExportCompleted3.Visible = True
            btnNext.Text = "Done"
            btnNext.Enabled = True
            btnNext.Visible = True
            lblTellUserWhatTheyHaveChoosen.Visible = False
            btnImportNow.Visible = False
            btnBack.Visible = False
            optAppendFile.Enabled = False
            ' The append and overwrite options are disabled so the finished import cannot be run
            ' again from this form. Only Done stays active.
            optOverWriteFIle.Enabled = False

            Application.DoEvents()

            Dim strMessage3 As String
            ' UBound(DuplicatesArray) equals DuplicateCount because the array was ReDim'd to that
            ' bound. For example, 3 matches give bounds 0..3, and the message reports 3.
            strMessage3 = "Imported Failed!" & vbNewLine & _
                          " All Import Numbers were found to be duplicates of existing Keeper numbers." & vbNewLine & _
                          " " & UBound(DuplicatesArray) & " Duplicates numbers were skipped." & vbNewLine & vbNewLine & _
                          "Process Complete!"

            MsgBox(strMessage3, MsgBoxStyle.Information, strMessageBoxTitle)

        Else 'the import file HAS lines AND ;may have no duplicates


            'Clear the show selected box to prepare it for the user's selected numbers
            FormMain.lstShowSelected.Items.Clear()
            ' The two summary lines use the same counts as the message box below:
            ' ImportNumbersCount rows added and UBound(DuplicatesArray) rows skipped.
            FormMain.lblDisplayUsersSelectedNumbers.Hide()

            FormMain.lstShowSelected.Items.Add("")
            FormMain.lstShowSelected.Items.Add("")
            ' For example, 10 import rows with 4 already kept give ImportNumbersCount = 6 and
            ' DuplicateCount = 4, so this shows 6 new and 4 skipped.
            FormMain.lstShowSelected.Items.Add(ImportNumbersCount.ToString & " new numbers")
            FormMain.lstShowSelected.Items.Add("have been Imported")
            FormMain.lstShowSelected.Items.Add("Successfully.")
            FormMain.lstShowSelected.Items.Add(UBound(DuplicatesArray).ToString & " numbers were")
            FormMain.lstShowSelected.Items.Add("skipped due to")
            FormMain.lstShowSelected.Items.Add("duplicates already")
            FormMain.lstShowSelected.Items.Add("in the Keeper box..")

            Application.DoEvents()

            lblExportCompleted2.Text = "Import Complete!"
            lblExportCompleted2.Visible = True

            lblExportCompleted3.Text = "Import Complete!"
            lblExportCompleted3.Visible = True
            btnNext.Text = "Done"
            btnNext.Enabled = True
            btnNext.Visible = True
            lblTellUserWhatTheyHaveChoosen.Visible = False
            btnImportNow.Visible = False
            btnBack.Visible = False
            optAppendFile.Enabled = False
            optOverWriteFIle.Enabled = False
            chkConfirmFilePaths.Enabled = False

            Application.DoEvents()

            Dim strMessage3 As String
            strMessage3 = ImportNumbersCount.ToString & " Numbers Imported Successfully." & vbNewLine & _
                          "" & UBound(DuplicatesArray) & " Duplicate numbers were skipped." & vbNewLine & vbNewLine & _
                          "Process Complete!"

            ' The message box comes after the form controls are updated, so the form already shows
            ' the finished state behind it.
            MsgBox(strMessage3, MsgBoxStyle.Information, strMessageBoxTitle)


        End If

    End Function

#Region "Create New KeeperFile"

    ''' <summary>
    ''' Creates an empty keeper file at gfileNameToSaveTo_FullPath and makes it the current keeper
    ''' file. It then appends the imported rows to it.
    ''' </summary>
    Function Make_A_NewKeeperFileUsingTheUserEnteredName()

        Dim blnIsError As Boolean = False
        Dim KeeperNameStream As System.IO.StreamWriter = Nothing

        Try
            KeeperNameStream = New System.IO.StreamWriter(gfileNameToSaveTo_FullPath)
            ' Writing an empty string creates the file if it is missing and empties it if it
            ' already exists.
            KeeperNameStream.Write("")


            KeeperNameStream.Close()


        Catch e As Exception 'Error checking code (try -- catch block)
            ' blnIsError tells the Finally block to skip registering a file that could not be
            ' written.
            blnIsError = True

            MsgBox("Error: " & e.Message & vbNewLine & "Try a different file name.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, strMessageBoxTitle)
            ' Finally still runs after this Exit Function, but it does nothing because blnIsError
            ' is True. AppendFile is not reached in this case.
            Exit Function

        Finally
            If (Not blnIsError) Then

                ' The file name with extension is saved as the last keeper file, so FormMain can
                ' open the same file the next time.
                SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", gfileNameToSaveTo_NameOnly_WithExtension)
                gKeeperFile = gfileNameToSaveTo_NameOnly_WithExtension

                ' The combo box lists names without extension. Selecting the new entry sets
                ' SelectedIndex to something other than -1, which lets AppendFile pass its first
                ' check.
                FormMain.cboListOfKeepers.Items.Add(gfileNameToSaveTo_NameOnly_NoExtension)
                FormMain.cboListOfKeepers.SelectedItem = gfileNameToSaveTo_NameOnly_NoExtension
                KeeperNameStream.Close()
                KeeperNameStream = Nothing

            End If
        End Try

        'Append the imported rows to this file
        AppendFile()

    End Function


#End Region

    ''' <summary>
    ''' Clears every selection in lstListOfSavedKeeperFiles. The loop works on a multi-select list
    ''' because each item is unselected one by one.
    ''' </summary>
    Public Sub UnSelectAllKeeperNamesPanel2()

        For i As Integer = 0 To lstListOfSavedKeeperFiles.Items.Count - 1
            lstListOfSavedKeeperFiles.SetSelected(i, False)
        Next i

    End Sub

    'Make sure the user enters a valid file name
    Private Function FileNameIsValid(ByVal ThierName As String, ByRef ReturnMessage As String) As Boolean

        'See if the file name is too long.
        If Len(Trim$(ThierName)) > 255 Then
            ReturnMessage = "File names are limited to 32 characters long.  Please pick a shorter name."
            Return False
        End If

        'See if the name contains any odd characters.
        Dim i As Integer

        Dim ch As String
        Dim InvalidCharsPosition As Integer

        'test to see if the file name is a windows reserved name
        Select Case LCase(ThierName)
            ' The reserved-name check runs before the character scan and matches the whole
            ' lowercased name, so "CON" is rejected but "con1" is not.
            Case "com1", "com2", "com3", "com4", "com5", "com6", "com7", "com8", "com9", "lpt1", "lpt2", "lpt3", "lpt4", "lpt5", "lpt6", "lpt7", "lpt8", "lpt9", "con", "nul", "prn"
                ReturnMessage = "The name you selected (" & ThierName & ") is a reserve name for windows." & vbNewLine & vbNewLine & "Please select another name."
                ' The whole name is selected in the text box so the user can type over it straight
                ' away.
                txtImportFileNameToSaveTo.Focus()
                txtImportFileNameToSaveTo.SelectionStart = 0
                txtImportFileNameToSaveTo.SelectionLength = Len(ThierName)
                Return False
        End Select

        ' Only the first illegal character is reported. The function returns as soon as one is
        ' found.
        For i = 1 To Len(ThierName)
            ch = Mid$(ThierName, i, 1)

            Select Case ch
                Case ".", ",", ":", ";", "?", "\", "/", "<", ">", "|", "*", "%", "$", "@", "[", "]", "{", "}", "(", ")", "!", "=", "^", "|", "'", """"

                    ' Mid$ counts from 1 but SelectionStart counts from 0. For "my.list" the dot
                    ' is at i = 3, so SelectionStart = 2.
                    InvalidCharsPosition = i - 1
                    txtImportFileNameToSaveTo.Focus()
                    txtImportFileNameToSaveTo.SelectionStart = InvalidCharsPosition
                    txtImportFileNameToSaveTo.SelectionLength = 1 'This selects the illigal character for the user
                    ' SelectedText is the single character just selected, so the message names the
                    ' exact character to remove.
                    ReturnMessage = "Your file name contains invalid characters. Please remove any of the following chracters:---> " & txtImportFileNameToSaveTo.SelectedText 'This tell them what is selected
                    Return False

            End Select
        Next i

        ' True means the name passed the length check, the reserved-name check and the character
        ' scan. ReturnMessage is left unchanged in that case.
        Return True
    End Function

    ''' <summary>
    ''' Sizes and places the panels and buttons, and hides everything except the first step. The
    ''' tooltips are turned on only if the registry preference is "Yes".
    ''' </summary>
    Private Sub frmImportFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If GetSetting("The Lottery Picker", "Preferences", "ToolTip") = "Yes" Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If

        'Have to bump the size down because form got too big
        Me.Size = New System.Drawing.Size(392, 184)
        ' All the panels are placed at 0,0 with the same size, so each import step covers the same
        ' area. The buttons share the row at y = 120.
        Me.Text = strMessageBoxTitle

        Panel1.Size = New System.Drawing.Size(384, 120)
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Visible = False
        Panel2.Visible = False

        Panel5.Size = New System.Drawing.Size(384, 120)
        Panel5.Location = New System.Drawing.Point(0, 0)

        'Import panel
        pnlExport1.Size = New System.Drawing.Size(384, 120)
        pnlExport1.Location = New System.Drawing.Point(0, 0)

        btnAnalyzeImportButton.Size = New System.Drawing.Size(184, 23)
        btnAnalyzeImportButton.Location = New System.Drawing.Point(75, 120)
        btnAnalyzeImportButton.Visible = False

        btnImportNow.Size = New System.Drawing.Size(75, 23)
        btnImportNow.Location = New System.Drawing.Point(280, 120)
        btnImportNow.Visible = False
        btnBack.Size = New System.Drawing.Size(75, 23)
        btnBack.Location = New System.Drawing.Point(200, 120)
        btnBack.Visible = False
        btnNext.Size = New System.Drawing.Size(75, 23)
        btnNext.Location = New System.Drawing.Point(280, 120)
        ' Next is hidden and disabled until an import finishes, and AppendFile then turns it into
        ' the Done button.
        btnNext.Enabled = False
        btnNext.Visible = False

        lblInfo.Text = ""

        'If this is the user's very first import, set the Last Import File to their program dir
        If GetSetting("The Lottery Picker", "Program Settings", "LastImportFilePath") = "" Then
            ' On the first run the setting is empty, so the file dialog would have no starting
            ' folder. ProgramPath is stored as the default.
            SaveSetting("The Lottery Picker", "Program Settings", "LastImportFilePath", ProgramPath)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the file to import, stores its path in the shared globals and remembers
    ''' its folder and extension in the registry. It then shows the Analyze button.
    ''' </summary>
    Private Sub btnGetFileNameTOImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFileNameTOImport.Click
        btnAnalyzeImportButton.Visible = False
        ProgressBar1.Visible = False

        ' RestoreDirectory puts the working directory back after the dialog closes. The remembered
        ' folder is supplied through InitialDirectory instead.
        OFD_FindImportFiles.RestoreDirectory = True
        OFD_FindImportFiles.FileName = ""
        OFD_FindImportFiles.DefaultExt = gFileExtension

        OFD_FindImportFiles.InitialDirectory = GetSetting("The Lottery Picker", "Program Settings", "LastImportFilePath")

        Dim strLastImportedFileExtension As String = GetSetting("The Lottery Picker", "Program Settings", "LastImportedFileExtension")

        ' Filters are set only for the "win" and "mmb" extensions. For any other gFileExtension
        ' the dialog keeps whatever Filter it already had.
        Select Case LCase(gFileExtension)
            Case "win"
                'If the user has already imported files then allow them to override the unknow file warning for older files
                If strLastImportedFileExtension <> "" Then
                    ' FilterIndex counts from 1, so 3 picks the third description and pattern
                    ' pair, "Your last Import". That pair lets a renamed file with an earlier-used
                    ' extension be shown by default.
                    OFD_FindImportFiles.FilterIndex = 3
                    OFD_FindImportFiles.Filter = "ASCII Number Files:(*.win;*.txt)|*.win;*.txt|All files (*.*)|*.*|Your last Import (*" & strLastImportedFileExtension & ")|*" & strLastImportedFileExtension
                Else
                    OFD_FindImportFiles.FilterIndex = 1
                    OFD_FindImportFiles.Filter = "ASCII Number Files:(*.win;*.txt)|*.win;*.txt|All files (*.*)|*.*"
                End If


            Case "mmb"
                'If the user has already imported files then allow them to override the unknow file warning for older files
                If strLastImportedFileExtension <> "" Then
                    OFD_FindImportFiles.FilterIndex = 3
                    OFD_FindImportFiles.Filter = "ASCII Number Files:(*.mmb;*.txt)|*.mmb;*.txt|All files (*.*)|*.*|Your last Import (*" & strLastImportedFileExtension & ")|*" & strLastImportedFileExtension
                Else
                    OFD_FindImportFiles.FilterIndex = 1
                    OFD_FindImportFiles.Filter = "ASCII Number Files:(*.mmb;*.txt)|*.mmb;*.txt|All files (*.*)|*.*"
                End If

        End Select

        If OFD_FindImportFiles.ShowDialog() = DialogResult.OK Then
            btnNext.Visible = False

            'Reset name and full path to the export
            gFileNameToImport_FullPath = OFD_FindImportFiles.FileName.ToString

            ' The hidden list is cleared so rows from a previously chosen file cannot reach
            ' AppendFile.
            lstHiddenListBox.Items.Clear()

            gFileNameToImport_NameOnly_WithExtension = System.IO.Path.GetFileName(gFileNameToImport_FullPath)
            ' Only the directory is saved as LastImportFilePath, so the next dialog opens in the
            ' same folder.
            gLastImportedPath = System.IO.Path.GetDirectoryName(gFileNameToImport_FullPath)
            gFileNameToImport_NameOnly_NoExtension = System.IO.Path.GetFileNameWithoutExtension(gFileNameToImport_FullPath)

            SaveSetting("The Lottery Picker", "Program Settings", "LastImportFilePath", gLastImportedPath)

            txtImportFileName.Text = gFileNameToImport_FullPath

            'Make label display file name
            lblShowImportFile.Text = gFileNameToImport_FullPath
            'Make the Begin Importing button visible
            btnAnalyzeImportButton.Visible = True
            btnBack.Visible = False
            lblInfo.ForeColor = Color.Black
            lblInfo.Text = "Click the ""Analyze && Import"" button below to Analyze your file."

            'Get the last imaported file extension in order to override it because
            'the user could have renamed a .win or .mmb file to .txt but they are sure this is a good file
            'Add used file extension to this list in order to accept it as a good file
            Dim words As String() = gFileNameToImport_NameOnly_WithExtension.Split(New Char() {"."c})
            Dim lastExtension As Integer
            ' UBound(words) is the index of the part after the last dot. A value of 0 means the
            ' file name has no dot.
            lastExtension = UBound(words)

            If lastExtension > 0 Then

                ' For example, "draws.txt" splits into "draws" and "txt", so
                ' ".txt" is stored. The next dialog then offers it as the third filter.
                strLastImportedFileExtension = "." & words(lastExtension)

                SaveSetting("The Lottery Picker", "Program Settings", "LastImportedFileExtension", strLastImportedFileExtension)

            End If

        Else
            lblInfo.ForeColor = Color.Black
            lblInfo.Text = "No file selected."

            ' When the dialog is cancelled, Back is shown again and the previously chosen file and
            ' its globals are left as they were.
            btnBack.Visible = True
            Exit Sub

        End If

    End Sub
End Class
