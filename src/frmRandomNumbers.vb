Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Public Class frmRandomNumbers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Main window that opened this form. It supplies the keeper list, the keeper file selection
    ''' and the routines that save keepers, and it is shown again when this form closes.
    ''' </summary>
    Dim FormMain As frmMain
    Dim FST As Form 'This is declared to prevent the flicker when loading/unloading forms

    ''' <summary>
    ''' True only while the Load handler fills the pick-depth combo box.
    ''' </summary>
    Dim RandomNumberFormLoading As Boolean = False

    ''' <summary>
    ''' Stores the calling main form before InitializeComponent, so every handler can reach it.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        MyBase.New()

        FormMain = PassedFormName

        'This call is required by the Win Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stops a randomizing run and restores the idle layout. The Add button is set first from the
    ''' rows already checked, so rows made before the cancel can still be added. The worker is
    ''' aborted only if it is running, and DoEvents lets the "Canceling Operation..." text paint
    ''' before the progress panel is hidden. The combo box and the count text box are not unlocked
    ''' here; the TimerDisplayLable tick does that once it sees the thread has ended.
    ''' </summary>
    Public Function CancelRandomizingOperation()

        Dim TotalNumbersComparedCounter As Integer = 0 ' This counter is used for the progress bar
        Enable_DisableAddButton()
        lblWorkingMessage.Text = "Canceling Operation..."
        lblWorkingMessage.Update()
        If lThread.IsAlive Then
            lThread.Abort()
        End If
        System.Windows.Forms.Application.DoEvents()
        ' Restores the polling period of the timer that notices the worker has ended.
        TimerDisplayLable.Interval = 2000

        Panel2.Visible = False
        btnUncheckAll.Enabled = True
        btnDeleteAll.Enabled = True
        btnCancel.Enabled = True
        btnHelp.Enabled = True
        System.Windows.Forms.Application.DoEvents()
    End Function
    ''' <summary>
    ''' Counts the checked rows that have text and sets the selection buttons and the "Numbers
    ''' Selected" label from that count. There are three cases: none checked, some checked and all
    ''' checked. For example, 10 rows with 4 checked takes the middle case and enables Add, Check
    ''' All and UnCheck All. Enabling is skipped while the worker thread is alive, so the buttons
    ''' stay locked during a run, even though the worker's list selection fires this method for
    ''' every row it adds.
    ''' </summary>
    Public Function CountChecked_UpdateLabel()
        Dim CheckCounter As Integer = 0 'loop control variable
        Dim I As Integer                'loop control variable


        'Cycle through the list and count the number of checked items.
        For Each I In ChkLstKeepers.CheckedIndices
            If ChkLstKeepers.Items.Item(I) <> "" Then
                CheckCounter = CheckCounter + 1
            End If
        Next

        Dim TotalNumberItems As Integer = ChkLstKeepers.Items.Count()
        ' An empty list also lands here, since both counts are zero.
        If CheckCounter = 0 Then
            btnUncheckAll.Enabled = False 'Disable the UnCheck button,  there is nothing to check
            If Not lThread.isalive Then
                btnChechAll.Enabled = True   ' Enable Check All button
            End If
            btnAddNumbersToKeeperBox.Enabled = False ' There is nothing to Add namely becasue nothing is Checked
            btnAddNumbersToKeeperBox.BackColor = SystemColors.Control
        ElseIf CheckCounter < TotalNumberItems Then
            If Not lThread.isalive Then
                btnAddNumbersToKeeperBox.Enabled = True ' There is something to Check so add it
                btnAddNumbersToKeeperBox.BackColor = Color.Green
                btnChechAll.Enabled = True   'Enable Check All button
                btnUncheckAll.Enabled = True 'Enable the UnCheck button
            End If
        ElseIf CheckCounter = TotalNumberItems Then
            ' Check All is disabled here even during a run, since every row is already checked.
            btnChechAll.Enabled = False 'Disable the Check All button
            If Not lThread.isalive Then
                btnUncheckAll.Enabled = True
                btnAddNumbersToKeeperBox.Enabled = True ' There is something to Check so add it
                btnAddNumbersToKeeperBox.BackColor = Color.Green
            End If
        End If
        'Display the number of items selected.
        lblNumberItemsSelected.Text = CheckCounter.ToString
        ' Update repaints the label at once instead of waiting for the message loop.
        lblNumberItemsSelected.Update()
    End Function
    ''' <summary>
    ''' Sets every row to Unchecked when the argument is the text "UnCheck"; any other value checks
    ''' them all. It only changes the check states and the Add button color, so callers follow it
    ''' with CountChecked_UpdateLabel to recount and set the buttons.
    ''' </summary>
    Public Function CheckUncheckNumbers(ByVal CheckOrUncheck)

        Dim i As Integer
        Dim LowNumber As Integer = 0

        'Cycle through the list and check or uncheck each item.
        For i = LowNumber To ChkLstKeepers.Items.Count - 1
            If CheckOrUncheck = "UnCheck" Then
                ChkLstKeepers.SetItemCheckState(i, System.Windows.Forms.CheckState.Unchecked)     'Uncheck the item.
            Else
                ChkLstKeepers.SetItemCheckState(i, System.Windows.Forms.CheckState.Checked)
            End If
        Next
        If CheckOrUncheck = "UnCheck" Then
            btnAddNumbersToKeeperBox.BackColor = SystemColors.Control
        Else
            btnAddNumbersToKeeperBox.BackColor = Color.Green
        End If

    End Function
    ''' <summary>
    ''' Enables the Add button when at least one checked row has text; the loop stops at the first
    ''' such row because only its existence matters. When disabling, it also resets the green color;
    ''' when enabling, it leaves the color as it is.
    ''' </summary>
    Public Function Enable_DisableAddButton()
        Dim I As Integer  'loop control variable
        Dim FoundCounter As Integer

        'Cycle through the list and look for a checked item.
        For Each I In ChkLstKeepers.CheckedIndices
            If ChkLstKeepers.Items.Item(I) <> "" Then
                FoundCounter = FoundCounter + 1
                Exit For
            End If
        Next
        If FoundCounter > 0 Then
            btnAddNumbersToKeeperBox.Enabled = True ' There is something to Check so add it
            Exit Function
        Else
            btnAddNumbersToKeeperBox.Enabled = False ' There is nothing to Add becasue nothing is Checked
            btnAddNumbersToKeeperBox.BackColor = SystemColors.Control
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Held as Object, so IsAlive and Abort are late bound. It starts out as an unstarted thread,
    ''' so the IsAlive checks in the handlers return False before any run has begun. Each run
    ''' replaces it with a new Thread, because a started thread cannot be started again.
    ''' </summary>
    Dim lThread As Object = New Threading.Thread(AddressOf GetRandonSumbersThread)
    ''' <summary>
    ''' Worker run that keeps building six-ball rows until the requested count of distinct rows is
    ''' reached, every possible row has been found or no new row comes up any more. Each row comes
    ''' from GetRandomNumber. A row containing "00" stops the run with a message, a row with a
    ''' repeated ball is dropped silently, and a row already made in this run is counted as a
    ''' duplicate skipped. New rows are added checked to the list, and the counters and progress bar
    ''' update as they arrive.
    ''' </summary>
    Public Sub GetRandonSumbersThread()
        ' Controls may be changed only on the thread that made them: the run goes there, and this
        ' thread waits for it, so IsAlive still tells the form that a run is on.
        If InvokeRequired Then Invoke(New MethodInvoker(AddressOf GetRandonSumbersThread)) : Exit Sub

        Dim RandomNumber As String       'Holds a genarated random number
        Dim KeepersAlreadyDrawn As Boolean        'Holds True if a number has already been drawn
        Dim Row As Integer                       'Determines how many Columns to loop through {Finds column to use}
        Dim ArrayOfRandomNumbers As String               'Holds the generated list of numbers
        Dim DuplicatesSkippedCounter As Long         'Holds the total number of duplicates skipped while generating numbers
        Dim ArrayOfRandomNumbersWorker As String()
        Dim ArrayOfRandomNumbersCounter As Long      'Holds a counter of the numbers in the ArrayOf Random Numbers
        Dim TotalNumbersComparedCounter As Integer ' This counter is used for the progress bar
        Dim FilledArray As Long                      'Holds the total number of possible combinations
        Dim LastNewRowAttempt As Integer             'Holds the attempt that brought the last new row
        Dim GetTotalNumberOfCombinations As String = Trim(txtHowManyNumbersToGenerate.Text) ' There is no need to get this number everytime the lop runs, so keeo it out of the loop
        'Now I am going to go through and fecth the rows, depending on the column the user selected
        ReDim ArrayOfRandomNumbersWorker(0)
        ' The combo index is the pick depth minus one: index 0 means the single most drawn ball in
        ' each column, and index 2 means the top three.
        Dim WhichRow As Integer = cboRandomPick.SelectedIndex

        TotalNumbersComparedCounter = 0 'Initialize 
        ' Each of the six columns can take one of WhichRow + 1 values, so (WhichRow + 1) ^ 6 rows
        ' exist; index 2 gives 3 ^ 6 = 729.
        FilledArray = ((WhichRow + 1) ^ 6)
        ArrayOfRandomNumbersCounter = 0
        DuplicatesSkippedCounter = 0
        KeepersAlreadyDrawn = True

        ' The worker array's upper bound stays at rows found minus one, because its first row
        ' replaces the initial empty slot. So in practice the loop ends through the Exit Do tests
        ' after a row is added.
        Do Until UBound(ArrayOfRandomNumbersWorker) = FilledArray


            ' Counts every attempt, including dropped and duplicate rows; this is the total of
            ' randomizations shown to the user.
            TotalNumbersComparedCounter = TotalNumbersComparedCounter + 1 'Increment this counter for ProgressBar

            GetRandomNumber(RandomNumber, WhichRow)
            ' For the "MM" game, the sixth two-character field (characters 16 and 17) is passed to
            ' MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed. If it comes back changed, the
            ' row is rebuilt from its first 15 characters followed by the new value.
            If gGAME = "MM" Then
                Dim strpassed As String
                Dim strpassed_temp As String
                strpassed = Mid(RandomNumber, 16, 2)
                strpassed_temp = strpassed
                MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed(strpassed)
                If strpassed <> strpassed_temp Then
                    Dim firstpart As String
                    firstpart = Mid(RandomNumber, 1, 15)
                    RandomNumber = firstpart.Insert(15, strpassed)
                End If
            End If

            Dim ReturnedLocation As Integer
            ' Any "00" in the row ends the run. The shared ranking array is cleared first, and the
            ' message tells the user to pick a lower depth.
            ReturnedLocation = RandomNumber.IndexOf("00")
            If ReturnedLocation <> -1 Then

                ReDim FAKE_lstShowSelected_ListBox(0)
                Array.Clear(FAKE_lstShowSelected_ListBox, 0, 1)
                ' The form is TopMost, so it is lowered while the message box is up, to keep the
                ' box from being hidden behind it, and raised again afterwards.
                Me.TopMost = False
                MsgBox("Zeros found in the generated number listed below." &
                       vbCrLf & vbCrLf & RandomNumber & vbCrLf & vbCrLf &
                       "Please select a lower number..." & vbCrLf & vbCrLf &
                       "If a column comes up " & Chr(34) & "0" & Chr(34) &
                       ", it  means that there was never any balls of the" &
                       " number you selected drawn for that column.  For" &
                       " example: of you selected " & Chr(34) & "55" &
                       Chr(34) & " from the ListBox, for sure the first" &
                       " column would show " & Chr(34) & "0" & Chr(34) &
                       " because " & Chr(34) & "55" & Chr(34) & " has never" &
                       " been drawn and used as the first number.  You should" &
                       " select a lower number until you see that there are no" &
                       " " & Chr(34) & "0's" & Chr(34) & " in any of the rows.  ",
                       0 + 48 + 4096, "The Lottery Picker 2007")
                Me.TopMost = True
                btnCancel.Enabled = True
                btnHelp.Enabled = True
                ' Ends through the same cancel path as the Cancel button, then leaves the worker.
                CancelRandomizingOperation()
                Exit Sub
            End If

            ' A row that repeats any ball is not a valid pick. It is dropped without counting as a
            ' duplicate and without moving the progress bar.
            If DuplicateNumbersInString(RandomNumber) = True Then
                KeepersAlreadyDrawn = True
            Else
                KeepersAlreadyDrawn = False
            End If

            If KeepersAlreadyDrawn = False Then 'If the rows is in the keeper check box or is a duplicate them skip it
                Dim WhereAmI As Integer
                ' Looks up the exact text among the rows already made in this run.
                WhereAmI = System.Array.IndexOf(ArrayOfRandomNumbersWorker, RandomNumber)
                If WhereAmI = -1 Then
                    ProgressBar1.Increment(1) 'Increment the bar
                    ' Percent is progress over the requested count, rounded; 3 of 8 gives 37.5,
                    ' which Math.Round turns into 38.
                    lblPercentComplete.Text = Math.Round((ProgressBar1.Value / CType(GetTotalNumberOfCombinations, Double)) * 100).ToString & " Percent Complete..."
                    ArrayOfRandomNumbersCounter = ArrayOfRandomNumbersCounter + 1
                    LastNewRowAttempt = TotalNumbersComparedCounter
                    ' The first row takes the array's initial empty slot at index 0, so no blank
                    ' entry stays in the array.
                    ReDim Preserve ArrayOfRandomNumbersWorker(ArrayOfRandomNumbersCounter - 1)
                    ArrayOfRandomNumbersWorker(ArrayOfRandomNumbersCounter - 1) = Trim(RandomNumber)
                    ArrayOfRandomNumbers = ArrayOfRandomNumbers & vbCrLf & ArrayOfRandomNumbersCounter & " -- " & ArrayOfRandomNumbersWorker((ArrayOfRandomNumbersCounter - 1))
                    ' Rows are added already checked, so after a run all of them are selected for
                    ' adding.
                    ChkLstKeepers.Items.Add(Trim(RandomNumber), True)  'Add the number to the checked list box
                    ChkLstKeepers.Update()
                    lblCombinationsFound.Text = ArrayOfRandomNumbersCounter.ToString
                    lblNumberItemsSelected.Text = ArrayOfRandomNumbersCounter.ToString
                    lblCombinationsFound2.Text = ArrayOfRandomNumbersCounter.ToString
                    lblTotalLoops.Text = TotalNumbersComparedCounter.ToString

                    ' Selecting the new last row scrolls it into view and raises
                    ' SelectedIndexChanged, which recounts the checked rows for the label.
                    ChkLstKeepers.SelectedIndex = ChkLstKeepers.Items.Count - 1
                    ' The count labels auto-size as digits grow, so the following label and the
                    ' loop count are moved right to keep the sentence spaced.
                    Label10.Left = lblCombinationsFound2.Left + lblCombinationsFound2.Width + 5
                    lblTotalLoops.Left = Label10.Left + Label10.Width + 5

                    'This loop keeps running until the number of combinations is found, or the total possible combinations have been found
                    If ArrayOfRandomNumbersCounter = GetTotalNumberOfCombinations Then Exit Do
                    ' Either limit ends the run: the requested count from the text box, compared
                    ' after numeric conversion, or all possible rows for the depth. For example,
                    ' asking for 100 rows at index 1 stops at 2 ^ 6 = 64.
                    If ArrayOfRandomNumbersCounter = FilledArray Then Exit Do
                Else
                    ' Counts rows that were valid but had already been made in this run.
                    DuplicatesSkippedCounter = DuplicatesSkippedCounter + 1
                    lblDuplicatesSkipped.Text = DuplicatesSkippedCounter.ToString
                    lblTotalLoops.Text = TotalNumbersComparedCounter.ToString
                    Label10.Left = lblCombinationsFound2.Left + lblCombinationsFound2.Width + 5
                    lblTotalLoops.Left = Label10.Left + Label10.Width + 5
                End If

            End If
            'This loop is getting so big, I am doing this to give the app time to breathe
            'nothing gets updated in the ui if this is excluded, this is cruisal because if you
            'do not then you have to wait forever for the loop to finish
            System.Windows.Forms.Application.DoEvents()
            ' Cancel has ended the waiting thread.
            If Not lThread.IsAlive Then Exit Sub
            ' Rows that repeat a ball are dropped, so fewer rows than FilledArray may be reachable.
            ' Each reachable row has at least one chance in FilledArray at every attempt, so after
            ' ten times that many attempts without a new row, a row left is still reachable less
            ' than once in 20,000 runs.
            If TotalNumbersComparedCounter - LastNewRowAttempt >= 10 * FilledArray Then Exit Do
        Loop

        'This ensures that the progressbar will get to 100 percent
        ProgressBar1.Value = CInt((GetTotalNumberOfCombinations))

        ' Unlocks the inputs for the next run; the timer tick does the same once it sees that the
        ' thread has ended.
        cboRandomPick.Enabled = True
        txtHowManyNumbersToGenerate.Enabled = True
        'This statue enables the check all and delete all buttons once the loop completes
        btnUncheckAll.Enabled = True
        ' Check All is left off because every row the run added is already checked.
        btnDeleteAll.Enabled = True
        btnAddNumbersToKeeperBox.Enabled = True 'There must be something in the list because we just added numbers
        btnAddNumbersToKeeperBox.BackColor = Color.Green
        btnCancel.Enabled = True
        btnHelp.Enabled = True
        lblWorkingMessage.Text = "Randomization Complete."
        Exit Sub
    End Sub
    ''' <summary>
    ''' Picks a random index from 0 to IndexToUse - 1 into the ranked entries of
    ''' FAKE_lstShowSelected_ListBox and returns it, also through TheChoosenOne; with IndexToUse 3,
    ''' Int(3 * Rnd()) yields 0, 1 or 2. While the row is being built, the pick is rerolled until
    ''' its ball no longer occurs in StringOfRandomNumbers, so balls from earlier columns are not
    ''' picked again.
    ''' </summary>
    Public Function GetRandomNumberFromStringSeperatedByCommas(ByVal IndexToUse As Integer, ByRef TheChoosenOne As Integer)

        'This loop gets a random number to display
        Dim HowManyFound As Integer = 0
        Dim CharacterLastTwo As String
        ' Randomize reseeds from the system timer before each draw.
        Randomize()
        TheChoosenOne = Int(IndexToUse * Rnd() + 0)
        ' When NumberOfCommasFound reports five or more for the row built so far (GetRandomNumber
        ' appends one comma per column), the first pick is returned without the duplicate check.
        If (NumberOfCommasFound(Len(StringOfRandomNumbers), StringOfRandomNumbers)) >= 5 Then
            Return TheChoosenOne
        End If

        'Before I take this random number perform one final check on it to make sure that it is not a blank or empty string,
        '  I need to perform this action to make sure that I am not taking a blank string to add to the controlbox
        Dim ThisIsTheNumber As String
        ' Ranked entries are "Found … in column" lines. The ball number is read from character 11:
        ' one character when character 12 is "s", and two characters otherwise.
        CharacterLastTwo = Mid(FAKE_lstShowSelected_ListBox(TheChoosenOne), 12, 1)
        If CharacterLastTwo = "s" Then
            ThisIsTheNumber = Mid(FAKE_lstShowSelected_ListBox(TheChoosenOne), 11, 1)  ' Get the number
        Else
            ThisIsTheNumber = Mid(FAKE_lstShowSelected_ListBox(TheChoosenOne), 11, 2)  ' Get the number
        End If

        ' While the row is still empty there is nothing to compare against, so HowManyFound stays
        ' 0 and the first pick stands.
        If StringOfRandomNumbers <> "" Then
            MakeCompleteRowTwoDigitsForRandonStringOfVariousSizesAndFindNumberOfDuplicates(ThisIsTheNumber, HowManyFound)
        End If
        ' A zero ball skips the reroll and is returned as picked.
        If ThisIsTheNumber <> 0.0 Then 'Makes sure number is not 0
            ' Rerolls among the same top entries until Find_Number_Of_Duplicates finds the ball 0
            ' times in the row built so far. Once every entry has come up taken, the pick stands;
            ' the row then repeats a ball and the run drops it.
            Dim EntriesTaken As New List(Of Integer)
            Do Until HowManyFound = 0
                If Not EntriesTaken.Contains(TheChoosenOne) Then EntriesTaken.Add(TheChoosenOne)
                If EntriesTaken.Count = IndexToUse Then Exit Do
                Randomize()
                TheChoosenOne = Int(IndexToUse * Rnd() + 0)
                CharacterLastTwo = Mid(FAKE_lstShowSelected_ListBox(TheChoosenOne), 12, 1)
                If CharacterLastTwo = "s" Then
                    ThisIsTheNumber = Mid(FAKE_lstShowSelected_ListBox(TheChoosenOne), 11, 1)  ' Get the number
                Else
                    ThisIsTheNumber = Mid(FAKE_lstShowSelected_ListBox(TheChoosenOne), 11, 2)  ' Get the number
                End If
                Find_Number_Of_Duplicates(ThisIsTheNumber, HowManyFound, StringOfRandomNumbers)
            Loop
        End If
        Return TheChoosenOne
    End Function
    ''' <summary>
    ''' For each ball from 1 to Balls, counts its occurrences in the comma-separated column string.
    ''' For every ball found at least once, it writes a "Found … in column Row" line into WholeRow,
    ''' with the count in TimesFound and the ball in aSortItems at the same index. NimberOfLines is
    ''' ByRef and ends as the number of lines written, so the caller can treat the three arrays as
    ''' parallel. Balls never found leave no line.
    ''' </summary>
    Public Function PlaceColumnsOfNumbersIntoListBoxRandomFormOnly(ByVal Balls As Integer, ByVal NumberToCheck As Integer, ByVal HowManyFound As Integer, ByVal EliminateDuplicateNuumbers As String, ByRef WholeRow As Array, ByRef NimberOfLines As Integer, ByVal Row As Integer, ByRef TimesFound As Array, ByRef aSortItems As Array)

        'This function finds the number of times numbers have been repeated in a group of numbers in the same column and also
        'removes duplicate listings

        Dim i As Integer 'loop control variable
        For i = 0 To (Balls - 1)
            ' Balls are numbered from 1, so index i checks ball i + 1.
            NumberToCheck = i + 1
            Find_Number_Of_Duplicates(NumberToCheck, HowManyFound, EliminateDuplicateNuumbers)
            If HowManyFound <> 0 Then

                ' The digits are counted in the text of each number (Len of an Integer is its size
                ' in bytes), so the ball always starts at character 11, as the main form lays it out.
                If Len(CStr(HowManyFound)) < 2 And Len(CStr(NumberToCheck)) < 2 Then
                    WholeRow(NimberOfLines) = "Found " & HowManyFound & "   " & NumberToCheck & "s  in column " & Row

                ElseIf Len(CStr(NumberToCheck)) < 2 Then
                    WholeRow(NimberOfLines) = "Found " & HowManyFound & Space(4 - Len(CStr(HowManyFound))) & NumberToCheck & "s  in column " & Row

                ElseIf Len(CStr(HowManyFound)) < 2 Then
                    WholeRow(NimberOfLines) = "Found " & HowManyFound & "   " & NumberToCheck & "s in column " & Row

                Else
                    WholeRow(NimberOfLines) = "Found " & HowManyFound & Space(4 - Len(CStr(HowManyFound))) & NumberToCheck & "s in column " & Row
                End If
                TimesFound.SetValue(HowManyFound, (NimberOfLines))
                aSortItems.SetValue(NumberToCheck, NimberOfLines)
                NimberOfLines = NimberOfLines + 1
            End If
        Next

    End Function


    ''' <summary>
    ''' Ranks the balls of one column by how often they were drawn and returns one of the top
    ''' IndexOfMostNumbersSelected + 1 at random in ReturnedRandomNumberForThisColum. The column's
    ''' draw history is loaded as text and counted per ball by
    ''' PlaceColumnsOfNumbersIntoListBoxRandomFormOnly. The balls are then ordered from most to
    ''' least drawn into FAKE_lstShowSelected_ListBox and sampled by
    ''' GetRandomNumberFromStringSeperatedByCommas. Balls is the highest ball number for this
    ''' column, and Row is the column label written into the ranked lines.
    ''' </summary>
    Public Function GetRandomNumbersForEachColumn(ByVal Row As Integer, ByVal Balls As Integer, ByVal WhatRow As Integer, ByVal IndexOfMostNumbersSelected As Integer, ByRef ReturnedRandomNumberForThisColum As String)
        'WhatRow is the column that is currently being processed
        'Row is the column that is current being processed
        'This function loops through the array and finds all occurances of the contents of the array
        Static GetNumberOfTotalTimesANumberWasFound As Integer ' Counts the numbers added to the list
        Dim Highest_Possible_Number As Integer = AllNumbers.GetUpperBound(0)                           ' This variable holds the highest possible number
        Dim Array_to_sort(Highest_Possible_Number, Balls) As Integer   ' This array holds the original list of numbers to sort
        Dim aSortItems() As Integer                       ' sorted list of numbers to display
        Dim NumbersToLookFor As String                    ' Holds a concatonated string of numbers
        Dim ThisString As String                          ' This string holds the temp value of the concatonated numbers
        Dim i As Integer                                  ' Loop control variable
        Dim TimesFound() As Integer                       ' An array that holds a list of the numbers found in a random draw
        Dim ii As Integer                                 ' Loop control variable
        Dim iii As Integer                                ' Loop contro9l variable
        Dim iiiii As Integer                              ' Index of the next item in the list
        Dim ArraySize As String                           ' This is the size of the array that will be used to return the results
        Dim ListOfFoundNumbers() As String                ' This string array holds the list of numbers found in a random draw
        Dim DetermineTheMostTimesAnyNumberWasDrawn As Integer ' This variable hols the number of times the some number was drawn in a call of UBounds of arrays
        Dim HowManyFound As Integer = 0                   ' This holds the number of times the specific number was found in a random number
        Dim NumberToCheck As Integer                      ' The number being checked
        Dim NimberOfLines As Integer                      ' How many lines were been found and sorted in the array
        Dim HowManyTimes As Integer                       ' Loop control variable -- how many times to increment the loop
        Dim IndexNumberFromList As Integer                ' This variable holds a number from the string index list
        Dim CharacterLastTwo As String                    ' If there is a column with a zero in it, then we just display a zero

        NimberOfLines = 0 ' reset variable
        ' The shared ranking array is rebuilt from scratch for each column;
        ' GetRandomNumberFromStringSeperatedByCommas reads it afterwards.
        ReDim FAKE_lstShowSelected_ListBox(0)
        ' Reset on every call, so the Static counter only counts within this column.
        GetNumberOfTotalTimesANumberWasFound = 0 ' This increments variable and this code resets the counter

        LoadNumbersIntoString(Highest_Possible_Number, WhatRow, NumbersToLookFor) 'Typical value = ( 1, 2, "Value 12, 11, Value 4, Value 6")


        RemoveEndComma(NumbersToLookFor)

        ' Entry count, taking each entry as two characters and a comma, plus 1 for the last entry,
        ' whose comma was removed. For example, "05,12,33" has length 8 and gives 9 / 3 = 3.
        ThisString = ((Len(NumbersToLookFor) + 1) / 3)     ' I must + 1 because I need to account for the last character in the string length!!!!

        ' TimesFound gets one slot per entry, while the line and ball arrays get one slot per
        ' possible ball.
        ReDim TimesFound(CInt(ThisString))
        ReDim ListOfFoundNumbers(Balls - 1)
        ReDim aSortItems(Balls - 1)

        PlaceColumnsOfNumbersIntoListBoxRandomFormOnly(Balls, NumberToCheck, HowManyFound, NumbersToLookFor, ListOfFoundNumbers, NimberOfLines, Row, TimesFound, aSortItems)

        'Now I have ListOfFoundNumbers that has each item added to the list, and also TimesFound so that I can Sort them according
        'to how many times that were drawn
        GetMostTimesDrawn(TimesFound, CInt(ThisString), DetermineTheMostTimesAnyNumberWasDrawn)

        'Now that I have the most times any number was drawn, I can go back and list the numbers in that order
        'This loop increments down from the greatest value found.
        Dim ThisIsMostTimesDrawn As Integer = 0 ' This flag is to create break for looping
        Dim CreateForiInLoop As Boolean = False   ' Becasue the i in the For Next loop was not breaking correctly, I had to

        For iii = 0 To CInt(ThisString - 1)   'This number counts down from the most found to the next lower numbers
            For ii = 0 To (NimberOfLines - 1)        ' NimberOfLines - 1 is the last row found
                If ii > NimberOfLines - 1 Then Exit For
                ThisIsMostTimesDrawn = (DetermineTheMostTimesAnyNumberWasDrawn) - iii
                '^^^^--- In this instance his process must stop when this number is reached and not before
                If ThisIsMostTimesDrawn = TimesFound(ii) Then
                    CreateForiInLoop = False
                    ' Copies a run of adjacent lines that share the threshold count, advancing the
                    ' For variable ii itself; the Next then moves past the run, and the end test
                    ' stops the loop at the last line.
                    Do Until TimesFound(ii) <> (DetermineTheMostTimesAnyNumberWasDrawn) - iii
                        CreateForiInLoop = True  ' This if is to prevent an infinite loop below
                        GetNumberOfTotalTimesANumberWasFound = GetNumberOfTotalTimesANumberWasFound + 1  'This is the number of times a number was drawn in a random number generated
                        'The below line adds the items from lstShowSelected to the Keepers
                        ReDim Preserve FAKE_lstShowSelected_ListBox(iiiii)
                        ' The first write reuses slot 0 of the freshly reset array, so the ranking
                        ' starts at index 0 with no blank entry.
                        FAKE_lstShowSelected_ListBox(iiiii) = ListOfFoundNumbers(ii) & " "
                        iiiii = iiiii + 1
                        If CreateForiInLoop = True Then
                            ii = ii + 1
                        End If
                        If ii > NimberOfLines - 1 Then Exit Do
                    Loop
                End If
            Next
        Next

        Dim GetTheHighestIndexNumber As Integer
        GetTheHighestIndexNumber = UBound(FAKE_lstShowSelected_ListBox, 1)
        ' The top IndexOfMostNumbersSelected + 1 entries are used only when the ranking's upper
        ' bound is at least that large. With combo index 2, the ranking needs an upper bound of 3,
        ' which means four ranked lines; otherwise the column returns "0".
        If IndexOfMostNumbersSelected + 1 <= GetTheHighestIndexNumber Then
            HowManyTimes = IndexOfMostNumbersSelected + 1
            GetRandomNumberFromStringSeperatedByCommas(HowManyTimes, IndexNumberFromList)
            CharacterLastTwo = Mid(FAKE_lstShowSelected_ListBox(IndexNumberFromList), 12, 1)
            If Mid(FAKE_lstShowSelected_ListBox(IndexNumberFromList), 12, 1) = "s" Then
                ReturnedRandomNumberForThisColum = Mid(FAKE_lstShowSelected_ListBox(IndexNumberFromList), 11, 1)
            Else
                ReturnedRandomNumberForThisColum = Mid(FAKE_lstShowSelected_ListBox(IndexNumberFromList), 11, 2)
            End If
        Else
            ReturnedRandomNumberForThisColum = "0"
        End If
    End Function
    ''' <summary>
    ''' Builds one full six-ball row as comma-separated text and returns it through SendBackNUmber.
    ''' Columns are filled in order from 0 to 5. Each column's pick is appended to the shared
    ''' StringOfRandomNumbers before the next column is ranked, because the next pick is checked
    ''' against that growing string to avoid repeats.
    ''' </summary>
    Public Function GetRandomNumber(ByRef SendBackNUmber, ByVal ColumnToUse)

        'THIS FUCTION IS WHERE THE BULK OF THE BALLS ARE PICKED        
        'This function must calculate where to get the start for each column
        Dim HighestNumberToUse As Integer = HighestPossibleLotteryNumber
        ' Emptied first, because the duplicate checks for the first column need an empty string.
        StringOfRandomNumbers = ""
        'This loop works with the GetRandomNumbersForEachColumn function to get each random number
        'After all random numbers are gathered, this loop concatenates it into one big string variable
        ReDim FAKE_lstShowSelected_ListBox(0)
        Dim WhatRowYouWant As String 'This is the variable the started the entire function and keeps track of how many rows you get
        For KeepIncrementing_RowCounter As Integer = 0 To 5
            ' The sixth column draws from the separate bonus-ball range instead of the main range.
            If KeepIncrementing_RowCounter = 5 Then
                HighestNumberToUse = HighestPossiblePowerBallNumber
            End If
            ' The column index is passed both 1-based, for the text of the ranked lines, and
            ' 0-based, for loading that column's history. ColumnToUse is the combo index that sets
            ' the pick depth.
            GetRandomNumbersForEachColumn(KeepIncrementing_RowCounter + 1, HighestNumberToUse, KeepIncrementing_RowCounter, ColumnToUse, WhatRowYouWant)
            StringOfRandomNumbers = StringOfRandomNumbers & WhatRowYouWant & ","
        Next
        'In order to help insure that all numbers have leading zeroes, I will
        'have to loop through the string and enforce it.
        MakeCompleteRowTwoDigitsEachNumber(StringOfRandomNumbers)
        ' Returned after MakeCompleteRowTwoDigitsEachNumber has processed the whole row.
        SendBackNUmber = StringOfRandomNumbers
    End Function

    ''' <summary>
    ''' Copies every non-empty line of the main form's keeper list into this form's list, already
    ''' checked.
    ''' </summary>
    Public Function TransferKeepers()
        Dim i As Integer
        Dim NumberAdded As Integer

        For i = 0 To FormMain.lstKeepers.Items.Count - 1
            If FormMain.lstKeepers.Items(i) <> "" Then
                ChkLstKeepers.Items.Add(FormMain.lstKeepers.Items(i), True)
                NumberAdded = NumberAdded + 1
            End If
        Next
    End Function

    Public Function ShowBusyCursor()
        Me.Cursor = Cursors.WaitCursor
    End Function

    Public Function ShowDefaultCursor()
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Loads the depth choices into the combo box and repaints the main form behind this one.
    ''' </summary>
    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RandomNumberFormLoading = True
        FillComboBoxs(cboRandomPick)
        FormMain.Refresh()
        RandomNumberFormLoading = False
    End Sub
    ''' <summary>
    ''' Aborts a running worker before closing; the Closing handler still refuses to close while the
    ''' thread reports that it is alive.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            If lThread.IsAlive Then
                lThread.Abort()
            End If
        Catch ex As Exception
            MsgBox("Contact support about this error and what you were doing when it occured." & vbCrLf & vbCrLf & _
                    "Error Number: " & Err.Number & vbCrLf & _
                    "Error Description: " & Err.Description)
        End Try
        Me.Close()
    End Sub
    ''' <summary>
    ''' Recounts whenever the selected row changes, including each time the worker selects a new
    ''' row.
    ''' </summary>
    Private Sub ChkLstKeepers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkLstKeepers.SelectedIndexChanged
        CountChecked_UpdateLabel()
    End Sub
    ''' <summary>
    ''' Choosing a depth starts a run. The user must be registered, the database must be current,
    ''' and the count box must hold a whole number. Then the list and counters are cleared, every
    ''' control except the worker's own Cancel is locked, the progress bar is sized to the requested
    ''' count, and a new worker thread is started.
    ''' </summary>
    Private Sub cboRandomPick_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRandomPick.SelectedIndexChanged

        If ProgramDisabled = True Then
            FormMain.UnRegisteredUserInfo()
            Exit Sub
        End If

        If IsDatabaseUpToDate(FormMain) = False Then Exit Sub

        Dim GetTotalNumberOfCombinations As String = Trim(txtHowManyNumbersToGenerate.Text)
        If TextBoxIsEmpty(Trim(txtHowManyNumbersToGenerate.Text)) = True Then
            MsgBox("You must enter how many numbers you want to generate.", _
                   0 + 48, "The Lottery Picker 2007")
            txtHowManyNumbersToGenerate.Focus()
            Exit Sub
        End If
        ' Anything other than whole numbers is refused, and the text is selected so the user can
        ' retype it.
        If IsNonIntegerCharacters(GetTotalNumberOfCombinations, "Keepers") = True Then
            MsgBox("You must enter ONLY 'whole' NUMBERS with no spaces when choosing how many random numbers to generate.", _
                   0 + 48, "The Lottery Picker 2007")
            txtHowManyNumbersToGenerate.Focus()
            Me.txtHowManyNumbersToGenerate.SelectionStart = 0
            txtHowManyNumbersToGenerate.SelectionLength = Len(GetTotalNumberOfCombinations)
            Exit Sub
        End If

        ChkLstKeepers.Items.Clear() 'Clear the contents of the ChecklistBox
        ' Possible rows for the depth are (index + 1) ^ 6; index 9 shows "1,000,000".
        lblPossibleCombinations.Text = Format((cboRandomPick.SelectedIndex + 1) ^ 6, "#,###,###,###,###,###,###").ToString
        lblNumberItemsSelected.Text = "0"
        lblCombinationsFound.Text = "0"
        lblDuplicatesSkipped.Text = "0"
        lblCombinationsFound2.Text = "0"
        lblTotalLoops.Text = "0"
        Label10.Left = lblCombinationsFound2.Left + lblCombinationsFound2.Width + 5
        lblTotalLoops.Left = Label10.Left + Label10.Width + 5
        Panel1.Visible = False

        ' Locked for the run; the worker's end and the timer tick unlock them afterwards.
        cboRandomPick.Enabled = False
        txtHowManyNumbersToGenerate.Enabled = False

        btnDeleteAll.Enabled = False
        btnUncheckAll.Enabled = False
        btnChechAll.Enabled = False
        btnAddNumbersToKeeperBox.Enabled = False
        btnCancel.Enabled = False
        btnHelp.Enabled = False

        'What follows below is for the purpose of setting and
        'reseting the ProgressBar

        ProgressBar1.Maximum = CInt(GetTotalNumberOfCombinations)
        ' The bar's maximum is the requested count, at most 999 given the text box's
        ' three-character limit.
        ProgressBar1.Minimum = 0
        lblPercentComplete.Text = ""
        ProgressBar1.Value = 0
        lblPercentComplete.Text = (Math.Round((ProgressBar1.Value / CType(GetTotalNumberOfCombinations, Double)) * 100)).ToString & " Percent Complete..."
        System.Windows.Forms.Application.DoEvents()
        ' The timer polls every 2 seconds and tidies the form once the worker has ended.
        TimerDisplayLable.Start()          'Activates the timer
        lblWorkingMessage.Text = "Randomizing, please wait or select cancel..."
        Panel2.Visible = True
        System.Windows.Forms.Application.DoEvents()

        Try
            ' Runs on its own thread so the progress panel and its Cancel button can be clicked
            ' while rows are generated.
            lThread = New Threading.Thread(AddressOf GetRandonSumbersThread)
            lThread.Start()
        Catch ex As Exception
            MsgBox("Contact support about this error and what you were doing when it occured." & vbCrLf & vbCrLf & _
                    "Error Number: " & Err.Number & vbCrLf & _
                    "Error Description: " & Err.Description)
        End Try

    End Sub
    Private Sub btnCancelThread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelThread.Click
        CancelRandomizingOperation()
    End Sub
    ''' <summary>
    ''' Cancels the close while the worker is alive, so the form cannot close during a run.
    ''' Otherwise it resets the shared ranking array and brings the main window back.
    ''' </summary>
    Private Sub frmRandomNumbers_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If lThread.IsAlive Then
                e.Cancel = True
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Contact support about this error and what you were doing when it occured." & vbCrLf & vbCrLf & _
                    "Error Number: " & Err.Number & vbCrLf & _
                    "Error Description: " & Err.Description)
        End Try

        ReDim FAKE_lstShowSelected_ListBox(0)
        Array.Clear(FAKE_lstShowSelected_ListBox, 0, 1)
        FormMain.Show()
        FormMain.BringToFront()
    End Sub
    Private Sub frmPrint_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        FormMain.Show()
        FormMain.BringToFront()
    End Sub
    ''' <summary>
    ''' Hides the progress panel and unlocks the depth and count inputs only after the worker thread
    ''' has ended, whether it finished or was aborted, then stops polling.
    ''' </summary>
    Private Sub TimerDisplayLable_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDisplayLable.Tick
        If Not lThread.isalive Then
            Panel2.Visible = False
            cboRandomPick.Enabled = True
            txtHowManyNumbersToGenerate.Enabled = True
            System.Windows.Forms.Application.DoEvents()
            TimerDisplayLable.Stop()          'Stops the timer
        End If
    End Sub
    ''' <summary>
    ''' Selects the whole count so that typing replaces it; focusing the box does the same.
    ''' </summary>
    Private Sub txtHowManyNumbersToGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHowManyNumbersToGenerate.Click
        txtHowManyNumbersToGenerate.Focus()
        txtHowManyNumbersToGenerate.SelectionStart = 0
        txtHowManyNumbersToGenerate.SelectionLength = Len(Trim(txtHowManyNumbersToGenerate.Text))

    End Sub
    Private Sub txtHowManyNumbersToGenerate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHowManyNumbersToGenerate.GotFocus
        txtHowManyNumbersToGenerate.Focus()
        txtHowManyNumbersToGenerate.SelectionStart = 0
        txtHowManyNumbersToGenerate.SelectionLength = Len(Trim(txtHowManyNumbersToGenerate.Text))
    End Sub
    ''' <summary>
    ''' Opens the help page for this window in Internet Explorer; a failure shows a message instead
    ''' of throwing.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\FAQ.htm#section_5")
        Catch ex As Exception
            MsgBox("Error opening help files..." & vbCrLf & vbCrLf & _
                   "This program uses your web browser to display the help files" & _
                   " and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & _
                   "Check your firewall settings, Restart this program, and try again." & vbCrLf & _
                   "ERROR NUMBER = H66VC8S5S8", _
                   0 + 48, "The Lottery Picker 2007" & _
                   "Unable to open web browser")
        End Try
    End Sub
    ''' <summary>
    ''' Adds the checked rows to the main form's keeper list, rejecting any already there. A keeper
    ''' file must be selected, and it must not be one of the test files. Rows are compared by exact
    ''' text against the non-empty keeper lines, new ones are appended, and the keeper file is
    ''' written. The counts of added and rejected rows are then shown in the results panel and on
    ''' the main form.
    ''' </summary>
    Private Sub btnAddNumbersToKeeperBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNumbersToKeeperBox.Click

        ' The database check is skipped when gModifiedNumberRangeCurrentlyLoaded is True.
        If gModifiedNumberRangeCurrentlyLoaded = False Then
            If IsDatabaseUpToDate(FormMain) = False Then
                Exit Sub
            End If
        End If

        If FormMain.cboListOfKeepers.SelectedIndex = -1 Then
            Dim result As Integer
            result = MsgBox("You must select (or) create a Keepers" &
                   " file before adding numbers." & vbCrLf & vbCrLf & _
                   "Would you like to create a NEW Keepers file?",
                   4 + 64 + 4096, "The Lottery Picker 2007")
            ' Yes opens the new-keeper-file form and leaves; the user clicks Add again once a file
            ' exists.
            If result = MsgBoxResult.Yes Then
                FormMain.LoadFormfrmNewKeeperFile()
                Exit Sub
            ElseIf result = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Compared in upper case, so "test" and "Test1" are refused too.
        If UCase(FormMain.cboListOfKeepers.Text) = "TEST" OrElse UCase(FormMain.cboListOfKeepers.Text) = "TEST1" Then
            TestFileMessage = "You may not add numbers to the Keeper file named " & Chr(34) & "TEST" & Chr(34) & "."
            MsgBox(TestFileMessage, 0 + 48, "The Lottery Picker 2007")
            Exit Sub
        End If

        ' The upper bound equals the checked count, taken from the list itself since the label can
        ' lag behind a toggled row, so the array has one spare slot beyond the rows; the loops
        ' below stop one short of UBound for that reason.
        Dim aSelectedNumbersToPrint(ChkLstKeepers.CheckedIndices.Count)
        Dim KeeperBoxToCheckAgainsts() As String
        Dim KeeperBoxToCheckAgainsts_Reverse() As String
        Dim NewEntries() As String
        Dim SelectedCounter As Integer = 0 'Selected Control variable
        Dim SelN As String
        Dim ccc As Integer
        Dim cc As Integer
        Dim LengthOfArrayRows As Integer = Len(lblNumberItemsSelected.Text)
        Dim HowManTextInList As Integer
        Dim KeeperListAlreadyInKeeperBox As Integer
        Dim NumberOfRowsToCheckAgainst As Integer
        Dim WriteCounter As Integer
        Dim NumberOfRowsRejected As Integer
        Dim NumberOfKeepers As Integer
        Dim NewList As String
        Dim StringLeft As String
        Dim StringRemoved As String
        Dim KeeperBoxCount As Integer
        Dim Row As String
        Dim check As Integer
        Dim DoneMessage As String
        Dim c As Integer
        Dim tt As Integer

        'cycle though the list and count the number of checked items.
        For Each ccc In ChkLstKeepers.CheckedIndices
            ' Each checked row goes through ReplaceCommasWithSpaces before it is compared with
            ' keeper lines or added.
            SelN = ChkLstKeepers.Items.Item(ccc)
            ReplaceCommasWithSpaces(SelN)
            aSelectedNumbersToPrint(SelectedCounter) = SelN
            SelectedCounter = SelectedCounter + 1
        Next

        ' SelN keeps the last checked row. With nothing checked it stays Nothing, which compares
        ' equal to "" in Visual Basic.
        If SelN = "" Then
            MsgBox("Nothing selected to print!", 0 + 48, "The Lottery Picker 2007")
            ShowDefaultCursor()
            btnAddNumbersToKeeperBox.BackColor = SystemColors.Control
            Exit Sub
        Else
            ' Snapshot of the keeper lines that have text; empty lines are left out of the
            ' comparison.
            KeeperBoxCount = FormMain.lstKeepers.Items.Count - 1
            ReDim KeeperBoxToCheckAgainsts(KeeperBoxCount)
            KeeperListAlreadyInKeeperBox = 0
            For cc = 0 To KeeperBoxCount
                If FormMain.lstKeepers.Items(cc) <> "" Then
                    KeeperBoxToCheckAgainsts(KeeperListAlreadyInKeeperBox) = FormMain.lstKeepers.Items(cc)
                    KeeperListAlreadyInKeeperBox = KeeperListAlreadyInKeeperBox + 1
                End If
            Next

            ' Trimmed to the lines copied, plus one spare slot.
            ReDim Preserve KeeperBoxToCheckAgainsts(KeeperListAlreadyInKeeperBox)


            ReDim NewEntries(UBound(aSelectedNumbersToPrint) - 1)
            ReDim KeeperBoxToCheckAgainsts_Reverse(UBound(aSelectedNumbersToPrint) - 1)


            WriteCounter = -1
            KeeperListAlreadyInKeeperBox = 0 ' Found counter variable
            NumberOfRowsRejected = 0 ' Rejected counter variable

            ' Exact text match against the snapshot: a match goes to the rejected list, and
            ' anything else goes to NewEntries.
            For tt = 0 To (UBound(aSelectedNumbersToPrint) - 1)
                StringLeft = aSelectedNumbersToPrint(tt)
                WriteCounter = System.Array.IndexOf(KeeperBoxToCheckAgainsts, StringLeft)
                If WriteCounter <> -1 Then
                    KeeperBoxToCheckAgainsts_Reverse(NumberOfRowsRejected) = aSelectedNumbersToPrint(tt)
                    NumberOfRowsRejected = NumberOfRowsRejected + 1
                Else
                    NewEntries((KeeperListAlreadyInKeeperBox)) = aSelectedNumbersToPrint(tt)
                    KeeperListAlreadyInKeeperBox = KeeperListAlreadyInKeeperBox + 1
                End If
            Next tt

            ' Both result arrays are trimmed so their upper bound equals the number of rows they
            ' hold, which is why UBound is used as the count below. For 5 checked rows with 2
            ' already kept, NewEntries has an upper bound of 3 and the rejected list 2.
            ReDim Preserve KeeperBoxToCheckAgainsts_Reverse(NumberOfRowsRejected)

            ReDim Preserve NewEntries(KeeperListAlreadyInKeeperBox)

            For c = 0 To (UBound(NewEntries) - 1)
                FormMain.lstKeepers.BeginUpdate()
                ' Each new row is appended through Add_A_space_after_each_5_rows; the file is
                ' written once, after all of them.
                FormMain.Add_A_space_after_each_5_rows(NewEntries(c))
                FormMain.lstKeepers.EndUpdate()
            Next
            FormMain.WriteKeepersToFile()

            ' Refreshes the main form's keeper total; Timer2 later hides the "Random Numbers
            ' added" notice.
            NumberOfKeepers = FormMain.NumberOfRowsInKeeperBox()
            FormMain.NumberOfKeepers.Text = NumberOfKeepers & " Keepers"
            FormMain.lblShowNumberAdded.Text = "Random Numbers added"
            FormMain.lblShowNumberAdded.Visible = True
            FormMain.Timer2.Enabled = True 'This turns off the label after one second.
            FormMain.lstKeepers.SelectedIndex = (FormMain.lstKeepers.Items.Count - 1)

            ' Clears this form's results and locks the buttons, so the same rows cannot be added
            ' twice.
            ChkLstKeepers.Items.Clear() 'Clear the contents of the ChecklistBox
            lblPossibleCombinations.Text = "0"
            lblCombinationsFound.Text = "0"
            lblDuplicatesSkipped.Text = "0"
            lblCombinationsFound2.Text = "0"
            lblTotalLoops.Text = "0"
            lblNumberItemsSelected.Text = "0"
            btnAddNumbersToKeeperBox.Enabled = False ' Make sure the user does not click the add button twice
            btnUncheckAll.Enabled = False
            btnChechAll.Enabled = False
            btnDeleteAll.Enabled = False

            DoneMessage = UBound(NewEntries) & " Random Numbers have been added to the Keeper Box." & vbCrLf & vbCrLf & _
                   UBound(KeeperBoxToCheckAgainsts_Reverse) & " numbers" & _
                   " were rejected due to duplicates in the Keeper Box." & vbCrLf & vbCrLf & "Process Complete!"

            lblResultsRandomNumbersAdded.Text = UBound(NewEntries).ToString
            lblResultsNumbersRejected.Text = UBound(KeeperBoxToCheckAgainsts_Reverse).ToString
            ' The result labels auto-size, so the text labels are moved to sit just after the
            ' numbers.
            lblGoodNumbers.Left = lblResultsRandomNumbersAdded.Left + lblResultsRandomNumbersAdded.Width + 5
            lblBadNumbers.Left = lblResultsNumbersRejected.Left + lblResultsNumbersRejected.Width + 5
            Panel1.Visible = True
            Beep()
            'Clear the list box of selected numbers and then add the box that lets the user know numbers have been selected
            FormMain.lstShowSelected.Items.Clear()
            ' The main form's selection list is replaced with a short notice that says how many
            ' rows were added and from what depth.
            FormMain.lblDisplayUsersSelectedNumbers.Hide()
            FormMain.lstShowSelected.Items.Add("")
            FormMain.lstShowSelected.Items.Add("")
            FormMain.lstShowSelected.Items.Add(UBound(NewEntries).ToString & " Rondomly")
            FormMain.lstShowSelected.Items.Add("Selected Numbers")
            FormMain.lstShowSelected.Items.Add("from the 1st. to")
            FormMain.lstShowSelected.Items.Add("the " & Me.cboRandomPick.Text & ". most")
            FormMain.lstShowSelected.Items.Add("drawn balls have")
            FormMain.lstShowSelected.Items.Add("been added to your")
            FormMain.lstShowSelected.Items.Add("Keepers Box Below.")

            btnAddNumbersToKeeperBox.BackColor = SystemColors.Control

            txtHowManyNumbersToGenerate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' CountChecked_UpdateLabel runs first and the explicit button states come after it, so these
    ''' final settings decide the buttons.
    ''' </summary>
    Private Sub btnUncheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUncheckAll.Click
        CheckUncheckNumbers("UnCheck")
        CountChecked_UpdateLabel()
        btnUncheckAll.Enabled = False ' Disable this button
        btnChechAll.Enabled = True    'Enable the Check All button
        btnAddNumbersToKeeperBox.Enabled = False
    End Sub
    Private Sub btnChechAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChechAll.Click
        CheckUncheckNumbers("Check")
        CountChecked_UpdateLabel()
        btnUncheckAll.Enabled = True  'Enable the UnCheck All button
        btnChechAll.Enabled = False   'Disable this button
        btnAddNumbersToKeeperBox.Enabled = True ' There is something to Check so add it
    End Sub
    ''' <summary>
    ''' Discards all generated rows and resets the counters; the possible-combinations figure is
    ''' kept.
    ''' </summary>
    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.Click
        ChkLstKeepers.Items.Clear() 'Clear the contents of the ChecklistBox
        btnUncheckAll.Enabled = False
        btnChechAll.Enabled = False
        btnAddNumbersToKeeperBox.Enabled = False
        btnDeleteAll.Enabled = False

        lblCombinationsFound.Text = "0"
        lblDuplicatesSkipped.Text = "0"
        lblCombinationsFound2.Text = "0"
        lblTotalLoops.Text = "0"
        lblNumberItemsSelected.Text = "0"
        btnAddNumbersToKeeperBox.BackColor = SystemColors.Control
        txtHowManyNumbersToGenerate.Focus()
    End Sub
    Private Sub frmRandomNumbers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key value 112 is F1, which opens the same help page as the Help button.
        Select Case e.KeyValue
            Case 112
                'This event takes place if the user click the F1 key
                Try
                    Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\FAQ.htm#section_5")
                Catch ex As Exception
                    MsgBox("Error opening help files..." & vbCrLf & vbCrLf & _
                           "This program uses your web browser to display the help files" & _
                           " and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & _
                           "Check your firewall settings, Restart this program, and try again." & vbCrLf & _
                           "ERROR NUMBER = H4E8R464S5FEEE", _
                           0 + 48, "The Lottery Picker 2007" & _
                           "Unable to open web browser")
                End Try
        End Select
    End Sub
End Class
