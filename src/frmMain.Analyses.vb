#Region "Imports"

Imports Microsoft.Win32
Imports System
Imports System.Data.OleDb

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    
#Region "Variables"
    '************************************************************************************************************
    'Variables
    '************************************************************************************************************

    'Variables for Getting Balls
    ''' <summary>
    ''' When True, GetMostDrawnBallsForEachRow stops at the draw picked in cbo6 (its SelectedIndex +
    ''' 1) instead of the last row of AllNumbers.
    ''' </summary>
    Private cbo6Active As Boolean = False
    Private isMouseDown As Boolean = False
    'Step of the flashing register link, counted by Timer1_Tick
    Private myCounter As Integer = 0
    ''' <summary>
    ''' VB runs field initializers after MyBase.New() but before the constructor body, so frmSplash
    ''' receives this form before InitializeComponent has created its controls.
    ''' </summary>
    Public FS As New frmSplash(Me)

    'If Selected from a menu more than once then they will
    'be false.  Basically to open them once.
    Private UsingTimer_TOpen_ForFormPrint As Boolean = False
    Private UsingTimer_TOpen_ForFormRandomNumbers As Boolean = False
    Private UsingTimer_TOpen_ForFormStats As Boolean = False
    Private UsingTimer_TOpen_ForFormMatchingNumbers As Boolean = False
    Private UsingTimer_TOpen_ForFormNewFile As Boolean = False
    Private UsingTimer_TOpen_ForFormSettings As Boolean = False
    Private UsingTimer_TOpen_ForFormAddKeeper As Boolean = False
    Private UsingTimer_TOpen_ForFormAddNewDrawing As Boolean = False
    Private UsingTimer_TOpen_ForFormAbout As Boolean = False
    Private UsingTimer_TOpen_ForFormRegister As Boolean = False
    Private UsingTimer_TOpen_ForFormImportExport As Boolean = False

    'Set the start date here
    Public StartDate As Date = DateAdd(DateInterval.Day, 4, #11/15/2003#)

#End Region

#Region "Main"

    '***********************************************************************************************************
    'Main
    '***********************************************************************************************************

    'VERSION 1.0.0.1
    'Jun 17, 2003
    'Jun 29, 2003
    'Jun 30, 2003
    'Jul  7, 2003
    'Jul 10, 2003
    'Jul 27, 2003
    'Jul 29, 2003
    'Jul 30, 2003
    'Aug 3, 2003
    'Aug 4, 2003
    'Aug 7, 2003
    'Aug 8, 2003
    'Aug 15, 2003
    'Aug 19, 2003
    'Aug 20, 2003
    'Aug 21, 2003
    'Aug 22, 2003 1.0.0.300 
    'Aug 26, 2003 
    'Aug 27, 2003 
    'Aug 28, 2003 
    'Aug 28, 2003 
    'Sep 1, 2003 
    'Sep 3, 2003 
    'Sep 5, 2003
    'Sep 10, 2003
    'Sep 12, 2003
    'Sep 15, 2003
    'Sep 16, 2003
    'Sep 20, 2003
    'Sep 23, 2003
    'Sep 30, 2003
    'Oct 1 2003   1.0.0.400
    'Oct 4, 2003
    'Oct 5, 2003
    'Oct 6, 2003
    'Oct 7, 2003
    'Oct 8, 2003
    'Oct 11, 2003
    'Oct 12, 2003
    'Oct 15, 2003
    'Oct 19, 2003
    'Oct 21, 2003
    'Oct 24, 2003
    'Oct 26, 2003
    'Oct 31, 2003
    'Oct 31, 2003
    'Nov 1, 2003    1.0.0.500
    'Nov 1, 2003
    'Nov 3, 2003
    'Nov 4, 2003
    'Nov 7, 2003
    'Nov 8, 2003
    'Nov 11, 2003
    'Nov 12, 2003
    'Nov 14, 2003
    'Nov 28, 2003
    'Dec 1, 2003
    'Dec 2, 2003    1.0.0.600
    'Dec 3, 2003
    'Dec 4, 2003
    'Dec 5, 2003
    'Dec 7, 2003
    'Dec 8, 2003

    'Dec 10, 03  New Version 1.1.0.1 800
    'All updates for the new version can be viewed in the frmAbout.vb under the tab history

    'Jan 1, 04. New  1.2.0.700
    'All updates for the new version can be viewed in the frmAbout.vb under the tab history

    'Feb 26, 04. New  2.5.0.1 = 2.1
    'All updates for the new version can be viewed in the frmAbout.vb under the tab history

    Public Sub New()
        ' InitializeComponent must run before any of the control references below are used; they
        ' are Nothing until it does.
        MyBase.New()

        InitializeComponent()

        ' Set our starting cursor. 
        Me.Cursor = Cursors.WaitCursor

        ' VB's And evaluates both flags. The Register menu item appears only when the trial has
        ' ended and the program is disabled; every other combination hides it.
        If Not TrialPeriodRunning And ProgramDisabled Then
            Me.MenuHelpRegister.Visible = True
        Else
            Me.MenuHelpRegister.Visible = False
        End If
        ' While unregistered the "Enter Serial Number" link flashes; frmRegister stops it.
        Timer1.Enabled = TrialPeriodRunning Or ProgramDisabled

        Me.DisplayDate.Text = Today.ToShortDateString

        ' Turns characters 0 to 3 of the link label's text into one link whose LinkData is
        ' "index.htm".
        LinkLabel2.Links.Add(0, 4, "index.htm")

    End Sub


#End Region

#Region "Procedures"

    '***********************************************************************************************************
    'Procedures
    '***********************************************************************************************************

    Public Function PlaceColumnsOfNumbersIntoListBox _
    (ByVal Balls As Integer, ByVal NumberToCheck As Integer, ByVal HowManyFound As Integer, _
     ByVal EliminateDuplicateNuumbers As String, ByRef WholeRow As Array, ByRef NimberOfLines As Integer, _
     ByVal Row As Integer, ByRef TimesFound As Array, ByRef aSortItems As Array)


        ' Balls is the highest ball number in this column's range, so every value from 1 to Balls
        ' is tested once. NumberToCheck and the ByVal HowManyFound serve only as working variables
        ' here.
        For CalculatingNumberForEachBall As Integer = 0 To Balls - 1
            NumberToCheck = CalculatingNumberForEachBall + 1

            ' The count used below is whatever HowManyFound holds once this call returns; balls
            ' with a count of 0 are left out of every array.
            Find_Number_Of_Duplicates(NumberToCheck, HowManyFound, EliminateDuplicateNuumbers)

            '2 ways to populate a listbox
            '1 Fastest, but addint to the listbox using only the .Items.add line causes it to be slower
            'OR
            '2 Remedy is to populate an array first then populate the listbox in one shot.
            '  This creaters a fast scroll in the listbox
            '

            'Place the found numbers in the list box as long as it was found at least once
            If HowManyFound <> 0 Then

                'Write in the list box in order of ball number
                'Note: after the balls are moved into order of number
                'drawn then this code rewrites it in the order of 
                'the most drawn numbers.
                'This is pre-sorted order before the balls are put
                'into decending order of times drawn.
                If Len(CStr(HowManyFound)) < 2 And Len(CStr(NumberToCheck)) < 2 Then
                    ' The padding keeps the ball number starting at character 11 of the row.
                    ' "Found 5   7s", "Found 12  7s" and "Found 123 7s" all put 7 at character 11, with "s" at
                    ' 12. GetMostDrawnBallsForEachRow relies on this layout to read the ball back
                    ' out of the list box.
                    WholeRow(NimberOfLines) = "Found " & HowManyFound & "   " & NumberToCheck & "s  in column " & Row

                ElseIf Len(CStr(NumberToCheck)) < 2 Then
                    WholeRow(NimberOfLines) = "Found " & HowManyFound & Space(4 - Len(CStr(HowManyFound))) & NumberToCheck & "s  in column " & Row

                ElseIf Len(CStr(HowManyFound)) < 2 Then
                    WholeRow(NimberOfLines) = "Found " & HowManyFound & "   " & NumberToCheck & "s in column " & Row

                ElseIf Len(CStr(HowManyFound)) < 2 Then
                    WholeRow(NimberOfLines) = lstShowSelected.Items.Add("Found " & HowManyFound & "   " & NumberToCheck & "s in column " & Row)

                Else
                    WholeRow(NimberOfLines) = "Found " & HowManyFound & Space(4 - Len(CStr(HowManyFound))) & NumberToCheck & "s in column " & Row

                End If


                'Keep track of the number of times each ball is found
                'so they can be put in order of most drawn to least drawn
                'These 2 arrays are used to sort out all the balls in order
                'of most drawn to least drawn
                'They and their information are placed in the lstShowMatchingNumbers
                'list box after they are sorted.
                TimesFound.SetValue(HowManyFound, NimberOfLines)
                ' Index NimberOfLines ties the same ball across WholeRow, TimesFound and
                ' aSortItems. It is ByRef, so on return the caller holds the number of filled
                ' slots, which is at most Balls.
                aSortItems.SetValue(NumberToCheck, NimberOfLines)

                'Keep track of the number of lines placed in the 
                'lstShowMatchingNumbers list box
                NimberOfLines = NimberOfLines + 1
            End If

        Next


    End Function

    ''' <summary>
    ''' Lists WholeRow in descending TimesFound order by trying target counts HightestNumber,
    ''' HightestNumber-1, and so on, for LenOfAllNumbers levels. Rows with equal counts keep their
    ''' ball-number order. Example: TimesFound = [3,5,3] with highest 5 gives row 1 at target 5,
    ''' nothing at 4, then rows 0 and 2 at target 3. Rows whose count is below HightestNumber -
    ''' LenOfAllNumbers + 1 are never listed.
    ''' </summary>
    Public Function PlaceBallsInOrder _
    (ByVal LenOfAllNumbers As Integer, ByVal NimberOfLines As Integer, ByVal TimesFound As Array, _
    ByVal WholeRow As Array, ByVal aSortItems As Array, ByVal HightestNumber As Integer)

        Dim st As Integer
        Dim Balls, Index, MostDrawn As Integer
        Dim NumberMostFound As Boolean = False

        For st = 0 To LenOfAllNumbers - 1
            For In_ As Integer = 0 To NimberOfLines - 1

                If In_ > (NimberOfLines - 1) Then
                    Exit For
                End If

                Index = HightestNumber - st

                MostDrawn = TimesFound(In_)

                'Test for the hightest number drawn
                If Index = MostDrawn Then
                    'The following line of code places the item with the same number,
                    'if there are 2 same numbers, into the listbox and increases the
                    'hightest found number so the next one beside may be checked.
                    NumberMostFound = False
                    ' Adds a run of neighbouring rows that share the target count. It stops at the
                    ' first row with a different count, and the For loop's own step then moves
                    ' past that row, which cannot match this target.
                    Do Until (TimesFound(In_) <> (HightestNumber - st))
                        NumberMostFound = True
                        ' Each row written to the list box also raises the shared TotalOfAlNumbers
                        ' counter.
                        TotalOfAlNumbers = TotalOfAlNumbers + 1
                        'This code also places  the numbers according to the most hightest number
                        'drawn in the lstShowMatchingNumbers.  This is important for
                        'winning numbers
                        lstShowSelected.Items.Add(WholeRow(In_) & " ")

                        If NumberMostFound Then
                            In_ = In_ + 1
                        End If

                        ' Leaving at the end of the data skips the For loop's Next, so the scan
                        ' for this target count ends without reading past NimberOfLines.
                        If In_ > (NimberOfLines - 1) Then
                            Exit For
                        End If


                    Loop

                End If

            Next

        Next

    End Function

    ''' <summary>
    ''' Builds the full most-drawn ranking for one column into lstShowSelected. The progress bar
    ''' rises in four steps (0, 25, 50, 75, then 100) and is hidden at the end.
    ''' </summary>
    Public Function CalculateRows _
    (ByVal Row As Integer, ByVal Balls As Integer, ByVal WhatRow As Integer)

        'Display the progress bar
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0

        Static CurrentLine As Integer

        Dim AllRows(,) As Integer
        Dim WholeRow() As String
        Dim TimesFound() As Integer
        Dim aSortItems() As Integer
        Dim LastFoundNumber As Integer
        Dim Legnth As String
        Dim NimberOfLines As Integer
        Dim StringStartOfBallNumber As Integer
        Dim HightestNumber, HowManyFound As Integer
        Dim WholeString As String
        Dim strNin As Integer = 0

        Dim End_ColumnWhereTheNumberEnds As Short


        ' The first dimension of AllNumbers indexes draws, so its upper bound is the last draw
        ' row. Every draw is counted here, unlike the cbo6 mode in GetMostDrawnBallsForEachRow.
        LastFoundNumber = AllNumbers.GetUpperBound(0)
        ReDim AllRows(LastFoundNumber, Balls)

        lstShowSelected.Items.Clear()

        CurrentLine = 0
        LoadNumbersIntoString(LastFoundNumber, WhatRow, WholeString)

        'AllNumbers Containes the balls from left to right.
        ProgressBar1.Value = ProgressBar1.Value + 25

        'Go thru the whole string comparing each ball with all the others
        Dim st As Short
        RemoveEndComma(WholeString)


        ' Entries are two digits followed by one comma, so once the trailing comma is gone every
        ' entry but the last uses 3 characters. Example: "05,12,33" has 8 characters, and (8+1)/3
        ' = 3 entries.
        Legnth = (Len(WholeString) + 1) / 3

        ' TimesFound is indexed by list row, so Legnth + 1 slots cover both the row count and
        ' GetMostTimesDrawn's scan. WholeRow and aSortItems need only Balls slots because each
        ' ball fills at most one row.
        ReDim TimesFound(CInt(Legnth))
        ReDim WholeRow(Balls - 1)
        ReDim aSortItems(Balls - 1)

        'Count each individual ball that passes over the average number of times and place
        'them into the array TimesFound,aSortedItems(), the found numbers AS WholeRow.
        '***************************************************************************
        PlaceColumnsOfNumbersIntoListBox(Balls, strNin, HowManyFound, WholeString, WholeRow, NimberOfLines, Row, TimesFound, aSortItems)
        '****************************************************************************

        ProgressBar1.Value = ProgressBar1.Value + 25

        'Find the hightest number
        GetMostTimesDrawn(TimesFound, Legnth, HightestNumber)

        ProgressBar1.Value = ProgressBar1.Value + 25

        'Put the balls in order of most drawn
        '*****************************************************************
        PlaceBallsInOrder(Legnth, NimberOfLines, TimesFound, WholeRow, aSortItems, HightestNumber)
        '*****************************************************************

        ProgressBar1.Value = 100

        'Dont show the progress bar
        ProgressBar1.Hide()

    End Function

    ''' <summary>
    ''' Averages each of the six ball positions over draws 0 to ChoosenIndex and shows the result as
    ''' a suggested pick in lblDisplayUsersSelectedNumbers. A ChoosenIndex of -1 (nothing selected)
    ''' is treated as 0, so at least one draw is always averaged.
    ''' </summary>
    Public Function DisplayTheAverages(ByVal ChoosenIndex)
        Dim WholeString As String
        Dim ValueOfFoundNumber As Integer
        Dim LastFoundNumber As Integer
        Dim Count As Integer

        Dim AverageNumber1 As Long
        Dim AverageNumber2 As Long
        Dim AverageNumber3 As Long
        Dim AverageNumber4 As Long
        Dim AverageNumber5 As Long
        Dim AverageNumber6 As Long

        LastFoundNumber = AllNumbers.GetUpperBound(0)

        Count = ChoosenIndex
        If Count = -1 Then
            Count = 0
        End If


        ' This pass resets the shared NumberOfComboPasses counter to 0.
        NumberOfComboPasses = 0

        'The following lines add the sum of the values to the average.
        For ValueOfFoundNumber = 0 To Count

            ' Val turns each stored value into a number, and the running totals are Long.
            AverageNumber1 = AverageNumber1 + Val(AllNumbers.GetValue(ValueOfFoundNumber, 0))
            AverageNumber2 = AverageNumber2 + Val(AllNumbers.GetValue(ValueOfFoundNumber, 1))
            AverageNumber3 = AverageNumber3 + Val(AllNumbers.GetValue(ValueOfFoundNumber, 2))
            AverageNumber4 = AverageNumber4 + Val(AllNumbers.GetValue(ValueOfFoundNumber, 3))
            AverageNumber5 = AverageNumber5 + Val(AllNumbers.GetValue(ValueOfFoundNumber, 4))
            AverageNumber6 = AverageNumber6 + Val(AllNumbers.GetValue(ValueOfFoundNumber, 5))

        Next

        'Finds the average of all the numbers in the row
        AverageNumber1 = AverageNumber1 / ValueOfFoundNumber
        AverageNumber2 = AverageNumber2 / ValueOfFoundNumber
        AverageNumber3 = AverageNumber3 / ValueOfFoundNumber
        AverageNumber4 = AverageNumber4 / ValueOfFoundNumber
        AverageNumber5 = AverageNumber5 / ValueOfFoundNumber
        AverageNumber6 = AverageNumber6 / ValueOfFoundNumber

        ' Only the "MM" game passes the sixth average through
        ' MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed.
        If gGAME = "MM" Then
            MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed(AverageNumber6)
        End If


        WholeString = AverageNumber1 & "," & AverageNumber2 & "," & AverageNumber3 & "," & AverageNumber4 & "," & AverageNumber5 & "," & AverageNumber6
        ' The label shows WholeString as it stands after this call, not the raw comma-joined
        ' averages.
        MakeCompleteRowTwoDigitsEachNumber(WholeString)

        'Clear the listbox
        lstShowSelected.Items.Clear()
        ' BeginUpdate and EndUpdate stop the list box repainting while it is filled, and
        ' AddMessage_ToAddThisNumber's lines are added inside that block.
        lstShowSelected.BeginUpdate()        'this is equal to repaint

        'blank line
        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("Average of last the")
        ' Count + 1 is the number of draws averaged, matching the divisor used above.
        lstShowSelected.Items.Add(Count + 1 & " Drawings")


        'blank line
        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("")

        AddMessage_ToAddThisNumber()

        lstShowSelected.EndUpdate()    'this is equal to repaint

        'Display the users number selection
        lblDisplayUsersSelectedNumbers.Visible = True
        lblDisplayUsersSelectedNumbers.Text = WholeString
        lblDisplayUsersSelectedNumbers.BackColor = Color.MediumSeaGreen

        lblDisplayUsersSelectedNumbers.Show()
    End Function

    ''' <summary>
    ''' Appends instructions below whatever is already in lstShowSelected and never clears it. The
    ''' registration reminder is added only while ProgramDisabled is True.
    ''' </summary>
    Public Function AddMessage_ToAddThisNumber()
        'blank line
        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("To play this number")
        lstShowSelected.Items.Add("Click it to add it")
        lstShowSelected.Items.Add("to the Keeper box")
        lstShowSelected.Items.Add("below")

        If ProgramDisabled Then
            lstShowSelected.Items.Add("Please Register...")
        End If

    End Function

    ''' <summary>
    ''' Ranks one column like CalculateRows and then returns, through
    ''' ReturnrfHighDrawNumberForChoosenRow, the ball on list row IndexOfMostNumbersSelected. Row 0
    ''' is the most drawn, row 1 the next, and so on. HowManyTimesFoundForMostDrawn receives the top
    ''' count. The progress bar is never reset or hidden here: each call adds 24, so the caller owns
    ''' its range.
    ''' </summary>
    Public Function GetMostDrawnBallsForEachRow _
    (ByVal Row As Integer, ByVal Balls As Integer, ByVal WhatRow As Integer, _
    ByVal IndexOfMostNumbersSelected As Integer, _
    ByRef ReturnrfHighDrawNumberForChoosenRow As String, _
    ByRef HowManyTimesFoundForMostDrawn As Integer)
        Static CurrentLineMostDrawn As Integer

        Dim AllRows(,) As Integer
        Dim WholeRow() As String
        Dim TimesFound() As Integer
        Dim aSortItems() As Integer
        Dim WholeString As String
        Dim HightestNumber As Integer
        Dim LastFoundNumber As Integer
        Dim Legnth As String
        Dim StringStartOfBallNumber As Integer
        Dim strNin As Integer = 0
        Dim HowManyFound As Integer
        Dim ListItemsCount As Integer
        Dim End_ColumnWhereTheNumberEnds As Short
        Dim NimberOfLines As Integer


        'This checks for the very last number drawn and if the program
        'is in analysis mode or not.
        If cbo6Active Then
            ' In cbo6 mode the column is counted only up to the chosen draw, so the ranking covers
            ' part of the history instead of all of it.
            LastFoundNumber = cbo6.SelectedIndex + 1
        Else
            LastFoundNumber = AllNumbers.GetUpperBound(0)
        End If

        ReDim AllRows(LastFoundNumber, Balls)

        lstShowSelected.Items.Clear()

        CurrentLineMostDrawn = 0 'this cell will not be added to then reinitialized to 0
        LoadNumbersIntoString(LastFoundNumber, WhatRow, WholeString)

        'AllNumbers Contains the balls from left to right.
        ProgressBar1.Value = ProgressBar1.Value + 6

        'Go thru the whole string comparing each ball with all the others
        Dim st As Short
        RemoveEndComma(WholeString)

        ' Uses the same three-characters-per-entry count as CalculateRows: (Len + 1) / 3.
        Legnth = (Len(WholeString) + 1) / 3

        ReDim TimesFound(CInt(Legnth))
        ReDim WholeRow(Balls - 1)
        ReDim aSortItems(Balls - 1)

        'Count each individual ball that passes over the average number of times and place
        'them into the array TimesFound,aSortedItems(), the found numbers AS WholeRow.
        '********************************************************************************
        PlaceColumnsOfNumbersIntoListBox(Balls, strNin, HowManyFound, WholeString, WholeRow, NimberOfLines, Row, TimesFound, aSortItems)
        '********************************************************************************

        ProgressBar1.Value = ProgressBar1.Value + 6

        'Find the hightest number
        GetMostTimesDrawn(TimesFound, Legnth, HightestNumber)

        'Because this returns a value from this module
        'we need a veriable that can be used in three different procedures
        '
        HowManyTimesFoundForMostDrawn = HightestNumber


        ProgressBar1.Value = ProgressBar1.Value + 6

        'Put the balls in order of most drawn
        '*****************************************************************
        PlaceBallsInOrder(Legnth, NimberOfLines, TimesFound, WholeRow, aSortItems, HightestNumber)
        '*****************************************************************

        ProgressBar1.Value = ProgressBar1.Value + 6

        'Find out if the user wants 2,3 or 4 lines
        ListItemsCount = lstShowSelected.Items.Count - 1

        ' An index past the last list row returns "0", meaning no ball at that rank.
        If IndexOfMostNumbersSelected <= ListItemsCount Then
            'Find out if 10 multiple numbers are there 
            If Mid$(lstShowSelected.Items(IndexOfMostNumbersSelected), 12, 1) = "s" Then
                ' Every row starts its ball number at character 11. An "s" at 12 means a one-digit
                ' ball ("Found 5   7s" gives "7"); otherwise two digits are read ("Found 5   17s"
                ' gives "17").
                ReturnrfHighDrawNumberForChoosenRow = Mid$(lstShowSelected.Items(IndexOfMostNumbersSelected), 11, 1)
            Else
                ReturnrfHighDrawNumberForChoosenRow = Mid$(lstShowSelected.Items(IndexOfMostNumbersSelected), 11, 2)
            End If
        Else
            ReturnrfHighDrawNumberForChoosenRow = "0"
        End If

    End Function

    ''' <summary>
    ''' Lists every main-ball number from 1 to HighestPossibleLotteryNumber that never appears in
    ''' strOfWhiteNumbers. The first loop collects the distinct two-character entries, and the
    ''' second tests each possible number against them. Example: with a maximum of 5 and
    ''' "01,03,03,05," the distinct set is {01,03,05}, so the list becomes "2,4,".
    ''' </summary>
    Public Function GetWhiteBallsNeverDrawn()
        Dim WhatBallFail(HighestPossibleLotteryNumber - 1) As String
        Dim WhatBallFailIndex As Integer
        Dim IndexItemAlreadyExists As Integer
        Dim CountWhatBallFail As Integer = 0
        Dim MissingBalls2, MissingBalls3 As String
        Dim LenOfString As Long
        Dim TotalOfAllMissingNumbers As Integer

        Dim MissingBalls As String

        lstShowSelected.Items.Clear()

        '-----------------------------------------------------------------------
        'This while loop place the numbers that were found into the array above.
        'so it contains every number drawn from the file thus far.
        'Note: loops until all numbers are drawn or until completely thru the file
        'this loop also checks each ball twice during each pass thru the array 

        LenOfString = Len(strOfWhiteNumbers)
        ' The loop reads two characters every three positions, one entry per step. It stops early
        ' once all HighestPossibleLotteryNumber values have been seen, because nothing can be
        ' missing after that.
        For st As Integer = 1 To LenOfString Step 3

            'Extracts the 1st and 2nd digit and places it in MissingBalls2
            MissingBalls2 = Mid(strOfWhiteNumbers, st, 2)

            'Find out if the array already contain the number we r checking
            IndexItemAlreadyExists = Array.IndexOf(WhatBallFail, MissingBalls2)

            'Fails to be found.
            If IndexItemAlreadyExists = -1 Then
                'it was not found, so treat as a New Number
                WhatBallFail.SetValue(MissingBalls2, CountWhatBallFail)
                CountWhatBallFail = CountWhatBallFail + 1

                'When CountWhatBallFail = HighestPossibleLotteryNumber it means that
                'all the whitenumbers were found 
                'so the loop can be closed and terminated.
                If CountWhatBallFail = HighestPossibleLotteryNumber Then
                    Exit For
                End If

            End If
        Next

        '**********************************************************
        'CountWhatBallFail contains the total amount of numbers found so far
        ReDim Preserve WhatBallFail(CountWhatBallFail - 1)


        'The following code writes out all the columns except for the
        'the balls previously drawn.
        WhatBallFailIndex = 0
        MissingBalls3 = ""
        ' Lookups use the two-digit form, such as "07", because that is how entries were stored.
        ' The list, though, shows the plain number, such as 7.
        For Fail As Integer = 1 To HighestPossibleLotteryNumber

            'Make it a 2 digit number
            MissingBalls = Make_It_A_Two_Digit_Number(Fail)

            '*********************************************************
            ' Find the index
            '
            IndexItemAlreadyExists = Array.IndexOf(WhatBallFail, MissingBalls)
            '*********************************************************

            If IndexItemAlreadyExists = -1 Then
                'No Drawn Number
                MissingBalls3 = MissingBalls3 & Fail & ","
                WhatBallFailIndex = WhatBallFailIndex + 1
            Else
                'It was found in array WhatBallFail so it was previously drawn
                'Leave it alone
            End If

        Next

        lstShowSelected.BeginUpdate()        'this is equal to repaint
        lstShowSelected.Items.Add("")
        ' An empty MissingBalls3 means every number has been drawn, so a "0 NON-Drawn numbers"
        ' notice replaces the list.
        If MissingBalls3 <> "" Then
            lstShowSelected.Items.Add("The following      ")
            lstShowSelected.Items.Add("numbers below have ")
            lstShowSelected.Items.Add("never been drawn ")
            lstShowSelected.Items.Add("before.")
            lstShowSelected.Items.Add(RemoveEndComma(MissingBalls3) & "........")
        Else
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("0 NON-Drawn numbers")
            lstShowSelected.Items.Add("found.")
            lstShowSelected.Items.Add("")
        End If
        lstShowSelected.EndUpdate()    'this is equal to repaint


    End Function

    ''' <summary>
    ''' Powerball version of GetWhiteBallsNeverDrawn: it collects distinct two-character entries and
    ''' then tests 1 to HighestPossiblePowerBallNumber against them. For "MM" the lookup array is
    ''' re-sized to HighestPossiblePowerBallNumber + 6 slots instead of
    ''' HighestPossiblePowerBallNumber.
    ''' </summary>
    Public Function GetPowerballsNeverDrawn()
        Dim WhatPowerBallFail(HighestPossiblePowerBallNumber - 1) As String
        If gGAME = "MM" Then
            ReDim WhatPowerBallFail(HighestPossiblePowerBallNumber + 5)
        End If
        Dim WhatBallFailIndex As Integer
        Dim IndexItemAlreadyExists As Integer
        Dim CountPowerBallFail As Integer = 0
        Dim MissingBalls2, MissingBalls3 As String
        Dim LenOfString As Long


        Dim MissingBalls As String
        lstShowSelected.Items.Clear()


        '-----------------------------------------------------------------------
        'This while loop place the numbers that were found into the array above.
        'so it contains every number drawn from the file thus far.
        'Note: loops until all numbers are drawn or until completely thru the file
        'this loop also checks each ball twice during each pass thru the array 

        Dim TotalOfAllMissingNumbers As Integer
        LenOfString = Len(strOfWhiteNumbers)
        TotalOfAllMissingNumbers = Len(strOfPowerballNumbers) / 3
        ' The step count comes from the length of strOfWhiteNumbers, while the characters are read
        ' from the Make_It_A_Two_Digit_Number result for strOfPowerballNumbers. The loop also ends
        ' early once every powerball value has been seen.
        For st As Integer = 1 To LenOfString Step 3

            'Extracts the 1st and 2nd digit and places it in MissingBalls2
            MissingBalls2 = Mid(Make_It_A_Two_Digit_Number(strOfPowerballNumbers), st, 2)

            'Find out if the array already contain the number we r checking
            IndexItemAlreadyExists = Array.IndexOf(WhatPowerBallFail, MissingBalls2)

            'Fails to be found.
            If IndexItemAlreadyExists = -1 Then
                'it was not found, so treat as a New Number
                WhatPowerBallFail.SetValue(MissingBalls2, CountPowerBallFail)
                CountPowerBallFail = CountPowerBallFail + 1

                'When CountPowerBallFail = HighestPossiblePowerBallNumber it means that
                'all the powerball numbers were found 
                'so the loop can be closed and terminated.
                If CountPowerBallFail = HighestPossiblePowerBallNumber Then
                    Exit For
                End If
            End If

        Next
        '**********************************************************
        'CountPowerBallFail contains the total amount of numbers found so far
        ReDim Preserve WhatPowerBallFail(CountPowerBallFail - 1)

        'The following code writes out all the columns except for the
        'the balls previously drawn.
        WhatBallFailIndex = 0
        MissingBalls3 = ""
        For Powerball As Integer = 1 To HighestPossiblePowerBallNumber

            'Make it a 2 digit number
            MissingBalls = Make_It_A_Two_Digit_Number(Powerball)

            '*********************************************************
            'Find the missing number
            '**************************
            '
            IndexItemAlreadyExists = Array.IndexOf(WhatPowerBallFail, MissingBalls)

            ' A number is reported as never drawn only when its two-digit form is absent from the
            ' collected entries.
            If IndexItemAlreadyExists = -1 Then
                'No Drawn Number
                MissingBalls3 = MissingBalls3 & Powerball & ","
                WhatBallFailIndex = WhatBallFailIndex + 1
            Else
                'It was found in array WhatPowerBallFail so it was previously drawn
                'Leave it alone
            End If

        Next

        lstShowSelected.BeginUpdate()        'this is equal to repaint
        If MissingBalls3 <> "" Then
            'blank line
            lstShowSelected.Items.Add("")

            lstShowSelected.Items.Add("The following      ")
            lstShowSelected.Items.Add("numbers below have")
            lstShowSelected.Items.Add("never been drawn ")
            lstShowSelected.Items.Add("before.")
            lstShowSelected.Items.Add(RemoveEndComma(MissingBalls3) & "........")
        Else
            'blank line
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")

            'blank line
            lstShowSelected.Items.Add("")

            'Show the user that there are no more numbers
            lstShowSelected.Items.Add("0 NON-Drawn ")
            ' gMoneyBall supplies the bonus-ball name for the current game in the "none missing"
            ' notice.
            lstShowSelected.Items.Add(gMoneyBall & " #'s found.")

            'blank line
            lstShowSelected.Items.Add("")
        End If
        lstShowSelected.EndUpdate()    'this is equal to repaint


    End Function

    ''' <summary>
    ''' Replaces the list with a registration notice and hides the number label; it also stops the
    ''' flash timer, so the label does not reappear. It then calls LoadFormRegister.
    ''' </summary>
    Public Function UnRegisteredUserInfo()
        lblDisplayUsersSelectedNumbers.Show()
        lstShowSelected.BeginUpdate()        'this is equal to repaint
        lstShowSelected.Items.Clear()


        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("It's Time to enter")
        lstShowSelected.Items.Add("your Serial Number.")

        'blank line
        lstShowSelected.Items.Add("")
        lstShowSelected.Items.Add("Please Register")
        lstShowSelected.Items.Add("from the help")
        lstShowSelected.Items.Add("menu.")

        lstShowSelected.EndUpdate()    'this is equal to repaint
        lstShowSelected.EndUpdate()    'this is equal to repaint

        TimerFlashNewNumberSelection.Stop()
        lblDisplayUsersSelectedNumbers.Hide()

        LoadFormRegister()

    End Function

    ''' <summary>
    ''' Resets the number-type combo to two entries, index 0 and index 1, and fills the other combos
    ''' through their fill helpers.
    ''' </summary>
    Public Function PopulateComboBoxes()

        cboNoNumbers.Items.Clear()
        cboFindMatchingBalls.Items.Clear()

        cboNoNumbers.Items.Add("Lottery")
        cboNoNumbers.Items.Add("Poweball")

        FillComboBox2()
        FillComboBoxs(cboTopBalls)
        FillComboBox6()

    End Function

    ''' <summary>
    ''' Switches the form to the game named by gGAME. Any value other than "PB" or "MM" leaves the
    ''' form unchanged.
    ''' </summary>
    Public Function LoadGame()

        Select Case gGAME
            Case "PB"
                SwitchToPowerball()

            Case "MM"
                SwitchToMegaMillions()
        End Select

    End Function

#End Region

End Class
