Option Explicit On 

Imports System
Imports System.IO
Imports System.IO.Directory
Imports System.IO.Path

Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Environment
Imports Microsoft.VisualBasic.FileIO.FileSystem


Partial Public Class frmImportFiles
    Inherits System.Windows.Forms.Form

#Region "Import DataFiles"

#Region "Import File Ops"
    ''' <summary>
    ''' The flag is set to True before the main form call and back to False after it, so it is only
    ''' raised while the keeper list box changes its file name; the wizard then closes.
    ''' </summary>
    Public Function ReloadTheNewlyOverWrittenKeeperFileInTheKeeperBoxOnMainForm()

        ImportingTrueFalse = True '////Set to True to turn on regional settings for DAte and Time
        FormMain.ChangeTheFileNameInTheKeepersListBox(gFileNameToImport_NameOnly_WithExtension)

        ImportingTrueFalse = False '//Set back to False to turn OFF regional settings for DAte and Time

        Me.Close()
    End Function
    ''' <summary>
    ''' Clears the main keeper list, re-adds every row the analysis kept, writes the list to file
    ''' and switches the wizard into its finished state; the analysis must run first, because this
    ''' only reads the hidden list box.
    ''' </summary>
    Public Function OverwriteSelectedFileWithImportedFile()
        Dim FoundLines() As String
        Dim LinesFound As Integer
        Dim q As Integer
        ' LinesFound is the last index rather than the count: one accepted row gives 0, and an
        ' empty hidden list gives -1, so the array is empty and both loops are skipped.
        LinesFound = (lstHiddenListBox.Items.Count) - 1
        ReDim FoundLines(LinesFound) '// this array holds the rows of the hidden list box in list order.
        '/// PUT number from listbox into String array
        Dim xxx As Integer = 0

        For q = 0 To LinesFound Step 1
            Dim x As String
            x = CStr(lstHiddenListBox.Items.Item(q)) '//Grab the next field in the list. 
            FoundLines(xxx) = x
            xxx = xxx + 1
        Next

        ' Clearing first makes this a replacement rather than an append; the old keeper rows are
        ' gone before WriteKeepersToFile runs.
        FormMain.lstKeepers.Items.Clear()

        For q = 0 To UBound(FoundLines) Step 1

            ' BeginUpdate and EndUpdate wrap each single add, so redraw is held back for only one
            ' row at a time.
            FormMain.lstKeepers.BeginUpdate()

            ' Each row goes through the main form's helper instead of a direct Items.Add, so the
            ' keeper list is built the same way as elsewhere on the main form.
            FormMain.Add_A_space_after_each_5_rows(FoundLines(q))

            FormMain.lstKeepers.EndUpdate()

        Next

        '//// now overwrite the selected file with a new file... 
        FormMain.WriteKeepersToFile()


        ' The count comes from the main form after the write rather than from LinesFound, and that
        ' one value feeds the label, the summary list and the message box.
        Dim y As Integer = FormMain.NumberOfRowsInKeeperBox
        FormMain.NumberOfKeepers.Text = CStr(y) & " Keepers"
        FormMain.lblShowNumberAdded.Text = "Import" & vbCrLf & "Successful"
        FormMain.lblShowNumberAdded.Visible = True
        FormMain.Timer2.Enabled = True
        ' Selects the last row so the list scrolls to the newest entry; with an empty list this is
        ' -1, which just clears the selection.
        FormMain.lstKeepers.SelectedIndex = FormMain.lstKeepers.Items.Count - 1

        ' The selection box is rebuilt as a short multi-line notice, and the empty items act as
        ' spacer lines.
        FormMain.lstShowSelected.Items.Clear()
        FormMain.lblDisplayUsersSelectedNumbers.Hide()
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add(y.ToString & " new numbers")
        FormMain.lstShowSelected.Items.Add("have been Imported")
        FormMain.lstShowSelected.Items.Add("successfully to file")
        FormMain.lstShowSelected.Items.Add(gfileNameToSaveTo_NameOnly_NoExtension & ".")
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("No duplicates")
        FormMain.lstShowSelected.Items.Add("were found.")
        FormMain.lstShowSelected.Items.Add("")

        ' Lets the main form repaint its new contents before the wizard's own controls change.
        Application.DoEvents()

        ' Next becomes Done while Back, Import and both option buttons are hidden or disabled, so
        ' the same import can't be started again from this page.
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

        Application.DoEvents()

        Dim strMessage As String = y.ToString & " Numbers Imported Successfully." & vbCrLf & "No duplicate numbers were found." & vbCrLf & vbCrLf & "Process Complete!"
        MsgBox(strMessage, MsgBoxStyle.Information, strMessageBoxTitle)

    End Function

#End Region

#Region "Export Keepers"

    ''' <summary>
    ''' Fills the export checklist with every name in the main form's keeper combo box, all
    ''' unchecked; clearing first stops repeat calls from listing a name twice.
    ''' </summary>
    Public Function ImportKeepers()
        chklstKeepersToExport.Items.Clear()

        For x As Integer = 0 To FormMain.cboListOfKeepers.Items.Count - 1 Step 1
            chklstKeepersToExport.Items.Add(FormMain.cboListOfKeepers.Items.Item(x), False)
        Next
    End Function


    ''' <summary>
    ''' For each checked name, it copies ProgramPath\name.gFileExtension to
    ''' gLastExportedPath\name.gFileExtension. For example, Week1 with ProgramPath C:\Apps and
    ''' gLastExportedPath D:\Out copies C:\Apps\Week1.&lt;gFileExtension&gt; to
    ''' D:\Out\Week1.&lt;gFileExtension&gt;. It asks before replacing an existing file, then reports
    ''' how many were copied and how many were skipped.
    ''' </summary>
    Public Function ExportKeepers()
        Dim strProgramPath As String
        Dim strKeeperPath As String
        Dim intTotalNumberOfFilesCopied As Integer
        Dim i As Integer
        ' A double-quote character used to wrap the path shown in the overwrite prompt.
        Dim qq As Char = """"c
        Dim strAreYouSureAnswer As String = ""
        Dim strKepeerFileNameOnly As String = ""

        ' Both paths start as bare folders with a trailing backslash; the file name is appended
        ' for each checked item and both paths are reset at the bottom of the loop.
        strProgramPath = ProgramPath & "\" '//Put into more global area
        strKeeperPath = gLastExportedPath & "\"

        intTotalNumberOfFilesCopied = 0
        ' The folder is saved before any copying, so it is remembered even if the user later
        ' cancels.
        SaveSetting("The Lottery Picker", "Program Settings", "LastExportedFilePath", gLastExportedPath) '//Record the last exported directory path

        ' Receives each index from CheckedIndices, so unchecked rows are never visited.
        Dim itmChecked As Integer

        'Scroll through listbox looking for Checked items only.
        For Each itmChecked In chklstKeepersToExport.CheckedIndices
            ' A blank entry is passed over without changing either path, so the next item still
            ' starts from the bare folders.
            If chklstKeepersToExport.Items(itmChecked) <> "" Then
                strKepeerFileNameOnly = CStr(chklstKeepersToExport.Items(itmChecked) & "." & gFileExtension)
                strProgramPath = strProgramPath & strKepeerFileNameOnly
                strKeeperPath = strKeeperPath & strKepeerFileNameOnly

                ' Only the destination is checked; the prompt defaults to No, so pressing Enter
                ' skips the file.
                If File.Exists(strKeeperPath) Then
                    'If above results in an answer of TRUE it means that a file with the same name already exists.
                    'Ask user if they want to overwite this dtata file.
                    strAreYouSureAnswer = CStr(MsgBox("The file:" & vbCrLf & qq & strKeeperPath & qq & vbCrLf & "already exist..." & vbCrLf & vbCrLf & "         Would you like to Overwirte this file?", vbYesNoCancel + vbDefaultButton2, strMessageBoxTitle))

                    ' Yes copies over the existing file, No adds one to the skip count i, and
                    ' Cancel leaves at once: files copied so far stay copied and no summary
                    ' appears.
                    Select Case strAreYouSureAnswer
                        Case vbYes
                            ' The overwrite flag is required here because the destination is known
                            ' to exist.
                            File.Copy(strProgramPath, strKeeperPath, True)
                            intTotalNumberOfFilesCopied = intTotalNumberOfFilesCopied + 1
                        Case vbNo
                            ' i starts at zero by default and only counts files the user declined
                            ' to overwrite.
                            i = i + 1
                        Case vbCancel
                            Exit Function
                    End Select
                Else
                    'If file does not exist, copy it.
                    File.Copy(strProgramPath, strKeeperPath, True)
                    ' A file copied without a prompt counts toward the total just like an
                    ' overwritten one.
                    intTotalNumberOfFilesCopied = intTotalNumberOfFilesCopied + 1
                End If 'if fille exist

                'This will now reset the program and keeper paths back to what they were before bedore the overwrte question.
                ' This question may or maynot come up so thats why they are needed here to reset things.
                strProgramPath = ProgramPath & "\" '//Put into more global area
                strKeeperPath = gLastExportedPath & "\"
            End If 'if did not accidentally grab a blank row to copy.
        Next

        ' The summary and lock-down only happen when at least one file was copied, so if every
        ' file was skipped the page stays editable.
        If intTotalNumberOfFilesCopied <> 0 Then
            lblExportCompleted.Text = "Export Complete!"
            lblExportCompleted.Visible = True
            ' The message shows the path from txtExportPath, while the copies went to
            ' gLastExportedPath.
            MsgBox(intTotalNumberOfFilesCopied & " Files Exported Successfully to the following path:" & vbCrLf & _
               txtExportPath.Text & vbCrLf & vbCrLf & _
               i & " files skipped by user." & vbCrLf & vbCrLf & _
               "Export Complete!", MsgBoxStyle.Information, strMessageBoxTitle)

            ' Turns Next into Done and disables every export control, so the finished export can't
            ' be changed from this page.
            btnNext.Text = "Done"
            btnBack.Visible = False
            chkConfirmFilePaths.Enabled = False
            lblConfirmFilePaths.Enabled = False
            btnImportHelp.Enabled = False
            btnCheckUnCheckAll.Enabled = False
            Button1.Enabled = False
            chklstKeepersToExport.Enabled = False
            Label16.Enabled = False
            Label12.Enabled = False
            Label17.Enabled = False
            txtExportPath.Enabled = False
        End If
    End Function

#End Region

#End Region

#Region "Analysing Number File"
    ''' <summary>
    ''' Reads the chosen file twice. The first pass counts the non-blank lines to size the progress
    ''' bar. The second pass turns each line into six numbers, checks them and adds new rows to the
    ''' hidden list box. Any bad row stops the whole import through Exit Sub, and the Finally block
    ''' then decides whether Next is offered.
    ''' </summary>
    Public Sub AnalyzingNumberFileThread()
        Dim lbltext As String
        Dim MsgBoxText As String
        ' Grows by one element with each repeated row; it stays Nothing when no row repeats, and
        ' the final report depends on that.
        Dim FoundDuplicateNumberLines() As String
        ' Rows of a file analyzed before, typed or browsed, are not carried into this one.
        lstHiddenListBox.Items.Clear()

        '/// Check to see if a file name was actually REtrieved from user.
        If FileExist(gFileNameToImport_FullPath) = False Then
            '//Display steup infomartion for how to get the number file.
            lbltext = "The File Name you have entered above Does NOT exist."
            ' The message wraps the missing path in quotes so leading or trailing spaces show up.
            MsgBoxText = "The File Name you have entered:" & vbCrLf & """" & gFileNameToImport_FullPath & """" & vbCrLf & "Does NOT exist."
            ShowEmptyFileMessageAndExit(lbltext, MsgBoxText)
            Exit Sub
        End If

        ' Resets the label from any earlier red error state and disables file picking while the
        ' file is read.
        lblInfo.ForeColor = Color.Black
        lblInfo.Text = "Analyzing File, Please wait…"
        lblInfo.Visible = True
        btnGetFileNameTOImport.Enabled = False
        Application.DoEvents()

        ' x counts accepted rows and drives the progress bar; the repeat counter indexes
        ' FoundDuplicateNumberLines.
        Dim x, nNewlyFoundDuplicateNumbersArrayCounter As Integer
        nNewlyFoundDuplicateNumbersArrayCounter = 0
        Dim intNumberOfLinesInNewDoc As Integer = 0
        ' Every abort inside the second Try sets this before Exit Sub, because its Finally block
        ' reads it to hide Next.
        Dim ErrorWasEncountered As Boolean = False
        Dim qq As Char = """"c

        ' Phase 1: Identify number of lines to read in 

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Declared outside the Try so the Finally block can close it even after an early Exit Sub.
        Dim SR2 As StreamReader
        Try
            SR2 = New StreamReader(gFileNameToImport_FullPath)
            Dim PARSER_new_loop_to_get_number_of_lines_in_doc As String

            ' The first line is read on its own so that a file with no lines at all is reported as
            ' empty straight away; Exit Sub inside the Try still runs the Finally.
            PARSER_new_loop_to_get_number_of_lines_in_doc = CStr(SR2.ReadLine) 'This assignment collect the raw text from 1 line and puts it into the variable.

            If PARSER_new_loop_to_get_number_of_lines_in_doc Is Nothing Then
                lbltext = "IMPORT ABORTED!  File is EMPTY"
                MsgBoxText = "Error..." & vbCrLf & "The file is Empty." & vbCrLf & Err.Description
                ShowEmptyFileMessageAndExit(lbltext, MsgBoxText)
                Exit Sub
            End If

            Do While Not PARSER_new_loop_to_get_number_of_lines_in_doc Is Nothing 'The "Nothing = means end of behagin read within the text file. This loop is:
                ' VB Trim removes only spaces, so a line counts unless it is empty, a lone tab or
                ' just two double quotes; for example, "  " and a bare tab are both skipped.
                If (Trim(PARSER_new_loop_to_get_number_of_lines_in_doc) <> "") And (Trim(PARSER_new_loop_to_get_number_of_lines_in_doc) <> vbTab) And (Trim(PARSER_new_loop_to_get_number_of_lines_in_doc) <> """""") Then
                    intNumberOfLinesInNewDoc = intNumberOfLinesInNewDoc + 1 '//This number will be the conter for the Progress Bar Counter
                End If
                PARSER_new_loop_to_get_number_of_lines_in_doc = SR2.ReadLine
            Loop

        Catch err1 As Exception
            lbltext = "IMPORT ABORTED!"
            MsgBoxText = "Error in Phase 1..." & vbCrLf & "Problems encountered while analizing file contents." & vbCrLf & err1.Message
            ShowEmptyFileMessageAndExit(lbltext, MsgBoxText)
            Exit Sub
        Finally
            'These two lines finalize the read in of the TEXT file.
            If Not SR2 Is Nothing Then SR2.Close()
            SR2 = Nothing '/// This guy tidies everything up.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

        ' The file had lines, but none of them counted, so there is nothing to import.
        If intNumberOfLinesInNewDoc = 0 Then
            lbltext = "IMPORT ABORTED!  File is EMPTY"
            MsgBoxText = "Error..." & vbCrLf & "The file is Empty." & vbCrLf & Err.Description
            ShowEmptyFileMessageAndExit(lbltext, MsgBoxText)

            Exit Sub
        End If


        Application.DoEvents()

        ' The bar's maximum is the counted line total, so each accepted row moves it one step.
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = intNumberOfLinesInNewDoc
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        ' LineContentsVariable keeps the last number parsed, and some of the abort messages report
        ' it.
        Dim intNumberOfLinesActualRead, strSplitArrayBoundryLength, i, LineContentsVariable As Integer
        Dim Line_with_Foul_ball As String
        Dim PARSER_String_Of_Each_Row_of_Numbers_No_Changes As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim SR As StreamReader

        Try
            ' A new reader starts again from the top of the file for the checking pass.
            SR = New StreamReader(gFileNameToImport_FullPath) 'formally FileToImport.TextFile but now it is an external user selected value.
            Dim new_Row_of_Numbers_Entered As String '// <-- its not in the listbox, its not in a variavle / array, it just matters to us now.

            new_Row_of_Numbers_Entered = SR.ReadLine 'This statment begins the read in of the text file. it reads in the 1st LEGAL line 
            ' Only non-empty lines are trimmed; at end of file ReadLine gives Nothing and the loop
            ' ends.
            If new_Row_of_Numbers_Entered <> Nothing Then
                new_Row_of_Numbers_Entered = Trim(new_Row_of_Numbers_Entered)
                'This trim statement truncates the leading space character off the front of each line read in onto the screen

            End If

            Do While Not new_Row_of_Numbers_Entered Is Nothing 'The "Nothing = means end of Line Reading within the text file. This loop is:
                ' Every physical line is counted, blank ones too, so the line number in an error
                ' message matches the line's place in the file.
                intNumberOfLinesActualRead = intNumberOfLinesActualRead + 1

                ' After trimming, only truly empty lines are skipped here; a tab-only or
                ' quote-only line still goes on and fails the format check.
                If new_Row_of_Numbers_Entered <> "" Then

                    Application.DoEvents()

                    ' Removes every double quote, so quoted numbers such as "04" become 04.
                    new_Row_of_Numbers_Entered = Replace(new_Row_of_Numbers_Entered, CStr(qq), Nothing)

                    ' Space runs become commas, longest run first, and the comma cleanup then
                    ' merges leftovers; for example, 04  16   28 31 becomes 04,16,28,31.
                    new_Row_of_Numbers_Entered = Replace(new_Row_of_Numbers_Entered, "   ", ",")
                    new_Row_of_Numbers_Entered = Replace(new_Row_of_Numbers_Entered, "  ", ",")
                    new_Row_of_Numbers_Entered = Replace(new_Row_of_Numbers_Entered, " ", ",")
                    new_Row_of_Numbers_Entered = Replace(new_Row_of_Numbers_Entered, ",,,", ",") 'Should clean up all the non-existing extra delimiters
                    new_Row_of_Numbers_Entered = Replace(new_Row_of_Numbers_Entered, ",,", ",") 'Should clean up all the non-existing extra delimiters
                    ' Tabs become commas only after the doubled-comma cleanup, so a tab next to a
                    ' space leaves an empty field that later fails the numeric check.
                    new_Row_of_Numbers_Entered = Replace(new_Row_of_Numbers_Entered, vbTab, ",")

                    Dim ArrayStringNumbers As System.Array
                    'This is an array that will hold numbers but not in the sorted order.
                    ' The Split function, something like:
                    ' FinalUnsorted                 ="04,16,28,31,57,13"
                    ' " splits" into array w/ one element 
                    ' in the array for the Numbers/numerals: 04, 16, 28, 31, 57, 13
                    ArrayStringNumbers = Split(new_Row_of_Numbers_Entered, ",")

                    Dim strSplitArrayBoundryStartValue As Integer
                    ' The number of fields decides the row layout; the field values themselves are
                    ' checked further down.
                    strSplitArrayBoundryLength = ArrayStringNumbers.Length
                    strSplitArrayBoundryStartValue = 0

                    Line_with_Foul_ball = new_Row_of_Numbers_Entered

                    ' Six fields are all balls; with seven, the first field is dropped and never
                    ' checked. For example, 1,04,16,28,31,57,13 keeps 04,16,28,31,57,13.
                    Select Case strSplitArrayBoundryLength
                        Case 6 ' 5
                            strSplitArrayBoundryStartValue = 0
                            PARSER_String_Of_Each_Row_of_Numbers_No_Changes = ArrayStringNumbers(0) & "," & ArrayStringNumbers(1) & "," & _
                    ArrayStringNumbers(2) & "," & ArrayStringNumbers(3) & "," & _
                    ArrayStringNumbers(4) & "," & _
                    ArrayStringNumbers(5)
                        Case 7 ' first number in file should be the shifted array number from "0" to "1".
                            strSplitArrayBoundryStartValue = 1
                            PARSER_String_Of_Each_Row_of_Numbers_No_Changes = ArrayStringNumbers(1) & "," & _
                   ArrayStringNumbers(2) & "," & ArrayStringNumbers(3) & "," & _
                   ArrayStringNumbers(4) & "," & _
                   ArrayStringNumbers(5) & "," & _
                   ArrayStringNumbers(6)

                        ' Any other field count, such as five numbers, aborts the whole import, so
                        ' nothing from the file is added after this point.
                        Case Else
                            GetMessageBadRowFormat(intNumberOfLinesActualRead, LineContentsVariable, Line_with_Foul_ball)
                            ErrorWasEncountered = True

                            Exit Sub 'If the importing file has a bad line of input, then stop import and dont import any of the other bad line in values.
                    End Select

                    Dim i_counter As Integer
                    ' Fields up to index Length-2 are white balls, limited to 1 through
                    ' HighestPossibleLotteryNumber; the last field is the money ball, limited to 1
                    ' through HighestPossiblePowerBallNumber. With six fields that means indices
                    ' 0-4 and 5.
                    For i_counter = strSplitArrayBoundryStartValue To UBound(ArrayStringNumbers) Step 1
                        ' IsNumeric also accepts values such as 4.6, which CInt rounds to 5; a
                        ' number too large for Integer makes CInt throw, and the Catch below
                        ' reports it.
                        If IsNumeric(ArrayStringNumbers(i_counter)) = True Then
                            LineContentsVariable = CInt(ArrayStringNumbers(i_counter))

                            If i_counter <= (strSplitArrayBoundryLength - 2) Then 'This includes white balls that can be greater that "30"
                                If LineContentsVariable < 1 Or LineContentsVariable > HighestPossibleLotteryNumber Then '//
                                    GetMessageWhiteBallOutOfRange(intNumberOfLinesActualRead, LineContentsVariable, PARSER_String_Of_Each_Row_of_Numbers_No_Changes)
                                    ErrorWasEncountered = True
                                    Exit Sub
                                End If
                            ElseIf i_counter = (strSplitArrayBoundryLength - 1) Then
                                If LineContentsVariable < 1 Or LineContentsVariable > HighestPossiblePowerBallNumber Then
                                    GetMessageMoneyBallOutOfRange(intNumberOfLinesActualRead, LineContentsVariable, PARSER_String_Of_Each_Row_of_Numbers_No_Changes)
                                    ErrorWasEncountered = True
                                    Exit Sub
                                End If
                            End If
                        Else
                            GetMessageSomethingOtherThanTwoDigitNumbersFound(intNumberOfLinesActualRead, ArrayStringNumbers(i_counter), PARSER_String_Of_Each_Row_of_Numbers_No_Changes)
                            ErrorWasEncountered = True
                            Exit Sub
                        End If
                    Next i_counter

                    ' The assembled comma row is passed on before the in-row repeat check.
                    MakeCompleteRowTwoDigitsEachNumber(PARSER_String_Of_Each_Row_of_Numbers_No_Changes)

                    '//Search the string for Duplicate numbers only.
                    If DuplicateNumbersInString(PARSER_String_Of_Each_Row_of_Numbers_No_Changes) = True Then

                        GetMessageFoundDuplicateNumbersInLine(intNumberOfLinesActualRead, LineContentsVariable, PARSER_String_Of_Each_Row_of_Numbers_No_Changes)

                        ErrorWasEncountered = True
                        Exit Sub
                    Else

                        ReplaceCommasWithSpaces(PARSER_String_Of_Each_Row_of_Numbers_No_Changes)

                        ' FindString returns the first item that begins with this text, or -1; a
                        ' row already in the list is recorded as a repeat instead of being added
                        ' again, so the first copy wins.
                        i = CInt(lstHiddenListBox.FindString(PARSER_String_Of_Each_Row_of_Numbers_No_Changes))
                        If i <> -1 Then

                            i = -1

                            ReDim Preserve FoundDuplicateNumberLines(nNewlyFoundDuplicateNumbersArrayCounter)
                            FoundDuplicateNumberLines(nNewlyFoundDuplicateNumbersArrayCounter) = PARSER_String_Of_Each_Row_of_Numbers_No_Changes

                            nNewlyFoundDuplicateNumbersArrayCounter = nNewlyFoundDuplicateNumbersArrayCounter + 1
                        Else
                            lstHiddenListBox.Items.Add(PARSER_String_Of_Each_Row_of_Numbers_No_Changes)
                        End If

                    End If 'if duplicate value found

                    ' Value is capped at Maximum because setting a ProgressBar above its Maximum
                    ' throws.
                    x = x + 1
                    If x <= intNumberOfLinesInNewDoc Then
                        ProgressBar1.Value = x
                    Else
                        ProgressBar1.Value = intNumberOfLinesInNewDoc
                    End If

                End If

                ' Reads and trims the next line the same way the first one was read before the
                ' loop.
                new_Row_of_Numbers_Entered = SR.ReadLine
                If new_Row_of_Numbers_Entered <> Nothing Then
                    new_Row_of_Numbers_Entered = Trim(new_Row_of_Numbers_Entered)
                End If

            Loop
        Catch err As Exception
            ' Any exception in this pass, including a read failure or an overflowing number, ends
            ' the pass here and is reported as an error.
            GetMessageErrorOpeningFile(err.Message)
            ErrorWasEncountered = True
        Finally
            'these two lines finalize the read in of the TEXT file.
            If Not SR Is Nothing Then SR.Close()
            SR = Nothing '/// This tidies everything up.

            ' The Finally block runs after every Exit Sub above, so the reader is closed, the bar
            ' hidden and file picking re-enabled whatever the outcome.
            ProgressBar1.Visible = False
            btnGetFileNameTOImport.Enabled = True

            Me.Cursor = System.Windows.Forms.Cursors.Default

            ' Hiding Next on any error means the overwrite step can't be reached with a partly
            ' checked file.
            If ErrorWasEncountered Then 'Import file has read in error and the file should not be iimported. 
                btnNext.Visible = False
            Else
                lblInfo.ForeColor = Color.Green
                lblInfo.Text = "File Passed Integrity Check. Click NEXT to continue..."
                btnNext.Visible = True
                btnNext.Enabled = True
                btnBack.Visible = True
                btnAnalyzeImportButton.Visible = False

                ' Repeated rows don't stop the import; they are listed one per line in a single
                ' message after the pass succeeds.
                If Not FoundDuplicateNumberLines Is Nothing Then
                    If FoundDuplicateNumberLines.Length > -1 Then
                        Dim s As String
                        For DupCounter As Integer = 0 To UBound(FoundDuplicateNumberLines) Step 1
                            s = s & vbCrLf & FoundDuplicateNumberLines(DupCounter)
                        Next
                        MsgBox(CStr(FoundDuplicateNumberLines.Length) & " duplicate lines were found within the imported file." & vbCrLf & "The Duplicate numbers were skipped and the File Import was a success!" & vbCrLf & s, MsgBoxStyle.Information, strMessageBoxTitle)

                    End If
                End If

            End If

        End Try

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' The shared failure display used by every abort: red label, hidden progress bar and analyze
    ''' button, a system-modal critical message, then file picking re-enabled. It returns normally,
    ''' so each caller must exit on its own.
    ''' </summary>
    Public Function ShowEmptyFileMessageAndExit(ByVal LabelTExt As String, ByVal MsgBoxText As String)

        ProgressBar1.Visible = False
        lblInfo.ForeColor = Color.Red
        lblInfo.Text = LabelTExt
        btnAnalyzeImportButton.Visible = False
        MsgBox(MsgBoxText, MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal, strMessageBoxTitle)
        btnGetFileNameTOImport.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Function

    ''' <summary>
    ''' Builds the white-ball range message and hands it to the shared failure display. The
    ''' parameters are untyped, so the line number and value are joined as text.
    ''' </summary>
    Function GetMessageWhiteBallOutOfRange(ByVal LineNumber, ByVal ExactError, ByVal LineContents)
        Dim qq As Char = """"c
        Dim LbLText As String = "IMPORT ABORTED!  Found ERROR in file at line:  " & LineNumber
        Dim MsbBoxCode9876 As String = "IMPORT ABORTED!" & vbCrLf & vbCrLf & _
        "ERROR: White Ball number out of range at line: " & LineNumber & vbCrLf & vbCrLf & _
        "File Name: " & gFileNameToImport_FullPath & vbCrLf & _
        "Number In Question: " & qq & ExactError & qq & vbCrLf & _
        "ERROR NUMBER: 5845354" & vbCrLf & _
        "Error line: " & LineNumber & vbCrLf & _
        "Line Contents = " & qq & LineContents & qq & vbCrLf & vbCrLf & _
        "Results: Unable to Correct problem."
        ShowEmptyFileMessageAndExit(LbLText, MsbBoxCode9876)
    End Function

    ''' <summary>
    ''' Same layout as the white-ball message but for the last field. LineContents is the
    ''' comma-joined row as it was before any further formatting.
    ''' </summary>
    Function GetMessageMoneyBallOutOfRange(ByVal LineNumber, ByVal ExactError, ByVal LineContents)
        Dim qq As Char = """"c
        Dim LblText As String = "IMPORT ABORTED!  Found ERROR in file at line:  " & LineNumber
        Dim MsgBoxText412 As String = "IMPORT ABORTED!" & vbCrLf & vbCrLf & _
        "ERROR: Money Ball number out of range at line: " & LineNumber & vbCrLf & vbCrLf & _
        "File Name: " & gFileNameToImport_FullPath & vbCrLf & _
        "Number In Question: " & qq & ExactError & qq & vbCrLf & _
        "ERROR NUMBER: 991514458" & vbCrLf & _
        "Error line: " & LineNumber & vbCrLf & _
        "Line Contents = " & qq & LineContents & qq & vbCrLf & vbCrLf & _
        "Results: Unable to Correct problem."

        ShowEmptyFileMessageAndExit(LblText, MsgBoxText412)

    End Function
#End Region

End Class
