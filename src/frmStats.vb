''' <summary>
''' Statistics form. It counts how often each white ball and each bonus ball appears in the loaded
''' draw strings, lists the counts in one of three orders, and builds a five-plus-one keeper row
''' that is handed to the main form. Its job on the Doubles tab is to compare a chosen column across
''' consecutive rows of AllNumbers.
''' </summary>
Public Class frmStats
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The main form passed in at construction. The draw list, the keeper list box, the keeper file
    ''' writes and the registration message are all reached through it, so this form never opens a
    ''' keeper file itself.
    ''' </summary>
    Dim FormMain As frmMain
    ''' <summary>
    ''' The main form is stored before InitializeComponent runs, so every handler, including Load,
    ''' can rely on FormMain being set.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        FormMain = PassedFormName
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Shows the loaded date range and the game prompt, and switches tooltips on or off from the
    ''' saved preference.
    ''' </summary>
    Private Sub something_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "d" is the short date pattern of the current culture, so both labels follow the user's
        ' regional date format.
        Me.lblStartDate.Text = Module1.gStartDateRange.ToString("d")
        Me.lblEndDate.Text = Module1.gEndDateRange.ToString("d")
        If gGAME = "PB" Then
            Me.lblGame.Text = "Select PowerBall"
        End If
        If gGAME = "MM" Then
            Me.lblGame.Text = "Select Mega Ball"
        End If
        ' GetSetting returns an empty string when the key has never been saved. Tooltips are
        ' therefore on only when the stored value is exactly "Yes".
        If GetSetting("The Lottery Picker", "Preferences", "ToolTip") = "Yes" Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
    End Sub

    ''' <summary>
    ''' Lists every pair of consecutive rows in AllNumbers that share the same value in the selected
    ''' column. Output goes to lstResults, the same list box the Total Hits tab uses, and that list
    ''' is cleared first.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Me.lstResults.Items.Clear()
        ' Stays 0 when no radio button is checked, so the first column is scanned by default. C1
        ' to C6 map to column indexes 0 to 5.
        Dim Passed_Column_Number As Integer
        If C1.Checked Then Passed_Column_Number = 0
        If C2.Checked Then Passed_Column_Number = 1
        If C3.Checked Then Passed_Column_Number = 2
        If C4.Checked Then Passed_Column_Number = 3
        If C5.Checked Then Passed_Column_Number = 4
        If C6.Checked Then Passed_Column_Number = 5
        ' The row count comes from FormMain.lstAllNumbers, and each row but the last is compared with the row
        ' after it.
        For numbers_looped_index As Integer = 0 To FormMain.lstAllNumbers.Items.Count - 2
            ' Val turns the stored text into a number, so leading zeros or spaces do not stop a
            ' match. For example, " 7" and "7" both give 7.
            Dim Number1 As Integer = Val(AllNumbers(numbers_looped_index, Passed_Column_Number))
            Dim Number2 As Integer = Val(AllNumbers(numbers_looped_index + 1, Passed_Column_Number))
            ' Each match adds three lines: the first row's value with its column 7 text, the
            ' second row's value with its column 7 text, and a blank separator line.
            If Number1 = Number2 Then
                Me.lstResults.Items.Add("Column: " & CStr(Passed_Column_Number) & "   " & _
                AllNumbers(numbers_looped_index, Passed_Column_Number) & ",-----" & _
                AllNumbers(numbers_looped_index, 7))
                Me.lstResults.Items.Add("Column: " & CStr(Passed_Column_Number) & "   " & _
                AllNumbers(numbers_looped_index + 1, Passed_Column_Number) & ",-----" & _
                AllNumbers(numbers_looped_index + 1, 7))
                Me.lstResults.Items.Add(" ")
            End If
        Next
    End Sub
    ''' <summary>
    ''' All six radio buttons rerun the scan. Changing the selection raises CheckedChanged on both
    ''' the button that clears and the one that sets. Each run clears lstResults first, so the last
    ''' run's output is what stays.
    ''' </summary>
    Private Sub C1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.CheckedChanged
        btnGo_Click(sender, e)
    End Sub

    Private Sub C2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C2.CheckedChanged
        btnGo_Click(sender, e)
    End Sub

    Private Sub C3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C3.CheckedChanged
        btnGo_Click(sender, e)
    End Sub

    Private Sub C4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C4.CheckedChanged
        btnGo_Click(sender, e)
    End Sub

    Private Sub C5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C5.CheckedChanged
        btnGo_Click(sender, e)
    End Sub

    Private Sub C6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C6.CheckedChanged
        btnGo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Counts the hits for every white ball from 1 to HighestPossibleLotteryNumber by searching
    ''' strOfWhiteNumbers, then fills lstResults in the order SortOrder asks for. "BallNumber" is
    ''' written during counting; "HighToLow" and "LowToHigh" are rebuilt afterward from the stored
    ''' counts.
    ''' </summary>
    Function ShowMostTimesDrawnForEachWhiteBall(ByVal SortOrder As String)

        Dim i As Integer
        Dim r2 As Integer
        ' Max is both the highest ball number and the number of lines the sorted listing must
        ' reach before it stops.
        Dim Max As Integer = Module1.HighestPossibleLotteryNumber
        ' Row index equals ball number, and row 0 is never filled. Column 0 holds the search text
        ' for the ball and column 1 holds its hit count.
        Dim Ball_Draw_Totals(Max, 1) As Object

        Dim TimeToLook As String
        Dim NumberRow As Integer = 0
        Dim num1 As Integer
        Dim TimesDrawn2 As Integer
        Dim R As Integer
        Dim Join1 As String
        Dim Join2 As String
        Dim space1 As String = " "
        Dim space2 As String = "  "
        Dim space3 As String = "   "
        Dim length As Long
        Dim numberOfRows As Long
        Dim HighestHitNum As Integer = 0
        ' Starts above any reachable count so the first ball always replaces it. HighestHitNum
        ' starts at 0 for the same reason.
        Dim LOWESTHitNum As Integer = 50000


        'Find out how many numbers you have...  In Powerball Terms are you
        '  looking for white balls 1-53 or Moneyballs 1-42...???
        length = Len(strOfWhiteNumbers)
        numberOfRows = length / 3 / 5


        'Sort found numbers into the Number_Found_Column array
        For NumbersLooped As Integer = 1 To Max
            ' The search key is the text Make_It_A_Two_Digit_Number returns for the ball number.
            ' Every count is reset to 0, so a ball that is never found still gets a row showing 0.
            Ball_Draw_Totals(NumbersLooped, 0) = Make_It_A_Two_Digit_Number(NumbersLooped.ToString)
            Ball_Draw_Totals(NumbersLooped, 1) = 0
        Next

        'Clear the Sorted display box
        Me.lstResults.Items.Clear()

        ' BeginUpdate stops the list from repainting for each of up to Max added lines until
        ' EndUpdate.
        Me.lstResults.BeginUpdate()


        'Find out how many times each number is in the Drawing
        For index1 As Integer = 1 To Max
            ' NumberRow and TimesDrawn2 are shared across balls. Both exit paths below reset them
            ' to 0, which makes each ball's search start at the beginning of the string with a
            ' zero count.
            TimeToLook = Ball_Draw_Totals(index1, 0)
            ' Repeats IndexOf from the last hit position and moves three characters past each hit.
            ' For example, in a nine-character string with the key at position 3, the first search
            ' returns 3 (count 1) and the next starts at 6. If that search returns -1, the Else
            ' path records a count of 1.
            While NumberRow <> -1
                'Start checking in the first position()
                NumberRow = strOfWhiteNumbers.IndexOf(TimeToLook, NumberRow)
                'Search Engine must return something in order to execute
                If NumberRow <> -1 Then
                    ' The count is stored as text, and late binding turns it back into an Integer
                    ' when the sort reads it.
                    TimesDrawn2 = TimesDrawn2 + 1
                    Ball_Draw_Totals(index1, 1) = TimesDrawn2.ToString

                    'Add for rows
                    NumberRow = NumberRow + 3

                    'Find out if we have already checked the last number
                    If NumberRow >= length Then
                        'Found the highest and lowest numbers drawn
                        If TimesDrawn2 > HighestHitNum Then HighestHitNum = TimesDrawn2
                        ' This path runs when the next start position would be at or past the end
                        ' of the string, so IndexOf is not called with a start index beyond the
                        ' string's length.
                        If TimesDrawn2 < LOWESTHitNum Then LOWESTHitNum = TimesDrawn2

                        'Create formatting (do-to A=10,  A = 1
                        If index1 >= 10 Then Join1 = space1
                        ' The padding keeps the hit count in a fixed column. A one-digit ball gets
                        ' two spaces and a two-digit ball gets one, so characters 13 and 14 of
                        ' each line always hold the ball number that the selection handlers read
                        ' back.
                        If index1 < 10 Then Join1 = space2
                        ' Count padding works the same way. For example, ball 7 drawn 12 times
                        ' gives "Found ball #7  12  times".
                        If TimesDrawn2 >= 100 Then Join2 = space1
                        If TimesDrawn2 <= 99 And TimesDrawn2 >= 10 Then join2 = space2
                        If TimesDrawn2 < 10 Then Join2 = space3

                        ' Balls are scanned in ascending order, so adding lines during counting
                        ' already gives ball-number order.
                        If SortOrder = "BallNumber" Then
                            Me.lstResults.Items.Add("Found ball #" & index1 & Join1 _
                            & TimesDrawn2 & Join2 & "times")
                        End If

                        'Clear the variables to prepare for the next number
                        TimesDrawn2 = 0
                        NumberRow = 0
                        Exit While
                    End If

                Else
                    ' Every ball leaves through this path or the end-of-string path, and both
                    ' update the highest and lowest counts. That guarantees every count lies
                    ' between the two, which the sort loop below depends on to finish.
                    If TimesDrawn2 > HighestHitNum Then HighestHitNum = TimesDrawn2
                    If TimesDrawn2 < LOWESTHitNum Then LOWESTHitNum = TimesDrawn2

                    If index1 >= 10 Then Join1 = space1
                    If index1 < 10 Then Join1 = space2

                    If TimesDrawn2 >= 100 Then Join2 = space1
                    If TimesDrawn2 <= 99 And TimesDrawn2 >= 10 Then join2 = space2
                    If TimesDrawn2 < 10 Then Join2 = space3

                    If SortOrder = "BallNumber" Then
                        Me.lstResults.Items.Add("Found ball #" & index1 & Join1 _
                        & TimesDrawn2 & Join2 & "times")
                    End If

                    TimesDrawn2 = 0
                    NumberRow = 0
                    Exit While
                End If
            End While
        Next
        ' For "BallNumber" the listing is complete at this point. Other orders discard it and
        ' rebuild below.
        Me.lstResults.EndUpdate()

        ' Works like a counting sort over hit values. r2 walks from one extreme count toward the
        ' other, and each pass emits every ball whose count equals r2.
        If SortOrder <> "BallNumber" Then
            Dim Sorted2(Max, 1) As Object
            R = 0
            ' HighestHitNum is also the starting value for any SortOrder other than the two named
            ' cases.
            r2 = HighestHitNum
            Select Case SortOrder
                Case "HighToLow"
                    'sort all year by the highesft total hits
                    r2 = HighestHitNum

                Case "LowToHigh"
                    r2 = LOWESTHitNum

            End Select

            Me.lstResults.Items.Clear()
            Me.lstResults.BeginUpdate()
            ' Stops once Max lines have been emitted, which is one per ball. For example, with
            ' counts 3, 5 and 3 for balls 1 to 3 in HighToLow order: r2=5 adds ball 2, r2=4 adds
            ' nothing, and r2=3 adds balls 1 and 3.
            Do While R < Max         'Max- Amount of numbers in the display box
                For i = 1 To Module1.HighestPossibleLotteryNumber
                    ' Integer assignment converts the stored text count back to a number.
                    num1 = Ball_Draw_Totals(i, 1)                       'i(looped through loop)
                    ' Balls with equal counts come out in ascending ball-number order because the
                    ' inner loop scans 1 upward on every pass.
                    If num1 = r2 Then

                        If i >= 10 Then Join1 = space1
                        If i < 10 Then Join1 = space2

                        If num1 >= 100 Then Join2 = space1
                        If num1 <= 99 And num1 >= 10 Then join2 = space2
                        If num1 < 10 Then Join2 = space3

                        Sorted2(i, 0) = Ball_Draw_Totals(i, 0)
                        Sorted2(i, 1) = num1

                        ' Uses the same padded layout as the counting pass, so the selection
                        ' handler can read the ball number back at characters 13 and 14.
                        Me.lstResults.Items.Add("Found ball #" & i & Join1 _
                        & num1 & Join2 & "times")

                        'Keep track of how many numbers are in the display box
                        R = R + 1

                    End If
                Next

                ' Steps the target count down for HighToLow and up for LowToHigh, one hit value
                ' per pass.
                Select Case SortOrder
                    Case "HighToLow"
                        'sort all year by the highesft total hits
                        r2 = r2 - 1

                    Case "LowToHigh"
                        r2 = r2 + 1

                End Select

            Loop
            Me.lstResults.EndUpdate()
        End If
    End Function

    ''' <summary>
    ''' Does the same count-and-sort as the white ball routine, but over strOfPowerballNumbers and
    ''' balls 1 to HighestPossiblePowerBallNumber, and it writes to LstMoneyballs.
    ''' </summary>
    Function ShowMostTimesDrawnForEachMoneyBall(ByVal SortOrder As String)

        '*** Special Note: Looking for the MoneyBall....!

        Dim i As Integer
        Dim r2 As Integer
        ' Bonus balls have their own range, so the array size and the number of lines emitted both
        ' follow this maximum, not the white ball one.
        Dim Max As Integer = Module1.HighestPossiblePowerBallNumber
        ' Same layout as the white ball table: row equals ball number, column 0 is the search text
        ' and column 1 is the count.
        Dim Ball_Draw_Totals(Max, 1) As Object

        Dim TimeToLook As String
        Dim NumberRow As Integer = 0
        Dim num1 As Integer
        Dim TimesDrawn2 As Integer
        Dim R As Integer
        Dim Join1 As String
        Dim Join2 As String
        Dim space1 As String = " "
        Dim space2 As String = "  "
        Dim space3 As String = "   "
        Dim length As Long
        Dim numberOfRows As Long
        Dim HighestHitNum As Integer = 0
        Dim LOWESTHitNum As Integer = 50000


        'Find to see how many times each MONEYball has been drawn
        length = Len(strOfPowerballNumbers)
        numberOfRows = length / 3 / 5


        'This will add all the MoneyBall numbers into a column.............
        For NumbersLooped As Integer = 1 To Max
            ' Each ball's key comes from Make_It_A_Two_Digit_Number and its count starts at 0, so
            ' balls never drawn still appear with 0 hits.
            Ball_Draw_Totals(NumbersLooped, 0) = Make_It_A_Two_Digit_Number(NumbersLooped.ToString)
            Ball_Draw_Totals(NumbersLooped, 1) = 0
        Next

        Me.LstMoneyballs.Items.Clear()
        Me.LstMoneyballs.BeginUpdate()


        'Find out how many times each number is in the Drawing
        '*** THIS WILL LIST ALL THE MONEYBALLS NUMBER OF HITS *******'
        For index1 As Integer = 1 To Max
            TimeToLook = Ball_Draw_Totals(index1, 0)
            ' Uses the same three-character stepping search as the white ball routine, now over
            ' the bonus ball string.
            While NumberRow <> -1
                'Start checking in the first position()
                NumberRow = strOfPowerballNumbers.IndexOf(TimeToLook, NumberRow)
                'Search Engine must return something in order to execute
                If NumberRow <> -1 Then
                    ' Every hit both increments the running count and overwrites the stored count,
                    ' so the table always holds the latest total.
                    TimesDrawn2 = TimesDrawn2 + 1
                    Ball_Draw_Totals(index1, 1) = TimesDrawn2.ToString

                    'This should be 3 not 5
                    NumberRow = NumberRow + 3

                    'Find out if we have already checked the last number
                    If NumberRow >= length Then
                        'Found the highest and lowest numbers drawn
                        If TimesDrawn2 > HighestHitNum Then HighestHitNum = TimesDrawn2
                        If TimesDrawn2 < LOWESTHitNum Then LOWESTHitNum = TimesDrawn2

                        'Create formatting (do-to A=10,  A = 1
                        If index1 >= 10 Then Join1 = space1
                        If index1 < 10 Then Join1 = space2
                        If TimesDrawn2 >= 100 Then Join2 = space1
                        If TimesDrawn2 <= 99 And TimesDrawn2 >= 10 Then join2 = space2
                        If TimesDrawn2 < 10 Then Join2 = space3

                        If SortOrder = "BallNumber" Then
                            Me.LstMoneyballs.Items.Add("Found ball #" & index1 & Join1 _
                            & TimesDrawn2 & Join2 & "times")
                        End If

                        'Clear the variables to prepare for the next number
                        TimesDrawn2 = 0
                        NumberRow = 0
                        Exit While
                    End If

                Else

                    'Same fucntion as above except that it runs when a negative one is returned
                    'Find the highest and lowest numbers drawn
                    If TimesDrawn2 > HighestHitNum Then HighestHitNum = TimesDrawn2
                    ' Updating both extremes here as well keeps every bonus ball count inside the
                    ' range the sort loop walks.
                    If TimesDrawn2 < LOWESTHitNum Then LOWESTHitNum = TimesDrawn2

                    'Create formatting (do-to A=10,  A = 1
                    If index1 >= 10 Then Join1 = space1
                    If index1 < 10 Then Join1 = space2

                    If TimesDrawn2 >= 100 Then Join2 = space1
                    If TimesDrawn2 <= 99 And TimesDrawn2 >= 10 Then join2 = space2
                    If TimesDrawn2 < 10 Then Join2 = space3


                    If SortOrder = "BallNumber" Then
                        Me.LstMoneyballs.Items.Add("Found ball #" & index1 & Join1 _
                        & TimesDrawn2 & Join2 & "times")
                    End If

                    'Reset vars and exit while
                    TimesDrawn2 = 0
                    NumberRow = 0
                    Exit While
                End If
            End While
        Next
        Me.LstMoneyballs.EndUpdate()

        ' Rebuilds LstMoneyballs in hit order using the same r2 walk as the white ball list.
        If SortOrder <> "BallNumber" Then
            Dim Sorted2(Max, 1) As Object
            R = 0
            r2 = HighestHitNum
            Select Case SortOrder
                Case "HighToLow"
                    'sort all year by the highesft total hits
                    r2 = HighestHitNum

                Case "LowToHigh"
                    r2 = LOWESTHitNum

            End Select

            Me.LstMoneyballs.Items.Clear()
            Me.LstMoneyballs.BeginUpdate()
            ' Ends after one line per bonus ball, with ties listed in ascending ball order.
            Do While R < Max         'Max- Amount of numbers in the display box
                For i = 1 To Module1.HighestPossiblePowerBallNumber
                    num1 = Ball_Draw_Totals(i, 1)                       'i(looped through loop)

                    ' Only balls whose count equals the current target are emitted on this pass.
                    If num1 = r2 Then

                        If i >= 10 Then Join1 = space1
                        If i < 10 Then Join1 = space2

                        If num1 >= 100 Then Join2 = space1
                        If num1 <= 99 And num1 >= 10 Then join2 = space2
                        If num1 < 10 Then Join2 = space3

                        Sorted2(i, 0) = Ball_Draw_Totals(i, 0)
                        Sorted2(i, 1) = num1

                        Me.LstMoneyballs.Items.Add("Found ball #" & i & Join1 _
                        & num1 & Join2 & "times")

                        'Keep track of how many numbers are in the display box
                        R = R + 1

                    End If
                Next

                Select Case SortOrder
                    Case "HighToLow"
                        'sort all year by the highesft total hits
                        r2 = r2 - 1

                    Case "LowToHigh"
                        r2 = r2 + 1

                End Select

            Loop
            Me.LstMoneyballs.EndUpdate()
        End If
    End Function

    ''' <summary>
    ''' The three sort buttons share one pattern. When the program is disabled, the main form shows
    ''' its registration message and nothing is listed. Otherwise both lists are rebuilt in the same
    ''' order.
    ''' </summary>
    Private Sub btnSortHighToLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSortHighToLow.Click
        If Module1.ProgramDisabled = True Then
            FormMain.UnRegisteredUserInfo()
            Exit Sub
        End If
        ' The white ball list is filled first, then the bonus list. The two routines share no
        ' state, so this order does not change either result.
        ShowMostTimesDrawnForEachWhiteBall("HighToLow")
        ShowMostTimesDrawnForEachMoneyBall("HighToLow")
    End Sub

    Private Sub btnSortLowToHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSortLowToHigh.Click
        If Module1.ProgramDisabled = True Then
            FormMain.UnRegisteredUserInfo()
            Exit Sub
        End If
        ShowMostTimesDrawnForEachWhiteBall("LowToHigh")
        ShowMostTimesDrawnForEachMoneyBall("LowToHigh")
    End Sub

    ''' <summary>
    ''' Ball-number order skips the rebuild pass, because counting already runs in ascending ball
    ''' order.
    ''' </summary>
    Private Sub btnSortByBallNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSortByBallNumber.Click
        If Module1.ProgramDisabled = True Then
            FormMain.UnRegisteredUserInfo()
            Exit Sub
        End If
        ShowMostTimesDrawnForEachWhiteBall("BallNumber")
        ShowMostTimesDrawnForEachMoneyBall("BallNumber")
    End Sub

    ''' <summary>
    ''' Puts the clicked ball into the first empty white box, in the order box 1 to box 5.
    ''' </summary>
    Private Sub lstResults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResults.SelectedIndexChanged
        Dim NumberIn As String
        ' Characters 13 and 14 of a listing line hold the ball number, because "Found ball #" is
        ' 12 characters long. Trim removes the pad space after a one-digit ball, so "Found ball #7
        ' 12  times" yields "7".
        If Me.lstResults.SelectedIndex = -1 Then Exit Sub
        NumberIn = Trim(Mid(Me.lstResults.SelectedItem, 13, 2))
        Module1.Make_It_A_Two_Digit_Number(NumberIn)
        ' A ball may appear only once in a row. The comparison is against the text already in each
        ' of the five boxes.
        If Me.txtWB1.Text = NumberIn Or Me.txtWB2.Text = NumberIn Or Me.txtWB3.Text = NumberIn Or _
        Me.txtWB4.Text = NumberIn Or Me.txtWB5.Text = NumberIn Then
            MsgBox("You have already selected that number. You can only select a number once per row that you are creating", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If

        ' Because the first empty box is filled, a box the user cleared earlier gets the next pick
        ' before any later box.
        If Me.txtWB1.Text = "" Then Me.txtWB1.Text = NumberIn : Exit Sub
        If Me.txtWB2.Text = "" Then Me.txtWB2.Text = NumberIn : Exit Sub
        If Me.txtWB3.Text = "" Then Me.txtWB3.Text = NumberIn : Exit Sub
        If Me.txtWB4.Text = "" Then Me.txtWB4.Text = NumberIn : Exit Sub
        If Me.txtWB5.Text = "" Then Me.txtWB5.Text = NumberIn : Exit Sub

        'It should only reach this point if all boxes are full.  If one of the boxes have a number then the sub already exited....
        MsgBox("All number boxes are full." & vbCrLf & "Please click on a box to clear it then you may add a different number.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The bonus ball has a single box, so a new selection always replaces whatever it held. No
    ''' duplicate check is needed.
    ''' </summary>
    Private Sub LstMoneyballs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstMoneyballs.SelectedIndexChanged
        Dim NumberIn As String
        ' Parsed exactly like the white ball list, from the same fixed character positions.
        If Me.LstMoneyballs.SelectedIndex = -1 Then Exit Sub
        NumberIn = Trim(Mid(Me.LstMoneyballs.SelectedItem, 13, 2))
        Module1.Make_It_A_Two_Digit_Number(NumberIn)

        Me.txtMoneyBall.Text = NumberIn
        Exit Sub
    End Sub

    ''' <summary>
    ''' The number boxes are read-only, so clicking one is the way to remove a single pick. The user
    ''' is asked to confirm, and the box is emptied only on Yes.
    ''' </summary>
    Private Sub txtWB1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB1.Click
        If Me.txtWB1.Text = "" Then Exit Sub
        ' The yellow highlight marks which box the question is about while the message box is
        ' open.
        Me.txtWB1.BackColor = Color.Yellow
        ' DoEvents lets the yellow colour paint before the modal message box blocks the UI thread.
        Application.DoEvents()
        Dim intResponse As Integer = MsgBox("Delete the number " + Me.txtWB1.Text + " from this box?", MsgBoxStyle.YesNo, "The Lottery Picker 2007")
        ' Restores white, the colour the designer gives the white ball boxes, whatever the answer
        ' was.
        Me.txtWB1.BackColor = Color.White
        If intResponse = vbYes Then
            Me.txtWB1.Text = ""
        Else
            Exit Sub
        End If
    End Sub

    Private Sub txtWB2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB2.Click
        If Me.txtWB2.Text = "" Then Exit Sub
        Me.txtWB2.BackColor = Color.Yellow
        Application.DoEvents()
        Dim intResponse As Integer = MsgBox("Delete the number " + Me.txtWB2.Text + " from this box?", MsgBoxStyle.YesNo, "The Lottery Picker 2007")
        Me.txtWB2.BackColor = Color.White
        If intResponse = vbYes Then
            Me.txtWB2.Text = ""
        Else
            Exit Sub
        End If
    End Sub

    Private Sub txtWB3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB3.Click
        If Me.txtWB3.Text = "" Then Exit Sub
        Me.txtWB3.BackColor = Color.Yellow
        Application.DoEvents()
        Dim intResponse As Integer = MsgBox("Delete the number " + Me.txtWB3.Text + " from this box?", MsgBoxStyle.YesNo, "The Lottery Picker 2007")
        Me.txtWB3.BackColor = Color.White
        If intResponse = vbYes Then
            Me.txtWB3.Text = ""
        Else
            Exit Sub
        End If
    End Sub

    Private Sub txtWB4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB4.Click
        If Me.txtWB4.Text = "" Then Exit Sub
        Me.txtWB4.BackColor = Color.Yellow
        Application.DoEvents()
        Dim intResponse As Integer = MsgBox("Delete the number " + Me.txtWB4.Text + " from this box?", MsgBoxStyle.YesNo, "The Lottery Picker 2007")
        Me.txtWB4.BackColor = Color.White
        If intResponse = vbYes Then
            Me.txtWB4.Text = ""
        Else
            Exit Sub
        End If
    End Sub

    Private Sub txtWB5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWB5.Click
        If Me.txtWB5.Text = "" Then Exit Sub
        Me.txtWB5.BackColor = Color.Yellow
        Application.DoEvents()
        Dim intResponse As Integer = MsgBox("Delete the number " + Me.txtWB5.Text + " from this box?", MsgBoxStyle.YesNo, "The Lottery Picker 2007")
        Me.txtWB5.BackColor = Color.White
        If intResponse = vbYes Then
            Me.txtWB5.Text = ""
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same confirm-and-clear behaviour for the bonus box.
    ''' </summary>
    Private Sub txtMoneyBall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMoneyBall.Click
        If Me.txtMoneyBall.Text = "" Then Exit Sub
        Me.txtMoneyBall.BackColor = Color.Yellow
        Application.DoEvents()
        Dim intResponse As Integer = MsgBox("Delete the number " + Me.txtMoneyBall.Text + " from this box?", MsgBoxStyle.YesNo, "The Lottery Picker 2007")
        ' Restores red to match the bonus box's designer colour, not white.
        Me.txtMoneyBall.BackColor = Color.Red
        If intResponse = vbYes Then
            Me.txtMoneyBall.Text = ""
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks the six picks and the keeper file state, then hands the row to the main form. The
    ''' main form adds the row, writes the keeper file and shows a confirmation. Afterward this
    ''' form's boxes are cleared.
    ''' </summary>
    Private Sub btnSendToKeeperBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendToKeeperBox.Click
        Dim NumbersInLine As String
        Dim TotalKeepers As Integer
        ' Boxes are checked in order and only the first missing one is reported. Nothing is sent
        ' unless all six hold a value.
        If Me.txtWB1.Text = "" Then
            MsgBox("Missing Ball 1", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        If Me.txtWB2.Text = "" Then
            MsgBox("Missing Ball 2", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        If Me.txtWB3.Text = "" Then
            MsgBox("Missing Ball 3", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        If Me.txtWB4.Text = "" Then
            MsgBox("Missing Ball 4", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        If Me.txtWB5.Text = "" Then
            MsgBox("Missing Ball 5", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        If Me.txtMoneyBall.Text = "" Then
            MsgBox("Missing Money Ball", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If

        'This is just a string used to test against the database and see if
        '  this keeper is already in the database....
        NumbersInLine = Me.txtWB1.Text + " " + _
                        Me.txtWB2.Text + " " + _
                        Me.txtWB3.Text + " " + _
                        Me.txtWB4.Text + " " + _
                        Me.txtWB5.Text + " " + _
                        Me.txtMoneyBall.Text

        'Check for current database....
        If Module1.gModifiedNumberRangeCurrentlyLoaded = False Then
            ' The database check runs only when an unmodified number range is loaded. If the main
            ' form reports the database as out of date, the row is not saved.
            If Module1.IsDatabaseUpToDate(FormMain) = False Then
                Exit Sub
            End If
        End If

        'All tests between here and the creation of the new keeper file is used to make sure 
        '  that the user can not corrupt or damage the TEST keeper files used for demonstartion 
        '  puproses....
        If UCase(FormMain.cboListOfKeepers.Text) = "TEST" OrElse _
          UCase(FormMain.cboListOfKeepers.Text) = "TEST1" Then
            ' The check is case-insensitive because both names are compared upper-cased, so any
            ' casing of these two keeper file names is refused.
            Module1.TestFileMessage = "You may not add numbers to the TEST Keeper file."
            MsgBox(Module1.TestFileMessage, MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If

        'Some one might select Statistical Analyzattion from the menu with out a keeper
        '  file open and try to select numbers.  If so, the program should stop and
        '  direct them to open a file or create a file
        If FormMain.cboListOfKeepers.SelectedIndex = -1 Then
            ' No keeper file is selected in the main form. Answering Yes opens the new-file dialog
            ' but still exits, so the user must press the button again once a file exists.
            Select Case MsgBox("You must select (or) create a Keepers file before adding numbers." & _
            vbCrLf & vbCrLf & "Would you like to create a NEW Keepers file?", _
            CType((MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal), MsgBoxStyle), "The Lottery Picker 2007")
                Case MsgBoxResult.Yes
                    FormMain.LoadFormfrmNewKeeperFile()
                    Exit Sub
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If

        'Some one might select Statistical Analyzattion from the menu with a keeper
        '  file open and already selected their five numbers.  Dont let them
        '  add duplicated numbers to the same keeper file
        If FormMain.FoundMatchingRowInKeepersBox(NumbersInLine) = True Then
            ' The main form compares the space-joined text of the row against its keeper box, so
            ' an identical six-ball row is never added twice.
            MsgBox("That number has already been selected and will not be added.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If


        ' The row is passed as the six box values joined by single spaces. For example, 12, 15,
        ' 22, 41, 50 and bonus 17 become "12 15 22 41 50 17". The main form's helper adds it to
        ' lstKeepers, and BeginUpdate and EndUpdate bracket that addition.
        FormMain.lstKeepers.BeginUpdate()

        'This procedure will add the numbers to the listbox with the missing 
        '  spaces and also add a blank line after every 5 numbers...
        FormMain.Add_A_space_after_each_5_rows(NumbersInLine)

        FormMain.lstKeepers.EndUpdate()

        ' The keeper count shown on the main form is recounted from its list box after the add,
        ' not worked out here.
        TotalKeepers = FormMain.NumberOfRowsInKeeperBox
        FormMain.NumberOfKeepers.Text = CStr(TotalKeepers) + " Keepers"
        ' Saving happens straight after the add, so the keeper file already holds the new row
        ' before any message is shown.
        FormMain.WriteKeepersToFile()

        FormMain.lblShowNumberAdded.Text = "Number Added" & vbCrLf & NumbersInLine
        FormMain.lblShowNumberAdded.Visible = True
        ' Shows the added row on the main form and enables FormMain.Timer2. The last keeper line
        ' is then selected so the new row is in view.
        FormMain.Timer2.Enabled = True

        ' Place the highlighed bar at the end so you can see the new set added.
        FormMain.lstKeepers.SelectedIndex = FormMain.lstKeepers.Items.Count - 1

        'Clear the Top of the form of n umbers
        txtWB1.Text = ""
        ' Clearing all six boxes lets the user build the next row from scratch.
        txtWB2.Text = ""
        txtWB3.Text = ""
        txtWB4.Text = ""
        txtWB5.Text = ""
        txtMoneyBall.Text = ""

        Dim Message1 As String = "Your numbers have been added to the Keeper Box on the Main Window." & vbCrLf & vbCrLf & _
                                 "Process Complete!"

        ' The main form's selected-numbers display is reset only after this message box is closed.
        MsgBox(Message1, MsgBoxStyle.Information, "The Lottery Picker 2007")

        'Reset Main Window to a Neutral state (No numbers showing)
        FormMain.lstShowSelected.Items.Clear()

        'Start with a blank line and add enough lines so that the text displays in the
        '  center.
        FormMain.lblDisplayUsersSelectedNumbers.Hide()
        ' The blank lines before and after the message push it toward the vertical centre of
        ' lstShowSelected.
        With FormMain
            .lstShowSelected.Items.Add("")
            .lstShowSelected.Items.Add("")
            .lstShowSelected.Items.Add("")
            .lstShowSelected.Items.Add("Your new hand")
            .lstShowSelected.Items.Add("picked Numbers")
            .lstShowSelected.Items.Add("have been added")
            .lstShowSelected.Items.Add("to your Keepers")
            .lstShowSelected.Items.Add("Box Below.")
            .lstShowSelected.Items.Add("")
        End With


    End Sub

    ''' <summary>
    ''' Empties all six pick boxes after one confirmation. The keeper file is not touched.
    ''' </summary>
    Private Sub btnClearKeepers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearKeepers.Click
        Dim Process As Boolean = False
        Dim Msg As String
        ' If all six boxes are already empty, the user is told and the confirmation is skipped.
        If Me.txtWB1.Text = "" And Me.txtWB2.Text = "" And Me.txtWB3.Text = "" And _
        Me.txtWB4.Text = "" And Me.txtWB5.Text = "" And Me.txtMoneyBall.Text = "" Then
            MsgBox("Nothing to Delete!", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If
        Msg = "This action will clear any Keeper numbers you have selected above." & vbCrLf & vbCrLf & "Comtinue with delete?"
        ' DefaultButton2 makes No the default button, so pressing Enter does not clear the picks.
        Dim intResponse As Integer = MsgBox(Msg, CType((MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2), MsgBoxStyle), "The Lottery Picker 2007")
        If intResponse = vbNo Then Exit Sub
        txtWB1.Text = ""
        txtWB2.Text = ""
        txtWB3.Text = ""
        txtWB4.Text = ""
        txtWB5.Text = ""
        txtMoneyBall.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the form's help page under ProgramPath through Process.Start. Any failure to start the
    ''' browser shows the error message instead of throwing.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' The browser executable is started with the help file path as its argument, so the
            ' page opens in that browser.
            System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_MoreStats\MoreStats1.htm")
        Catch ex As Exception
            MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings and try again." & vbCrLf & "ERROR NUMBER = H84615RRV5", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Key value 112 opens the same help page as the Help button, with the same error handling.
    ''' </summary>
    Private Sub frmStats_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim intPressed As Integer = CInt(e.KeyValue)

        Select Case intPressed
            ' Only this key value is handled. All other keys fall through the Select Case with no
            ' effect.
            Case 112
                Try
                    System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_MoreStats\MoreStats1.htm")
                Catch ex As Exception
                    MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings and try again." & vbCrLf & "ERROR NUMBER = H545FG65FGD", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
                    Exit Sub
                End Try
        End Select
    End Sub

    Private Sub btnFindDoubles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindDoubles.Click
        Dim z As Integer
        Dim bNumbers_In_The_Database As Integer = FormMain.lstAllNumbers.Items.Count
        For z = 1 To Module1.HighestPossiblePowerBallNumber

        Next
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub
End Class
