Option Explicit On

Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws up to five plays on one printed page. For each play it works out the play's vertical
    ''' band on the slip, builds a rectangle for every main-number box and every money-ball box,
    ''' flags the picked numbers, and fills the flagged boxes with solid black. The g-prefixed
    ''' layout values (offsets, alignments, spacings, row and column counts, block sizes) are read
    ''' as they stand, so they have to describe the current slip before the page is printed.
    ''' </summary>
    Public Function Common_PB_PrintingRoutine_For_Minnesota(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim ShiftFromTopOfPage As Double

        Dim aOffSetHVfromTopOfPaperArray(0 To 2) As Double
        Dim GammaVerticalOffSet As Double


        NumberOfRounds = 0
        Dim aOneGroupOfNumbers As String

        Dim myBrush As New SolidBrush(Color.Black)


        Dim AllLotteryNumbers() As Boolean
        Dim AllMoneyBallNumbers() As Boolean

        Dim CurrentLotteryNumber, CurrentMoneyBallNumber As Integer

        Dim HighestLotteryNumber, HighestMoneyBallNumber As Integer


        ' Both flag arrays run from 0 to the highest number so a ball number indexes its own slot
        ' directly; slot 0 is never read or drawn.
        HighestLotteryNumber = HighestPossibleLotteryNumber
        HighestMoneyBallNumber = HighestPossiblePowerBallNumber


        ReDim AllLotteryNumbers(0 To HighestLotteryNumber)
        ReDim AllMoneyBallNumbers(0 To HighestMoneyBallNumber)


        NumberOfRounds = 0

        ' Forcing ArrayCount to 5 makes the loop below draw five test plays when AdvanceThruArray
        ' starts at 0.
        If gEnablePrinterTest = True Then
            ArrayCount = 5
        End If

        ' Because AdvanceThruArray is a field, each call resumes at the first group the previous
        ' call left unprinted: a list of 12 groups prints as 5, 5 and 2 plays over three calls.
        Do Until AdvanceThruArray >= ArrayCount

            ' The test string still goes through the parsing below, but in test mode every box is
            ' already flagged, so the parsed values change nothing on the page.
            If gEnablePrinterTest = True Then
                aOneGroupOfNumbers = "01 02 03 04 05 06"
            Else
                aOneGroupOfNumbers = aAllKeeperNumbers(AdvanceThruArray)
            End If

            ' The index moves on before the group is checked, so a group rejected by the
            ' money-ball test below still counts as consumed.
            AdvanceThruArray = AdvanceThruArray + 1

            ' NumberOfRounds is the play's position on this page, 1 to 5, and selects its vertical
            ' band.
            NumberOfRounds = NumberOfRounds + 1

            Dim myState As String
            ' Only the first two characters of gCurrentState are compared as the state code.
            myState = Microsoft.VisualBasic.Left(gCurrentState, 2)

            ' PB, and the states TX, MN, OH and VA for any game, stack plays top-down: play n sits
            ' (n - 1) section spaces below the first band. Because this test comes first, an MM
            ' game in one of those states also goes top-down. For any other game and state,
            ' ShiftFromTopOfPage keeps its value from the previous play, or 0 on the first.
            If gGAME = "PB" OrElse myState = "TX" OrElse myState = "MN" OrElse myState = "OH" OrElse myState = "VA" Then
                Select Case NumberOfRounds
                    Case 1
                        ShiftFromTopOfPage = gSectionSpace * 0
                    Case 2
                        ShiftFromTopOfPage = gSectionSpace * 1
                    Case 3
                        ShiftFromTopOfPage = gSectionSpace * 2
                    Case 4
                        ShiftFromTopOfPage = gSectionSpace * 3
                    Case 5
                        ShiftFromTopOfPage = gSectionSpace * 4
                End Select
            ElseIf (gGAME = "MM") Then
                ' MM outside those states reverses the order so the first play takes the lowest
                ' band: with gSectionSpace = 100, play 1 is shifted 400 and play 5 is shifted 0.
                Select Case NumberOfRounds
                    Case 1
                        ShiftFromTopOfPage = gSectionSpace * 4
                    Case 2
                        ShiftFromTopOfPage = gSectionSpace * 3
                    Case 3
                        ShiftFromTopOfPage = gSectionSpace * 2
                    Case 4
                        ShiftFromTopOfPage = gSectionSpace * 1
                    Case 5
                        ShiftFromTopOfPage = gSectionSpace * 0
                End Select
            End If

            ' Horizontal starts are the same for every play; only the two vertical starts add the
            ' play's shift. Each start is the initial offset plus its Align value, so an initial
            ' vertical offset of 50, a shift of 200 and an alignment of -3 put the first
            ' main-number row at 247.
            aOffSetHVfromTopOfPaperArray(0) = gWB_Initial_H_Offset + gWB_H_Align
            GammaVerticalOffSet = gWB_Initial_V_Offset + ShiftFromTopOfPage + gWB_V_Align
            aOffSetHVfromTopOfPaperArray(1) = gMB_Initial_H_Offset + gMB_H_Align

            aOffSetHVfromTopOfPaperArray(2) = gMB_Initial_V_Offset + ShiftFromTopOfPage + gMB_V_Align


            Dim BlockWB() As Rectangle

            Dim CurrentX_WB As Integer
            Dim CurrentY_WB As Integer

            Dim CurrentX_MB As Integer
            Dim CurrentY_MB As Integer

            ' The rectangle tables are rebuilt for every play because the vertical starts move
            ' with the band.
            ReDim BlockWB(0 To HighestLotteryNumber)
            Try
                ' Main numbers are laid out row by row: the column index runs fastest and the
                ' lottery counter is stepped by hand inside the inner loop, so one pass of the
                ' outer loop places every number when the grid has enough boxes. Limits are
                ' inclusive, so gWB_No_V_Columns = 9 gives ten boxes per row: 1 to 10 fill row 0
                ' and 11 starts row 1 at column 0.
                For CurrentLotteryNumber = 1 To HighestLotteryNumber
                    For CurrentY_WB = 0 To gWB_No_H_Rows
                        For CurrentX_WB = 0 To gWB_No_V_Columns

                            BlockWB(CurrentLotteryNumber) = New Rectangle(aOffSetHVfromTopOfPaperArray(0) + gWB_H_Space * CurrentX_WB, _
                                                         GammaVerticalOffSet + gWB_V_Space * CurrentY_WB, _
                                                         gWB_BlockWidth, gWB_BlockHeight)

                            ' Once the counter passes the highest number, this exit leaves the
                            ' column loop and the matching test below leaves the row loop; the
                            ' outer loop's own Next then takes the counter past its end and stops
                            ' it.
                            CurrentLotteryNumber = CurrentLotteryNumber + 1
                            If (CurrentLotteryNumber = HighestLotteryNumber + 1) Then
                                Exit For
                            End If

                        Next CurrentX_WB
                        If (CurrentLotteryNumber = HighestLotteryNumber + 1) Then
                            Exit For
                        End If
                    Next CurrentY_WB

                Next CurrentLotteryNumber
            Catch ex As Exception

                ' A layout error is shown with the counter and both grid indexes, and drawing then
                ' goes on with whichever rectangles were already built.
                MsgBox("J=" & CStr(CurrentLotteryNumber) & " x=" & CStr(CurrentX_WB) & " y=" & CStr(CurrentY_WB) & " err disc=" & Err.Description)

            End Try

            Dim BlockMB_Parameter() As Rectangle
            ReDim BlockMB_Parameter(0 To HighestMoneyBallNumber)


            ' Money-ball boxes are also numbered across each row first, but the rows start at
            ' gRowDifference, so the first box is offset by gRowDifference times gMB_V_Space from
            ' the money-ball vertical start.
            For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber

                For CurrentY_MB = gRowDifference To gMB_No_H_Rows
                    For CurrentX_MB = 0 To gMB_No_V_Columns

                        ' This test covers the rows after the last number: once the counter is
                        ' past the highest money ball, each later row leaves its column loop at
                        ' once without writing a rectangle, since the exit below only ends the
                        ' current row.
                        If CurrentMoneyBallNumber > HighestMoneyBallNumber Then
                            Exit For
                        End If

                        BlockMB_Parameter(CurrentMoneyBallNumber) = New Rectangle(aOffSetHVfromTopOfPaperArray(1) + gMB_H_Space * CurrentX_MB, _
                                                      aOffSetHVfromTopOfPaperArray(2) + gMB_V_Space * CurrentY_MB, _
                                                      gMB_BlockWidth, gMB_BlockHeight)

                        CurrentMoneyBallNumber = CurrentMoneyBallNumber + 1
                        If (CurrentMoneyBallNumber = HighestMoneyBallNumber + 1) Then
                            Exit For
                        End If
                    Next CurrentX_MB
                Next CurrentY_MB
            Next CurrentMoneyBallNumber


            ' The flag arrays live outside the play loop, so they are reset for each play;
            ' otherwise boxes picked in earlier plays would be filled again in later bands. Test
            ' mode instead flags every box so the whole grid prints as a pattern.
            If gEnablePrinterTest = True Then
                For CurrentLotteryNumber = 1 To HighestLotteryNumber
                    AllLotteryNumbers(CurrentLotteryNumber) = True
                Next CurrentLotteryNumber
                For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber
                    AllMoneyBallNumbers(CurrentMoneyBallNumber) = True
                Next CurrentMoneyBallNumber
            Else
                For CurrentLotteryNumber = 1 To HighestLotteryNumber
                    AllLotteryNumbers(CurrentLotteryNumber) = False
                Next CurrentLotteryNumber
                For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber
                    AllMoneyBallNumbers(CurrentMoneyBallNumber) = False
                Next CurrentMoneyBallNumber
            End If

            Dim ParseNumbers() As String

            ' Split with no separator breaks the group on spaces; tokens 0 to 4 are the main
            ' numbers and token 5 is the money ball.
            ParseNumbers = Split(aOneGroupOfNumbers)


            Dim j As Integer
            ' Val reads leading zeros, so "07" flags main number 7; the test string "01 02 03 04
            ' 05 06" flags main numbers 1 to 5.
            For j = 0 To (5) - 1

                Dim NumberHi As Integer
                NumberHi = CInt(Val(ParseNumbers(j)))
                If NumberIsAboveTheMax(NumberHi, HighestLotteryNumber, ev) Then Exit Do
                AllLotteryNumbers(NumberHi) = True

            Next j


            ' The money ball is token 5, so the test string gives 6.
            CurrentMoneyBallNumber = CInt(Val(ParseNumbers(5)))

            ' A money ball above the current maximum stops the page: the user is shown the value
            ' and the maximum, the print job is cancelled through ev.Cancel, and no further plays
            ' are drawn.
            If CurrentMoneyBallNumber > HighestMoneyBallNumber Then
                MsgBox("You are trying to print Money-Ball numbers that are higher than the Max number allowed." & vbCrLf & vbCrLf _
                       & "The Money-Ball you were trying to print was:  " & CStr(CurrentMoneyBallNumber) _
                       & vbCrLf & vbCrLf & "You may be trying to print old numbers. " & vbCrLf & vbCrLf _
                       & "Please note: Mega Millions has changed the number matrix.  " & _
                       "The highest Money-Ball now allowed is : " & CStr(HighestMoneyBallNumber), MsgBoxStyle.Critical, "The Lottery Picker 2007")
                ev.Cancel = True
                Exit Do
            End If

            ' Only money-ball values up to HighestMoneyBallNumber reach this flag.
            AllMoneyBallNumbers(CurrentMoneyBallNumber) = True

            Dim Number As Integer
            ' Each flagged number fills exactly its own rectangle with the black brush; in test
            ' mode every rectangle is filled.
            For Number = 1 To HighestLotteryNumber
                If AllLotteryNumbers(Number) = True Then
                    ev.Graphics.FillRectangle(myBrush, BlockWB(Number))
                End If
            Next Number

            For Number = 1 To HighestMoneyBallNumber
                If AllMoneyBallNumbers(Number) = True Then
                    ev.Graphics.FillRectangle(myBrush, BlockMB_Parameter(Number))
                End If
            Next Number


            ' A page holds at most five plays; leaving here keeps the groups from AdvanceThruArray
            ' onward for the next call.
            If NumberOfRounds = 5 Then
                Exit Do
            End If
        Loop

        myBrush.Dispose()

    End Function


    ''' <summary>
    ''' Same page flow as the routine above, for slips whose main-number grid is filled column by
    ''' column from the bottom up, with a short first column. Plays stack top-down only for PB or
    ''' TX, and MM reverses the order. The money ball is read from the last two characters of the
    ''' group string rather than from the sixth token.
    ''' </summary>
    Public Function Common_PB_PrintingRoutine_NewStyleSlips_OffSetWniteBallsBlockOne(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim ShiftFromTopOfPage As Double

        Dim aOffSetHVfromTopOfPaperArray(0 To 2) As Double
        Dim GammaVerticalOffSet As Double


        NumberOfRounds = 0
        Dim aOneGroupOfNumbers As String

        Dim myBrush As New SolidBrush(Color.Black)


        Dim AllLotteryNumbers() As Boolean
        Dim AllMoneyBallNumbers() As Boolean

        Dim CurrentLotteryNumber, CurrentMoneyBallNumber As Integer

        Dim HighestLotteryNumber, HighestMoneyBallNumber As Integer


        HighestLotteryNumber = HighestPossibleLotteryNumber
        HighestMoneyBallNumber = HighestPossiblePowerBallNumber


        ReDim AllLotteryNumbers(0 To HighestLotteryNumber)
        ReDim AllMoneyBallNumbers(0 To HighestMoneyBallNumber)

        Dim Adj_Row_Start As Integer

        ' Adj_Row_Start is how many rows shorter the first main-number column is: that column
        ' begins 7 rows above the grid's bottom row.
        Adj_Row_Start = 7

        NumberOfRounds = 0

        If gEnablePrinterTest = True Then
            ArrayCount = 5
        End If

        Do Until AdvanceThruArray >= ArrayCount

            If gEnablePrinterTest = True Then
                aOneGroupOfNumbers = "01 02 03 04 05 06"
            Else
                aOneGroupOfNumbers = aAllKeeperNumbers(AdvanceThruArray)
            End If

            AdvanceThruArray = AdvanceThruArray + 1

            NumberOfRounds = NumberOfRounds + 1

            Dim myState As String
            myState = Microsoft.VisualBasic.Left(gCurrentState, 2)

            If gGAME = "PB" OrElse myState = "TX" Then
                Select Case NumberOfRounds
                    Case 1
                        ShiftFromTopOfPage = gSectionSpace * 0
                    Case 2
                        ShiftFromTopOfPage = gSectionSpace * 1
                    Case 3
                        ShiftFromTopOfPage = gSectionSpace * 2
                    Case 4
                        ShiftFromTopOfPage = gSectionSpace * 3
                    Case 5
                        ShiftFromTopOfPage = gSectionSpace * 4
                End Select
            ElseIf (gGAME = "MM") Then
                Select Case NumberOfRounds
                    Case 1
                        ShiftFromTopOfPage = gSectionSpace * 4
                    Case 2
                        ShiftFromTopOfPage = gSectionSpace * 3
                    Case 3
                        ShiftFromTopOfPage = gSectionSpace * 2
                    Case 4
                        ShiftFromTopOfPage = gSectionSpace * 1
                    Case 5
                        ShiftFromTopOfPage = gSectionSpace * 0
                End Select
            End If

            aOffSetHVfromTopOfPaperArray(0) = gWB_Initial_H_Offset + gWB_H_Align
            GammaVerticalOffSet = gWB_Initial_V_Offset + ShiftFromTopOfPage + gWB_V_Align
            aOffSetHVfromTopOfPaperArray(1) = gMB_Initial_H_Offset + gMB_H_Align

            aOffSetHVfromTopOfPaperArray(2) = gMB_Initial_V_Offset + ShiftFromTopOfPage + gMB_V_Align


            Dim BlockWB() As Rectangle

            Dim CurrentX_WB As Integer
            Dim CurrentY_WB As Integer

            Dim CurrentX_MB As Integer
            Dim CurrentY_MB As Integer

            ' myRowFlagWB chooses the column layout: 0 means the short first column is still to be
            ' drawn. It is set to 2 once the first two columns are in place, so every later column
            ' takes the Else branch.
            Dim myRowFlagWB As Object
            myRowFlagWB = CInt(0)

            ReDim BlockWB(0 To HighestLotteryNumber)
            Try
                ' Only the first column pass enters the special branch, and it draws two columns
                ' in that one pass.
                For CurrentLotteryNumber = 1 To HighestLotteryNumber
                    For CurrentX_WB = 0 To gWB_No_V_Columns

                        If myRowFlagWB = CInt(0) Then
                            ' Step -1 numbers boxes from the lowest row upward, since a larger row
                            ' index lies further down the page. With gWB_No_H_Rows = 9 and
                            ' gRowDifference = 0, the first column covers rows 2 to 0, so 1 is at
                            ' row 2 and 3 is at row 0.
                            For CurrentY_WB = gWB_No_H_Rows - Adj_Row_Start To gRowDifference Step -1

                                BlockWB(CurrentLotteryNumber) = New Rectangle(aOffSetHVfromTopOfPaperArray(0) + gWB_H_Space * CurrentX_WB, _
                                                             GammaVerticalOffSet + gWB_V_Space * CurrentY_WB, _
                                                             gWB_BlockWidth, gWB_BlockHeight)

                                CurrentLotteryNumber = CurrentLotteryNumber + 1
                                ' Reaching row 1 moves the flag off 0; the assignment after this
                                ' loop sets it to 2 in either case.
                                If (CurrentY_WB = 1) Then
                                    myRowFlagWB = myRowFlagWB + 1
                                End If

                            Next CurrentY_WB

                            ' The column index is stepped by hand so the second, full-height
                            ' column is drawn in the same pass, and the For loop's own Next then
                            ' moves on to the third column. Continuing the example, rows 9 to 0 of
                            ' column 1 take numbers 4 to 13.
                            CurrentX_WB = CurrentX_WB + 1
                            myRowFlagWB = CInt(2)

                            For CurrentY_WB = gWB_No_H_Rows To gRowDifference Step -1

                                BlockWB(CurrentLotteryNumber) = New Rectangle(aOffSetHVfromTopOfPaperArray(0) + gWB_H_Space * CurrentX_WB, _
                                                             GammaVerticalOffSet + gWB_V_Space * CurrentY_WB, _
                                                             gWB_BlockWidth, gWB_BlockHeight)

                                CurrentLotteryNumber = CurrentLotteryNumber + 1

                            Next CurrentY_WB

                        Else
                            ' Later columns are full height, bottom to top, and only they stop at
                            ' HighestLotteryNumber. The test before drawing makes any column after
                            ' the last number exit at once. In the example, column 2 starts at 14.
                            For CurrentY_WB = gWB_No_H_Rows To gRowDifference Step -1
                                If (CurrentLotteryNumber = HighestLotteryNumber + 1) Then
                                    Exit For
                                End If

                                BlockWB(CurrentLotteryNumber) = New Rectangle(aOffSetHVfromTopOfPaperArray(0) + gWB_H_Space * CurrentX_WB, _
                                                             GammaVerticalOffSet + gWB_V_Space * CurrentY_WB, _
                                                             gWB_BlockWidth, gWB_BlockHeight)

                                CurrentLotteryNumber = CurrentLotteryNumber + 1
                                If (CurrentLotteryNumber = HighestLotteryNumber + 1) Then
                                    Exit For
                                End If

                            Next CurrentY_WB

                        End If

                    Next CurrentX_WB

                Next CurrentLotteryNumber
            Catch ex As Exception

                MsgBox("J=" & CStr(CurrentLotteryNumber) & " x=" & CStr(CurrentX_WB) & " y=" & CStr(CurrentY_WB) & " err disc=" & Err.Description)

            End Try

            Dim BlockMB_Parameter() As Rectangle
            ReDim BlockMB_Parameter(0 To HighestMoneyBallNumber)


            ' Money-ball boxes run up each column from the bottom row. The top row index used is
            ' gWB_No_H_Rows, so money-ball columns span the same rows as the main-number grid. The
            ' exit ends only the current column.
            For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber

                For CurrentX_MB = 0 To gMB_No_V_Columns

                    For CurrentY_MB = gWB_No_H_Rows To gRowDifference Step -1

                        BlockMB_Parameter(CurrentMoneyBallNumber) = New Rectangle(aOffSetHVfromTopOfPaperArray(1) + gMB_H_Space * CurrentX_MB, _
                                                      aOffSetHVfromTopOfPaperArray(2) + gMB_V_Space * CurrentY_MB, _
                                                      gMB_BlockWidth, gMB_BlockHeight)

                        CurrentMoneyBallNumber = CurrentMoneyBallNumber + 1
                        If (CurrentMoneyBallNumber = HighestMoneyBallNumber + 1) Then
                            Exit For
                        End If
                    Next CurrentY_MB
                    If (CurrentMoneyBallNumber = HighestMoneyBallNumber + 1) Then
                        Exit For
                    End If
                Next CurrentX_MB
            Next CurrentMoneyBallNumber


            If gEnablePrinterTest = True Then
                For CurrentLotteryNumber = 1 To HighestLotteryNumber
                    AllLotteryNumbers(CurrentLotteryNumber) = True
                Next CurrentLotteryNumber
                For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber
                    AllMoneyBallNumbers(CurrentMoneyBallNumber) = True
                Next CurrentMoneyBallNumber
            Else
                For CurrentLotteryNumber = 1 To HighestLotteryNumber
                    AllLotteryNumbers(CurrentLotteryNumber) = False
                Next CurrentLotteryNumber
                For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber
                    AllMoneyBallNumbers(CurrentMoneyBallNumber) = False
                Next CurrentMoneyBallNumber
            End If

            Dim ParseNumbers() As String

            ParseNumbers = Split(aOneGroupOfNumbers)


            Dim j As Integer
            For j = 0 To (5) - 1

                Dim NumberHi As Integer
                NumberHi = CInt(Val(ParseNumbers(j)))
                If NumberIsAboveTheMax(NumberHi, HighestLotteryNumber, ev) Then Exit Do
                AllLotteryNumbers(NumberHi) = True

            Next j


            ' Only the final two characters of the group are read, so "01 02 03 04 05 06" gives 6
            ' and a longer last token is cut to its last two digits.
            CurrentMoneyBallNumber = CInt(Microsoft.VisualBasic.Right(aOneGroupOfNumbers, 2))

            If CurrentMoneyBallNumber > HighestMoneyBallNumber Then
                MsgBox("You are trying to print Money-Ball numbers that are higher than the Max number allowed." & vbCrLf & vbCrLf _
                       & "The Money-Ball you were trying to print was:  " & CStr(CurrentMoneyBallNumber) _
                       & vbCrLf & vbCrLf & "You may be trying to print old numbers. " & vbCrLf & vbCrLf _
                       & "Please note: Mega Millions has changed the number matrix.  " & _
                       "The highest Money-Ball now allowed is : " & CStr(HighestMoneyBallNumber), MsgBoxStyle.Critical, "The Lottery Picker 2007")
                ev.Cancel = True
                Exit Do
            End If

            AllMoneyBallNumbers(CurrentMoneyBallNumber) = True

            Dim Number As Integer
            For Number = 1 To HighestLotteryNumber
                If AllLotteryNumbers(Number) = True Then
                    ev.Graphics.FillRectangle(myBrush, BlockWB(Number))
                End If
            Next Number

            For Number = 1 To HighestMoneyBallNumber
                If AllMoneyBallNumbers(Number) = True Then
                    ev.Graphics.FillRectangle(myBrush, BlockMB_Parameter(Number))
                End If
            Next Number


            ' As above, at most five plays per page, with the rest left for the next call through
            ' AdvanceThruArray.
            If NumberOfRounds = 5 Then
                Exit Do
            End If
        Loop

        myBrush.Dispose()

    End Function

    ''' <summary>
    ''' Same page flow for slips whose main numbers run down each column from the top. Every game
    ''' and state stacks plays top-down here, and the play count goes into the NumberOfRounds field
    ''' that the page handlers read.
    ''' </summary>
    Public Function Common_MM_PrintingRoutine(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        NumberOfRounds = 0
        Dim ShiftFromTopOfPage As Double

        Dim aOffSetHVfromTopOfPaperArray(0 To 2) As Double
        Dim GammaVerticalOffSet As Double

        Dim aOneGroupOfNumbers As String

        Dim myBrush As New SolidBrush(Color.Black)


        Dim AllLotteryNumbers() As Boolean
        Dim AllMoneyBallNumbers() As Boolean

        Dim CurrentLotteryNumber, CurrentMoneyBallNumber As Integer

        Dim HighestLotteryNumber, HighestMoneyBallNumber As Integer


        HighestLotteryNumber = HighestPossibleLotteryNumber
        HighestMoneyBallNumber = HighestPossiblePowerBallNumber


        ReDim AllLotteryNumbers(0 To HighestLotteryNumber)
        ReDim AllMoneyBallNumbers(0 To HighestMoneyBallNumber)

        If gEnablePrinterTest = True Then
            ArrayCount = 5
        End If

        Do Until AdvanceThruArray >= ArrayCount

            If gEnablePrinterTest = True Then
                aOneGroupOfNumbers = "01 02 03 04 05 06"
            Else
                aOneGroupOfNumbers = aAllKeeperNumbers(AdvanceThruArray)
            End If

            AdvanceThruArray = AdvanceThruArray + 1

            NumberOfRounds = NumberOfRounds + 1

            ' The band order ignores gGAME and gCurrentState: play n is shifted (n - 1) section
            ' spaces down.
            Select Case NumberOfRounds
                Case 1
                    ShiftFromTopOfPage = gSectionSpace * 0
                Case 2
                    ShiftFromTopOfPage = gSectionSpace * 1
                Case 3
                    ShiftFromTopOfPage = gSectionSpace * 2
                Case 4
                    ShiftFromTopOfPage = gSectionSpace * 3
                Case 5
                    ShiftFromTopOfPage = gSectionSpace * 4
            End Select

            aOffSetHVfromTopOfPaperArray(0) = gWB_Initial_H_Offset + gWB_H_Align

            GammaVerticalOffSet = gWB_Initial_V_Offset + ShiftFromTopOfPage + gWB_V_Align
            aOffSetHVfromTopOfPaperArray(1) = gMB_Initial_H_Offset + gMB_H_Align

            aOffSetHVfromTopOfPaperArray(2) = gMB_Initial_V_Offset + ShiftFromTopOfPage + gMB_V_Align


            Dim BlockWB() As Rectangle

            Dim CurrentX_WB As Integer
            Dim CurrentY_WB As Integer

            Dim CurrentX_MB As Integer
            Dim CurrentY_MB As Integer

            ReDim BlockWB(0 To HighestLotteryNumber)

            ' Main numbers run down each column first. With gWB_No_H_Rows = 9 a column holds ten
            ' boxes, so 1 to 10 fill column 0 from the top and 11 heads column 1. The two exits
            ' fire together when the counter passes HighestLotteryNumber, leaving both the row and
            ' the column loop.
            For CurrentLotteryNumber = 1 To HighestLotteryNumber

                For CurrentX_WB = 0 To gWB_No_V_Columns


                    For CurrentY_WB = 0 To gWB_No_H_Rows

                        BlockWB(CurrentLotteryNumber) = New Rectangle(aOffSetHVfromTopOfPaperArray(0) + gWB_H_Space * CurrentX_WB, _
                                                     GammaVerticalOffSet + gWB_V_Space * CurrentY_WB, _
                                                     gWB_BlockWidth, gWB_BlockHeight)

                        CurrentLotteryNumber = CurrentLotteryNumber + 1
                        If (CurrentLotteryNumber = HighestLotteryNumber + 1) Then
                            Exit For
                        End If

                    Next CurrentY_WB
                    If (CurrentLotteryNumber = HighestLotteryNumber + 1) Then
                        Exit For
                    End If

                Next CurrentX_WB


            Next CurrentLotteryNumber

            Dim BlockMB_Parameter() As Rectangle
            ReDim BlockMB_Parameter(0 To HighestMoneyBallNumber)


            ' Money balls follow the same column-first order. Each column starts at row
            ' gRowDifference and takes the main-number row count, gWB_No_H_Rows, as its last row.
            For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber

                For CurrentX_MB = 0 To gMB_No_V_Columns


                    For CurrentY_MB = gRowDifference To gWB_No_H_Rows

                        BlockMB_Parameter(CurrentMoneyBallNumber) = New Rectangle(aOffSetHVfromTopOfPaperArray(1) + gMB_H_Space * CurrentX_MB, _
                                                      aOffSetHVfromTopOfPaperArray(2) + gMB_V_Space * CurrentY_MB, _
                                                      gMB_BlockWidth, gMB_BlockHeight)

                        CurrentMoneyBallNumber = CurrentMoneyBallNumber + 1
                        If (CurrentMoneyBallNumber = HighestMoneyBallNumber + 1) Then
                            Exit For
                        End If
                    Next CurrentY_MB
                    If (CurrentMoneyBallNumber = HighestMoneyBallNumber + 1) Then
                        Exit For
                    End If

                Next CurrentX_MB


            Next CurrentMoneyBallNumber


            If gEnablePrinterTest = True Then
                For CurrentLotteryNumber = 1 To HighestLotteryNumber
                    AllLotteryNumbers(CurrentLotteryNumber) = True
                Next CurrentLotteryNumber
                For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber
                    AllMoneyBallNumbers(CurrentMoneyBallNumber) = True
                Next CurrentMoneyBallNumber
            Else
                For CurrentLotteryNumber = 1 To HighestLotteryNumber
                    AllLotteryNumbers(CurrentLotteryNumber) = False
                Next CurrentLotteryNumber
                For CurrentMoneyBallNumber = 1 To HighestMoneyBallNumber
                    AllMoneyBallNumbers(CurrentMoneyBallNumber) = False
                Next CurrentMoneyBallNumber
            End If

            Dim ParseNumbers() As String

            ParseNumbers = Split(aOneGroupOfNumbers)


            Dim j As Integer
            For j = 0 To (5) - 1

                Dim NumberHi As Integer
                NumberHi = CInt(Val(ParseNumbers(j)))
                If NumberIsAboveTheMax(NumberHi, HighestLotteryNumber, ev) Then Exit Do
                AllLotteryNumbers(NumberHi) = True

            Next j


            ' Token 5 is the money ball, as in the first routine.
            CurrentMoneyBallNumber = CInt(Val(ParseNumbers(5)))

            If CurrentMoneyBallNumber > HighestMoneyBallNumber Then
                MsgBox("You are trying to print Money-Ball numbers that are higher than the Max number allowed." & vbCrLf & vbCrLf & "The Money-Ball you were trying to print was:  " & CStr(CurrentMoneyBallNumber) _
                        & vbCrLf & vbCrLf & "You may be trying to print old numbers. " & vbCrLf & vbCrLf & "Please note: Mega Millions has changed the number matrix.  " & _
                        "The highest Money-Ball now allowed is : " & CStr(HighestMoneyBallNumber), MsgBoxStyle.Critical, "The Lottery Picker 2007")
                ev.Cancel = True
                Exit Do
            End If

            AllMoneyBallNumbers(CurrentMoneyBallNumber) = True

            Dim Number As Integer
            For Number = 1 To HighestLotteryNumber
                If AllLotteryNumbers(Number) = True Then
                    ev.Graphics.FillRectangle(myBrush, BlockWB(Number))
                End If
            Next Number

            For Number = 1 To HighestMoneyBallNumber
                If AllMoneyBallNumbers(Number) = True Then
                    ev.Graphics.FillRectangle(myBrush, BlockMB_Parameter(Number))
                End If
            Next Number


            ' Five plays fill the page; later groups wait for the next call.
            If NumberOfRounds = 5 Then
                Exit Do
            End If
        Loop

        myBrush.Dispose()

    End Function


End Class
