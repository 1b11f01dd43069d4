Imports System.Math
Imports System.Data.OleDb
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private a As Integer

    ''' <summary>
    ''' Rewrites the current game's history file from the AllNumbers array, one line per drawing
    ''' with its eight columns joined by commas. PopulateAllNumbersListBox reads the same layout
    ''' back.
    ''' </summary>
    Public Function SaveFile()
        Dim sWriteFile As String
        ' Only the codes "PB" and "MM" select a file. The name is relative, so it resolves against
        ' the current directory.
        If gGAME = "PB" Then
            sWriteFile = "AllNumbers.mwm"
        End If
        If gGAME = "MM" Then
            sWriteFile = "MegaData.mwm"
        End If
        ' The StreamWriter path constructor replaces any existing file, so the history on disk
        ' ends up exactly as the array holds it.
        Dim objWriter As New System.IO.StreamWriter(sWriteFile)

        Try
            ' GetUpperBound(0) is the last drawing index, as sized by AddNumbersToArray. Columns 0
            ' to 5 are the six numbers, 6 is the extra ball and 7 is the draw date.
            For LoopCount As Integer = 0 To AllNumbers.GetUpperBound(0)
                Dim sRowInNumber As String
                'create a row that has each number to be stored (in the array)
                sRowInNumber = AllNumbers(LoopCount, 0) & "," & AllNumbers(LoopCount, 1) & "," & AllNumbers(LoopCount, 2) & "," & AllNumbers(LoopCount, 3) & "," & AllNumbers(LoopCount, 4) & "," & AllNumbers(LoopCount, 5) & "," & AllNumbers(LoopCount, 6) & "," & AllNumbers(LoopCount, 7)

                objWriter.WriteLine(sRowInNumber)
            Next
        Catch ex As Exception
            ' Inside the Catch, Err.Number and Err.Description describe the caught exception.
            ' Lines already written stay in the file.
            MsgBox("Error detected in the process of saving new number to file:" & vbCrLf & vbCrLf & "Error No.: " & Err.Number & "Error Description: " & Err.Description & vbCrLf & vbCrLf & "File may not be saved correctly!" & vbCrLf & vbCrLf & "Close program and re-open to see if the number you entered is at the top of the list.", MsgBoxStyle.Critical, "The Lottery Picker 2007")
        Finally
            ' Closing in Finally flushes the buffered lines and releases the file even when the
            ' loop throws.
            objWriter.Close()
        End Try


    End Function
    ''' <summary>
    ''' Fills lstAllNumbers from the current game's history file under the date settings and counts
    ''' the rows added in gTotalDrawingsLoaded. Only when at least one row is loaded does it hand
    ''' over to FinishingAddingNewAllNumbers.
    ''' </summary>
    Public Function PopulateAllNumbersListBox()
        'declare variables
        gTotalDrawingsLoaded = 0
        Dim sReadFile As String
        If gGAME = "PB" Then
            sReadFile = "AllNumbers.mwm"
        End If
        If gGAME = "MM" Then
            ' The same name SaveFile writes, letter for letter, as file names are case-sensitive
            ' outside Windows.
            sReadFile = "MegaData.mwm"
        End If

        ' The history file must already exist in the current directory when this runs.
        Dim objReader As New System.IO.StreamReader(sReadFile)
        Dim sLine As String
        Dim sTempRow As String
        Dim aTempRow() As String

        ' When a valid start date is set, it also becomes the cutoff used by the matrix-change
        ' branch below.
        If IsDate(gStartDateRange) Then
            gMatrixChangeDate = gStartDateRange
        End If

        ' BeginUpdate stops the list box repainting on every Add; both ways out of the loop reach
        ' an EndUpdate.
        lstAllNumbers.BeginUpdate()


        Do
            sLine = objReader.ReadLine()
            If sLine Is Nothing Then

                Exit Do

            Else
                ' Every line must carry at least eight comma-separated fields. Example:
                ' "3,14,22,35,41,9,2,D", with D the draw date, becomes "3,14,22,35,41,9 x2 D".
                aTempRow = Split(sLine, ",")
                'Build the redstart number
                sTempRow = aTempRow(0) & ","
                sTempRow = sTempRow & aTempRow(1) & ","
                sTempRow = sTempRow & aTempRow(2) & ","
                sTempRow = sTempRow & aTempRow(3) & ","
                sTempRow = sTempRow & aTempRow(4) & ","
                sTempRow = sTempRow & aTempRow(5) & " "
                sTempRow = sTempRow & "x" & aTempRow(6) & " "
                sTempRow = sTempRow & aTempRow(7)
                'Aug 2nd, 2012
                If gGeneratingNumberRange = True Then ' This is the start of a date range
                    ' Both ends of the range are inclusive, so a drawing dated exactly on the
                    ' start or end date is kept. The date field is text and is converted
                    ' implicitly to a date for the comparison.
                    If gStartDatabaseAtMatrixChangeDates = True Then
                        'Aug 2nd, 2012
                        If DateTime.Compare(aTempRow(7), gStartDateRange) >= 0 And DateTime.Compare(aTempRow(7), gEndDateRange) <= 0 Then
                            lstAllNumbers.Items.Add(sTempRow)
                            gModifiedNumberRangeCurrentlyLoaded = True ' This means that the program has limited the total number loaded in the listbox by a START and END date range
                            gTotalDrawingsLoaded = gTotalDrawingsLoaded + 1
                        End If
                    End If ' StartDataBaseAtMatrixChangeDates = True

                Else

                    ' Outside range mode with the matrix flag on, reading stops at the first
                    ' drawing older than gMatrixChangeDate, and later lines are never read. The
                    ' result covers the whole period only when the file lists drawings newest
                    ' first.
                    If gStartDatabaseAtMatrixChangeDates = True Then
                        'This starts reading the drawings back to the date entered.  So once it reaches a drawing no longer long that date, it stops adding the drawings to the listbox
                        If DateTime.Compare(aTempRow(7), gMatrixChangeDate) < 0 Then
                            lstAllNumbers.EndUpdate()
                            Exit Do
                        Else
                            lstAllNumbers.Items.Add(sTempRow)
                            gTotalDrawingsLoaded = gTotalDrawingsLoaded + 1
                        End If
                    Else
                        ' With the matrix flag off, every drawing in the file is loaded.
                        If gStartDatabaseAtMatrixChangeDates = False Then
                            lstAllNumbers.Items.Add(sTempRow)
                            gTotalDrawingsLoaded = gTotalDrawingsLoaded + 1
                        End If

                    End If

                End If ' If StartDateRange = False.  This is if he doesn't want to start at a matrix change.  So he wants to start from a different start date
            End If 'This is for the sLine variable

        Loop Until sLine Is Nothing
        objReader.Close()
        lstAllNumbers.EndUpdate()


        ' Zero loaded rows, whatever the cause, show the error and skip
        ' FinishingAddingNewAllNumbers.
        If gTotalDrawingsLoaded < 1 Then
            MsgBox("ERROR 4591:" & vbCrLf & "Unable to load any numbers", MsgBoxStyle.Critical, "The Lottery Picker 2007")
            TotalRows.Text = "0 Drawings"
            ProgBar.Text = "Drawings from " & gStartDateRange & " to " & gEndDateRange
        Else
            TotalRows.Text = gTotalDrawingsLoaded & " Drawings"

            FinishingAddingNewAllNumbers()
        End If
    End Function
    ''' <summary>
    ''' Makes UserSelectedFile the current keeper file: it persists the choice, reloads lstKeepers
    ''' from it unless JustCreatedANewFile is set, then shows a status message chosen by the import,
    ''' delete and new-file flags.
    ''' </summary>
    Public Function ChangeTheFileNameInTheKeepersListBox(ByVal UserSelectedFile)
        lstKeepers.BeginUpdate()
        lstKeepers.Items.Clear()

        ' SaveSetting stores the name in the per-user Visual Basic settings area of the registry,
        ' so the same file can be picked up again on the next run.
        SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", UserSelectedFile)
        gKeeperFile = UserSelectedFile
        ' A file that was just created has nothing to read, so the list stays empty. The flag is
        ' reset so that the next switch loads normally.
        If Not JustCreatedANewFile Then
            GetKeepersFromFile()
        Else
            JustCreatedANewFile = False
        End If


        lstKeepers.EndUpdate()
        lstKeepers.Refresh()

        Dim gDisplayFileDeleted As String
        gDisplayFileDeleted = "File loaded: " & vbCrLf & gKeeperFile
        ' During an import the long notice goes to lstShowSelected; otherwise only the short "File
        ' loaded" label appears. Both are suppressed after a delete or when a new file was
        ' created.
        If ImportingTrueFalse Then
            If Not DeletedKeeperFile Then
                If Not NewKeeperFileCreated Then
                    For z As Integer = 0 To 3
                        lstShowSelected.Items.Add("")
                    Next
                    lstShowSelected.Items.Clear()
                    lstShowSelected.Items.Add("Your numbers have")
                    lstShowSelected.Items.Add("been imported")
                    lstShowSelected.Items.Add("Successfully to")
                    lstShowSelected.Items.Add("the File named")
                    ' Mid drops the last four characters, the dot and three-letter extension, so
                    ' "Favs.win" shows as "Favs". gKeeperFile must be at least four characters
                    ' long here.
                    lstShowSelected.Items.Add(Chr(34) & Mid(gKeeperFile, 1, Len(gKeeperFile) - 4) & Chr(34))
                    lstShowSelected.Items.Add("")
                    lstShowSelected.Items.Add("To learn more,")
                    lstShowSelected.Items.Add("press F1 for Help")
                    lblShowNumberAdded.Text = "File Imported" & vbCrLf & "Successfully"
                    lblShowNumberAdded.Visible = True
                    Timer2.Enabled = True

                End If
            End If
        Else
            If Not DeletedKeeperFile Then
                If Not NewKeeperFileCreated Then
                    lblShowNumberAdded.Text = "File loaded: " & vbCrLf & "(" & Mid(gKeeperFile, 1, Len(gKeeperFile) - 4) & ")"
                    lblShowNumberAdded.Visible = True
                    Timer2.Enabled = True
                End If
            End If
        End If
        ' Reset on every call, so the flag silences only the one message that follows a deletion.
        DeletedKeeperFile = False
    End Function
    ''' <summary>
    ''' Writes every item of lstKeepers, blank spacer rows included, to ProgramPath\gKeeperFile,
    ''' replacing its previous content.
    ''' </summary>
    Public Function WriteKeepersToFile()
        Dim sWriteFile As String
        Dim objWriter As System.IO.StreamWriter
        Dim sLine As String
        Dim LoopCount As Integer
        Dim NumberOfRowsInBox As Integer
        Dim WriteFileWasCreated As Boolean

        sWriteFile = ProgramPath & "\" & gKeeperFile

        NumberOfRowsInBox = lstKeepers.Items.Count
        WriteFileWasCreated = False ' This variable will only be True if the file successfully creates the file.. In the try section, the last line is "writefilewascreated=true"

        If gKeeperFile <> "" Then ' Don't create a file if it's named ""
            Try
                ' WriteFileWasCreated is set only after the constructor returns, so Finally never
                ' calls Close on a writer that was not created.
                objWriter = New System.IO.StreamWriter(sWriteFile)
                WriteFileWasCreated = True
                For LoopCount = 0 To NumberOfRowsInBox - 1
                    ' Items holds Objects; the assignment converts each one to String implicitly.
                    sLine = lstKeepers.Items(LoopCount)

                    objWriter.WriteLine(sLine)
                Next
            Catch ex As Exception
                MsgBox("Error saving numbers to " & gKeeperFile & " file." & vbCrLf & "Error msg: " & Err.Description, MsgBoxStyle.Critical, "The Lottery Picker 2007")
            Finally
                If WriteFileWasCreated Then objWriter.Close()
            End Try
        End If

    End Function
    ''' <summary>
    ''' Asks for confirmation, then removes the selected keeper. It rebuilds the list from the
    ''' remaining non-blank rows so that spacer rows are placed afresh, and then rewrites the keeper
    ''' file.
    ''' </summary>
    Public Function DeleteOneKeeperRow()
        Dim MyConfirmation As Integer
        Dim MyConfirmQuestion As String = "Sure to delete " & " " & Chr(34) & lstKeepers.SelectedItem & Chr(34) & " " & " from the list?"

        Dim TotalNumberCount As Integer
        Dim RowCount As Integer
        Dim sNewLine As String
        Dim NumberOfRows
        Dim ReadNumberInGrid As String
        Dim ArrayCount As Integer
        Dim TotalNumbersExcludingBlanks As Integer
        Dim ReadOneNumberInGrid As String
        TotalNumbersExcludingBlanks = 0
        ArrayCount = 0
        ReadOneNumberInGrid = ""

        MyConfirmation = MsgBox(MyConfirmQuestion, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.SystemModal, "Delete Row?")
        'I chose to Default to a NO vote in case your trying to delete at the end of the file

        Select Case MyConfirmation
            Case vbYes

                lblShowNumberAdded.Text = "Number Deleted!"
                lblShowNumberAdded.Visible = True
                Timer2.Enabled = True
                lstKeepers.Items.Remove(lstKeepers.SelectedItem)
                NumberOfRows = lstKeepers.Items.Count
                ' Val reads the leading number of the panel text, so "12 Keepers" becomes "11
                ' Keepers".
                NumberOfKeepers.Text = Val(NumberOfKeepers.Text) - 1 & " Keepers"
                'Now we need to re populate the keepers file by referencing

                For RowCount = 0 To NumberOfRows - 1
                    ' ReadNumberInGrid starts as Nothing, which VB concatenates as an empty
                    ' string. Rows are joined with commas and split again below, so keeper rows
                    ' must themselves contain no commas.
                    ReadOneNumberInGrid = CStr(lstKeepers.Items(RowCount))
                    If ReadOneNumberInGrid <> "" Then
                        ReadNumberInGrid = ReadNumberInGrid & ReadOneNumberInGrid & ","
                        TotalNumbersExcludingBlanks = TotalNumbersExcludingBlanks + 1
                    End If

                Next
                RemoveEndComma(ReadNumberInGrid)

                Dim LoadArray() As String
                LoadArray = Split(ReadNumberInGrid, ",")

                lstKeepers.BeginUpdate()
                lstKeepers.Items.Clear()
                ' Looping only up to the non-blank count means any empty element left after the
                ' final comma is never read. With an empty list the loop does not run and an empty
                ' file is written.
                For RowCount = 0 To TotalNumbersExcludingBlanks - 1
                    sNewLine = LoadArray(RowCount)
                    If sNewLine <> "" Then
                        ' Going through Add_A_space_after_each_5_rows re-inserts a blank after
                        ' every five keepers, closing the gap left by the removed row.
                        Add_A_space_after_each_5_rows(CStr(sNewLine))

                    End If
                Next

                lstKeepers.EndUpdate()
                'RE Write the new keepers file
                WriteKeepersToFile()
            ' No and Cancel leave both the list and the file untouched.
            Case vbNo
            Case vbCancel
        End Select

    End Function
    ''' <summary>
    ''' Fills cboListOfKeepers with the current game's keeper files from the current directory and
    ''' settles which one is current. It keeps gKeeperFile if that file is listed; otherwise it
    ''' picks a listed file, persists it and shows it, or clears the choice when none exist.
    ''' </summary>
    Public Function GetAllKeeperFilesAndDisplayIntoComboBox()
        Dim MyDirectory As New DirectoryInfo(Environment.CurrentDirectory)
        Dim Files As FileInfo() = MyDirectory.GetFiles()
        Dim ONLYFilesWithGoodExtensions As String
        Dim TotalfilesWithTheRightExtension As Integer
        Dim fileItem As FileInfo
        Dim GoodFile As Boolean
        Dim PassCount As Integer
        Dim BLANKKeeperFile As String
        Dim SetNumber As Integer
        Dim CurrentPoolFileName As Integer
        Dim arrFilesFoundWithGoodExtensions() As String
        Dim IsCurrentKeeperFileInList As Boolean
        Dim Temp As Object
        IsCurrentKeeperFileInList = False
        GoodFile = False
        'Get all the files here
        cboListOfKeepers.Items.Clear()


        Select Case gGAME
            Case "PB"
                For Each fileItem In Files
                    ' The first pass only counts matches, so that the array can be sized before
                    ' the second pass fills it.
                    If fileItem.Extension = ".win" Then
                        GoodFile = True
                        TotalfilesWithTheRightExtension = TotalfilesWithTheRightExtension + 1

                    End If
                Next fileItem
                'UBOund only works for the very smallest file.  But if you enter one file, it thinks there are zero. It's a bug and you forget to add 1

                ReDim arrFilesFoundWithGoodExtensions(TotalfilesWithTheRightExtension)

                ' ReDim with the count as upper bound gives count + 1 slots; the last one stays
                ' Nothing, and only indices 0 to count - 1 are read below. Names are stored
                ' upper-case, so the later lookup of gKeeperFile ignores case.
                For Each fileItem In Files
                    If fileItem.Extension = ".win" Then

                        GoodFile = True

                        Dim files2 As String = fileItem.Name
                        arrFilesFoundWithGoodExtensions(PassCount) = UCase(files2)

                        PassCount = PassCount + 1
                    End If
                Next fileItem
            Case "MM"

                For Each fileItem In Files

                    If fileItem.Extension = ".mmb" Then
                        GoodFile = True
                        TotalfilesWithTheRightExtension = TotalfilesWithTheRightExtension + 1

                    End If
                Next fileItem
                'UBOund only works for the very smallest file.  But if you enter one file, it thinks there are zero. It's a bug and you forget to add 1

                ReDim arrFilesFoundWithGoodExtensions(TotalfilesWithTheRightExtension)

                For Each fileItem In Files
                    If fileItem.Extension = ".mmb" Then

                        GoodFile = True

                        Dim files2 As String = fileItem.Name
                        arrFilesFoundWithGoodExtensions(PassCount) = UCase(files2)

                        PassCount = PassCount + 1
                    End If
                Next fileItem
        End Select

        Select Case gGAME
            ' The name kept out of the combo box depends on the game.
            Case "PB"
                BLANKKeeperFile = "TEST1.MMB"
            Case "MM"
                BLANKKeeperFile = "TEST.WIN"
        End Select

        ' Array.IndexOf returns -1 when the upper-cased current name is not among the found files;
        ' an empty gKeeperFile never matches.
        CurrentPoolFileName = Array.IndexOf(arrFilesFoundWithGoodExtensions, UCase(gKeeperFile))
        If Not CurrentPoolFileName = -1 Then
            If BLANKKeeperFile <> UCase(gKeeperFile) Then
                IsCurrentKeeperFileInList = True
            End If
        End If

        ' GoodFile is True when at least one file with the game's extension was found; otherwise
        ' the current choice is cleared.
        If GoodFile Then
            'pass 1 - add files WITHOUT the default file to the listbox
            'any good default files will have to be entered in manually
            If gKeeperFile <> "" Then
                ' The current file is listed, so every name except BLANKKeeperFile is added and
                ' the selection stays on gKeeperFile.
                If IsCurrentKeeperFileInList Then
                    For SetNumber = 0 To TotalfilesWithTheRightExtension - 1

                        ONLYFilesWithGoodExtensions = arrFilesFoundWithGoodExtensions(SetNumber)

                        If ONLYFilesWithGoodExtensions <> BLANKKeeperFile Then
                            Temp = ONLYFilesWithGoodExtensions
                            CapitalizeFirstLetterInString(Temp)
                            ONLYFilesWithGoodExtensions = Temp
                            ' Mid drops the last four characters, so "FAVS.WIN" is added as
                            ' "FAVS", after passing through CapitalizeFirstLetterInString.
                            cboListOfKeepers.Items.Add(Mid(ONLYFilesWithGoodExtensions, 1, Len(ONLYFilesWithGoodExtensions) - 4))

                        Else
                            ' When BLANKKeeperFile is the only file found, SetNumber 0 satisfies 0
                            ' >= 1 - 1, so the choice is cleared and the method returns.
                            If SetNumber > 0 Then
                                ONLYFilesWithGoodExtensions = arrFilesFoundWithGoodExtensions(SetNumber - 1)
                            ElseIf SetNumber >= TotalfilesWithTheRightExtension - 1 Then
                                Set_gKepperFile_ToBlank()
                                Exit Function
                            End If
                        End If
                    Next
                    Temp = gKeeperFile
                    CapitalizeFirstLetterInString(Temp)
                    gKeeperFile = Temp
                    cboListOfKeepers.Text = Mid(gKeeperFile, 1, Len(gKeeperFile) - 4)
                Else ' If keeper file name is not found in array of current keeper files then change to an actual existing file

                    ' The current name is not listed, so the loop assigns each found name to
                    ' gKeeperFile in turn. It ends holding the last name in GetFiles order, or the
                    ' one before it when the last is BLANKKeeperFile. Example: found "A.WIN" then
                    ' "B.WIN" leaves B.WIN as the pick.
                    For SetNumber = 0 To TotalfilesWithTheRightExtension - 1

                        gKeeperFile = arrFilesFoundWithGoodExtensions(SetNumber)
                        If gKeeperFile <> BLANKKeeperFile Then

                            Temp = gKeeperFile
                            CapitalizeFirstLetterInString(Temp)
                            gKeeperFile = Temp

                            cboListOfKeepers.Items.Add(Mid(gKeeperFile, 1, Len(gKeeperFile) - 4))

                        Else
                            If SetNumber > 0 Then
                                gKeeperFile = arrFilesFoundWithGoodExtensions(SetNumber - 1)
                            ElseIf SetNumber >= TotalfilesWithTheRightExtension - 1 Then
                                Set_gKepperFile_ToBlank()
                                Exit Function
                            End If
                        End If
                    Next
                    Temp = gKeeperFile
                    CapitalizeFirstLetterInString(Temp)
                    gKeeperFile = Temp

                    ' The current file has changed, so the new choice is saved for the next run.
                    SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", gKeeperFile)

                    cboListOfKeepers.Text = Mid(gKeeperFile, 1, Len(gKeeperFile) - 4)
                End If
            Else
                ' With no current name the same pick as above applies: the last listed file
                ' becomes current and is persisted.
                For SetNumber = 0 To TotalfilesWithTheRightExtension - 1

                    gKeeperFile = arrFilesFoundWithGoodExtensions(SetNumber)
                    If gKeeperFile <> BLANKKeeperFile Then

                        Temp = gKeeperFile
                        CapitalizeFirstLetterInString(Temp)
                        gKeeperFile = Temp
                        cboListOfKeepers.Items.Add(Mid(gKeeperFile, 1, Len(gKeeperFile) - 4))

                    Else
                        If SetNumber > 0 Then
                            gKeeperFile = arrFilesFoundWithGoodExtensions(SetNumber - 1)
                        ElseIf SetNumber >= TotalfilesWithTheRightExtension - 1 Then
                            Set_gKepperFile_ToBlank()
                            Exit Function
                        End If
                    End If
                Next
                Temp = gKeeperFile
                CapitalizeFirstLetterInString(Temp)
                gKeeperFile = Temp
                SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", gKeeperFile)

                cboListOfKeepers.Text = Mid(gKeeperFile, 1, Len(gKeeperFile) - 4)
            End If
        Else
            Set_gKepperFile_ToBlank()
        End If

    End Function
    ''' <summary>
    ''' Leaves the form with no current keeper file: the empty name is persisted, the combo box
    ''' shows a prompt and the count panel shows zero.
    ''' </summary>
    Public Function Set_gKepperFile_ToBlank()
        gKeeperFile = ""
        SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", gKeeperFile)
        cboListOfKeepers.Text = "Click to make a file"
        NumberOfKeepers.Text = "0 Keepers"

    End Function
    ''' <summary>
    ''' Loads ProgramPath\gKeeperFile into lstKeepers line by line, counting only non-blank lines as
    ''' keepers. A missing file leaves the list and the count panel as they were.
    ''' </summary>
    Public Function GetKeepersFromFile()
        'Read this file and populate the listbox with those contents
        Dim sReadFile As String
        Dim objReader As System.IO.StreamReader
        Dim sLine As String
        sReadFile = ProgramPath & "\" & gKeeperFile
        Dim intNumberOfValidKeepers As Integer

        If File.Exists(sReadFile) Then

            Dim FileWasFound As Boolean
            FileWasFound = False

            lstKeepers.Items.Clear()

            Try
                objReader = New System.IO.StreamReader(sReadFile)
                sLine = objReader.ReadLine()
                Do Until sLine Is Nothing
                    ' DoEvents lets the form repaint while a long file is read.
                    Application.DoEvents()
                    lstKeepers.Items.Add(sLine)

                    'We won't count the blank lines as valid keeper lines so if it's not blank then add to value
                    If sLine <> "" Then intNumberOfValidKeepers = intNumberOfValidKeepers + 1
                    sLine = objReader.ReadLine()
                Loop

            Catch ex As Exception
                MsgBox("File not found " & gKeeperFile & " file." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "The Lottery Picker 2007")
                ' FileWasFound becomes True only on an error. Close runs whenever the reader was
                ' created.
                FileWasFound = True
            Finally
                If objReader IsNot Nothing Then
                    objReader.Close()
                End If
                ' Runs even after an error, showing however many keepers were read before it.
                NumberOfKeepers.Text = intNumberOfValidKeepers.ToString & " Keepers"
                ' During an import the current name is rebuilt from the combo selection and
                ' gFileExtension and then persisted, so the imported file is the one remembered.
                If ImportingTrueFalse = True Then

                    SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", cboListOfKeepers.SelectedItem & "." & gFileExtension)
                    gKeeperFile = cboListOfKeepers.SelectedItem & "." & gFileExtension
                End If

            End Try

            Application.DoEvents()
        End If
    End Function
    ''' <summary>
    ''' Returns True when the candidate, after the two normalizing calls, equals one keeper row
    ''' exactly; an empty list gives False.
    ''' </summary>
    Public Function FoundMatchingRowInKeepersBox(ByVal NumberToCheck) As Boolean
        'This program will determine if the number typed in is already in keepers
        Dim ReadEachRowDataInKeeperBox As String
        Dim TotalNumberOfKeepersInBox As Integer
        Dim LoopCount As Integer
        TotalNumberOfKeepersInBox = lstKeepers.Items.Count

        FoundMatchingRowInKeepersBox = False

        'Aug 31st 2012
        MakeCompleteRowTwoDigitsEachNumber(NumberToCheck)
        ' NumberToCheck is ByVal, so whatever form the helpers leave it in is used only here and
        ' does not reach the caller. Blank spacer rows never match a non-empty candidate.
        ReplaceCommasWithSpaces(NumberToCheck)

        For LoopCount = 0 To TotalNumberOfKeepersInBox - 1
            If TotalNumberOfKeepersInBox <> 0 Then
                ReadEachRowDataInKeeperBox = lstKeepers.Items(LoopCount)
                If ReadEachRowDataInKeeperBox = NumberToCheck Then Return True

            End If
        Next

    End Function
    ''' <summary>
    ''' Counts keepers without the blank spacer rows. Example: seven keepers shown as five, a blank
    ''' and two give eight items and a result of 7.
    ''' </summary>
    Public Function NumberOfRowsInKeeperBox()
        Dim lstTotal As Integer
        Dim LoopCount As Integer
        Dim NumberOfCounts As Integer
        lstTotal = lstKeepers.Items.Count

        For LoopCount = 0 To lstTotal - 1
            If lstKeepers.Items(LoopCount) <> "" Then NumberOfCounts = NumberOfCounts + 1
        Next
        Return NumberOfCounts

    End Function
    ''' <summary>
    ''' Copies the items first because Clear would otherwise discard them before they are re-added
    ''' with blank rows between them.
    ''' </summary>
    Public Function Add_A_space_after_each_5_rows_When_Pulling_From_File()
        Dim ListBoxCount As Integer
        Dim RowNumber As Integer
        Dim TotalTicks As Integer
        ListBoxCount = lstKeepers.Items.Count

        ' Sized to Count, the array has one slot more than the rows copied; the extra slot is
        ' never read.
        Dim ReadTheListBox(ListBoxCount)

        For RowNumber = 0 To ListBoxCount - 1
            ReadTheListBox(RowNumber) = lstKeepers.Items(RowNumber)
        Next


        ' BeginUpdate keeps the list from repainting during the clear and refill.
        lstKeepers.BeginUpdate()
        lstKeepers.Items.Clear()


        TotalTicks = 0
        For RowNumber = 0 To ListBoxCount - 1
            If RowNumber <> 0 And RowNumber = 5 Then
                lstKeepers.Items.Add("")
                lstKeepers.Items.Add(ReadTheListBox(RowNumber))
                TotalTicks = RowNumber
            Else
                If RowNumber + 6 = TotalTicks Then
                    lstKeepers.Items.Add("")
                    lstKeepers.Items.Add(ReadTheListBox(RowNumber))
                    TotalTicks = RowNumber
                End If
                Select Case RowNumber
                    ' The case list holds every sixth index from 11 to 521.
                    Case 11, 17, 23, 29, 35, 41, 47, 53, 59, 65, 71, 77, 83, 89, 95, 101, 107, 113, 119, 125, 131, 137, 143, 149, 155, 161, 167, 173, 179, 185, 191, 197, 203, 209, 215, 221, 227, 233, 239, 245, 251, 257, 263, 269, 275, 281, 287, 293, 299, 305, 311, 317, 323, 329, 335, 341, 347, 353, 359, 365, 371, 377, 383, 389, 395, 401, 407, 413, 419, 425, 431, 437, 443, 449, 455, 461, 467, 473, 479, 485, 491, 497, 503, 509, 515, 521
                        lstKeepers.Items.Add("")
                        lstKeepers.Items.Add(ReadTheListBox(RowNumber))
                    Case Else
                        lstKeepers.Items.Add(ReadTheListBox(RowNumber))
                End Select
            End If

        Next

        lstKeepers.EndUpdate()

    End Function
    ''' <summary>
    ''' Adds UserselectedNumber to lstKeepers, inserting a blank row first whenever the list holds
    ''' 5, 11, 17 and so on items. Keepers therefore appear in groups of five separated by blank
    ''' rows.
    ''' </summary>
    Public Function Add_A_space_after_each_5_rows(ByVal UserselectedNumber)
        'Add a row after every 5th number is added - between the count starts
        Dim lstTotal As Integer
        Dim AddSpace As Boolean
        Dim z As Double
        Dim y As Integer
        lstTotal = lstKeepers.Items.Count
        AddSpace = False
        ' z is whole only when Count + 1 is a multiple of 6, and only then does assigning it to
        ' the Integer y leave it equal. Example: Count 5 gives 6 / 6 = 1, so a blank goes in and
        ' the keeper lands at index 6. Count 7 gives 1.333..., y is 1 and no blank is added; the
        ' next blank comes at Count 11.
        z = ((lstTotal + 1) / 6)
        y = z
        If z = y Then
            AddSpace = True
        End If


        'The first 16 list boxes I check specifically
        If AddSpace = True Then
            lstKeepers.Items.Add("")
            lstKeepers.Items.Add(UserselectedNumber)
        ElseIf AddSpace = True Then
            lstKeepers.Items.Add("")
            lstKeepers.Items.Add(UserselectedNumber)
        Else

            lstKeepers.Items.Add(UserselectedNumber)

        End If

    End Function
    ''' <summary>
    ''' Parses every row of lstAllNumbers back into the eight columns of AllNumbers, which SaveFile
    ''' then writes out.
    ''' </summary>
    Public Function AddNumbersToArray()
        Dim lstTotal As Integer
        ' lstTotal is the last row index, so AllNumbers gets one row per list item, with columns 0
        ' to 7.
        lstTotal = lstAllNumbers.Items.Count - 1
        'This ReDim sets the array total dimension of the array that will hold the numbers
        ReDim AllNumbers(lstTotal, 7)
        'Redim the array in case the program has been used more than once
        Dim LoopCount As Integer
        Dim LoopCount2 As Integer
        Dim arrNumbers() As String
        Dim TempNumber As String
        'Now take the string and for every row that you find a space, pull out the letters
        For LoopCount = 0 To lstTotal
            Dim NumberLoopCount As Integer = 0
            Dim ReadNumberInTextBox As String = lstAllNumbers.Items(LoopCount)
            ' Splitting on both space and comma turns "3,14,22,35,41,9 x2 D" into 3, 14, 22, 35,
            ' 41, 9, x2 and D. Each row must give at most eight non-empty pieces.
            arrNumbers = ReadNumberInTextBox.Split(CChar(" "), CChar(","))
            For Each TempNumber In arrNumbers
                ' Empty pieces from adjacent separators are skipped without advancing the column.
                If TempNumber.Trim() <> "" Then
                    If Mid(TempNumber, 1, 1) = "x" Then ' If he selects a powerball, it will record the wild ball as the number x
                        ' Mid from position 2 drops the leading "x", so "x2" becomes "2".
                        TempNumber = Mid(TempNumber, 2, Len(TempNumber) - 1)
                    End If

                    ' The column counter restarts for each row, so the pieces fill columns from 0
                    ' upward in order.
                    AllNumbers.SetValue(TempNumber, LoopCount, NumberLoopCount)

                    NumberLoopCount = NumberLoopCount + 1
                End If
            Next

        Next

    End Function
End Class
