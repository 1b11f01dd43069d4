Option Strict Off
Option Explicit On

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing
Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

#Region " AZ Powerball Printing Code"
    ''' <summary>
    ''' Draws up to five plays on one page, taking keepers from aAllKeeperNumbers starting at
    ''' AdvanceThruArray, which it advances and leaves for the next page. For each play it builds
    ''' the box rectangles for that play's section, then fills the boxes of the five main numbers
    ''' and the money ball. It returns after five plays, or cancels the whole print when a money
    ''' ball exceeds the allowed maximum.
    ''' </summary>
    Function Common_MM_PrintingRoutine_NewStyleSlips_PrintsBackwards(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        'Backwards has columns starting on the left (Numerically), left column first
        NumberOfRounds = 0
        Dim PowerToTheNumberOfPlaysRemaining As Integer
        Dim aOneGroupOfNumbers As String
        Dim myCharArray() As String
        Dim Index As Integer
        Dim Index1 As Integer
        Dim Index2 As Integer
        Dim k As Integer
        Dim AdvanceThroughRows As Integer
        Dim gAdjustment As Double
        Dim BallNumber As Integer
        Dim HighestPossibleLotteryNumber As Integer
        Dim HighestPossiblePowerBallNumber As Integer
        Dim drawBrush As New Drawing.SolidBrush(Drawing.Color.Black)
        Dim StrState As String
        HighestPossibleLotteryNumber = Module1.HighestPossibleLotteryNumber
        HighestPossiblePowerBallNumber = Module1.HighestPossiblePowerBallNumber
        Dim BlankArray(HighestPossibleLotteryNumber) As Boolean
        Dim BlankArrayMB(HighestPossiblePowerBallNumber) As Boolean
        StrState = Microsoft.VisualBasic.Left(gCurrentState, 2)

        ' The first money-ball column starts PowerToTheNumberOfPlaysRemaining rows above the
        ' bottom row: 4 rows for GA, 6 for every other state.
        If UCase(StrState) = "GA" Then
            PowerToTheNumberOfPlaysRemaining = 4
        Else
            PowerToTheNumberOfPlaysRemaining = 6
        End If

        NumberOfRounds = 0
        ' Test mode forces five plays; with AdvanceThruArray at 0 the loop then runs exactly five
        ' rounds.
        If gEnablePrinterTest = True Then
            ArrayCount = 5
        End If

        ' AdvanceThruArray persists between pages, so each page resumes at the first keeper the
        ' previous page did not print.
        While AdvanceThruArray < ArrayCount

            If gEnablePrinterTest = True Then
                aOneGroupOfNumbers = "01 02 03 04 05 06"
            Else
                aOneGroupOfNumbers = aAllKeeperNumbers(AdvanceThruArray)
            End If

            AdvanceThruArray = AdvanceThruArray + 1
            NumberOfRounds = NumberOfRounds + 1
            ' Each play is offset by whole multiples of gSectionSpace: PB and TX fill from the
            ' first section onward (round 2 adds 1 x gSectionSpace), MM fills in reverse (round 2
            ' adds 3 x gSectionSpace, round 5 adds none). For any other game gAdjustment stays 0,
            ' so every play lands in the first section.
            If gGame = "PB" Or Microsoft.VisualBasic.Left(gCurrentState, 2) = "TX" Then
                Select Case NumberOfRounds
                    Case 1
                        gAdjustment = gSectionSpace * 0
                    Case 2
                        gAdjustment = gSectionSpace * 1
                    Case 3
                        gAdjustment = gSectionSpace * 2

                    Case 4
                        gAdjustment = gSectionSpace * 3
                    Case 5
                        gAdjustment = gSectionSpace * 4
                End Select
            ElseIf gGame = "MM" Then
                Select Case NumberOfRounds
                    Case 1
                        gAdjustment = gSectionSpace * 4
                    Case 2
                        gAdjustment = gSectionSpace * 3
                    Case 3
                        gAdjustment = gSectionSpace * 2

                    Case 4
                        gAdjustment = gSectionSpace * 1
                    Case 5
                        gAdjustment = gSectionSpace * 0
                End Select
            End If
            '----------------------------------------------------------------------------------------------------
            ':::First set starting location for the printing
            Dim strX As Double = gWB_Initial_H_Offset + gWB_H_Align
            ' Both grids share gAdjustment, so the main numbers and money ball of one play move
            ' together into the same section.
            Dim strY As Double = gWB_Initial_V_Offset + gAdjustment + gWB_V_Align

            Dim strX2 As Double = gMB_Initial_H_Offset + gMB_H_Align
            Dim strY2 As Double = gMB_Initial_V_Offset + gAdjustment + gMB_V_Align

            '----------------------------------------------------------------
            Dim myRectangleArray1(HighestPossibleLotteryNumber) As Rectangle '90 for Regular Lottery
            Try
                ' Numbers are laid out column by column; within a column rows run from
                ' gWB_No_H_Rows down to 0, so number 1 gets the largest Y offset and numbers climb
                ' the column. With gWB_No_H_Rows = 4, numbers 1 to 5 fill column 0 and 6 starts
                ' column 1. Index is advanced inside the inner loop, the Exit For checks leave
                ' both inner loops once the last number is placed, and the outer Next then pushes
                ' Index past the limit to end the outer loop.
                For Index = 1 To HighestPossibleLotteryNumber
                    For k = 0 To gWB_No_V_Columns
                        For AdvanceThroughRows = gWB_No_H_Rows To 0 Step -1
                            myRectangleArray1(Index) = New Rectangle(strX + gWB_H_Space * k, strY + gWB_V_Space * AdvanceThroughRows, gWB_BlockWidth, gWB_BlockHeight)
                            Index = Index + 1
                            If Index = (HighestPossibleLotteryNumber + 1) Then Exit For
                        Next AdvanceThroughRows
                        If Index = (HighestPossibleLotteryNumber + 1) Then Exit For
                    Next k
                Next Index
            Catch ex As Exception
                ' Reports the loop position at the failure; rectangles placed so far are kept and
                ' printing carries on.
                MsgBox("J=" & Index & " x=" & k & " y=" & AdvanceThroughRows & " err disc=" & Err.Description)
            End Try
            '-------------------------------------------------------------------------------------------
            Dim myRectangleArrayMB(HighestPossiblePowerBallNumber) As Rectangle '5 for Regular Lottery
            ' MNS is 0 until the short first column and the full second column are laid out; once
            ' it is 3, every later column goes through the Else branch.
            Dim MNS As Object = 0
            For Index = 1 To HighestPossiblePowerBallNumber
                For k = 0 To gMB_No_V_Columns
                    If MNS = 0 Then
                        ' The short first column runs from PowerToTheNumberOfPlaysRemaining rows
                        ' above the bottom upward to gRowDifference; with gWB_No_H_Rows = 10
                        ' outside GA it covers rows 4 down to gRowDifference.
                        For AdvanceThroughRows = (gWB_No_H_Rows - (PowerToTheNumberOfPlaysRemaining)) To gRowDifference Step -1
                            myRectangleArrayMB(Index) = New Rectangle(strX2 + gMB_H_Space * k, strY2 + gMB_V_Space * AdvanceThroughRows, gMB_BlockWidth, gMB_BlockHeight)
                            Index = Index + 1
                            If AdvanceThroughRows = 2 Then
                                MNS = MNS + 1
                            End If
                        Next AdvanceThroughRows
                        ' k is advanced by hand so the full-height second column lands one column
                        ' to the right; the outer Next k then moves past it.
                        k = k + 1
                        MNS = 3
                        For AdvanceThroughRows = gWB_No_H_Rows To gRowDifference Step -1
                            myRectangleArrayMB(Index) = New Rectangle(strX2 + gMB_H_Space * k, strY2 + gMB_V_Space * AdvanceThroughRows, gMB_BlockWidth, gMB_BlockHeight)
                            Index = Index + 1
                        Next AdvanceThroughRows
                    Else
                        ' Remaining columns are full height and stop as soon as the highest money
                        ' ball has a box.
                        For AdvanceThroughRows = gWB_No_H_Rows To gRowDifference Step -1
                            If Index = (HighestPossiblePowerBallNumber + 1) Then Exit For
                            myRectangleArrayMB(Index) = New Rectangle(strX2 + gMB_H_Space * k, strY2 + gMB_V_Space * AdvanceThroughRows, gMB_BlockWidth, gMB_BlockHeight)
                            Index = Index + 1

                            If Index = (HighestPossiblePowerBallNumber + 1) Then Exit For
                        Next AdvanceThroughRows
                    End If
                Next k
            Next Index
            '-------------------------------------------------------------------------------------------
            If gEnablePrinterTest = True Then
                For Index1 = 1 To HighestPossibleLotteryNumber
                    BlankArray(Index1) = True
                Next Index1
                For Index1 = 1 To HighestPossiblePowerBallNumber
                    BlankArrayMB(Index1) = True
                Next Index1
            Else 'Blank All Numbers
                For Index1 = 1 To HighestPossibleLotteryNumber
                    BlankArray(Index1) = False
                Next Index1
                For Index1 = 1 To HighestPossiblePowerBallNumber
                    BlankArrayMB(Index1) = False
                Next Index1
            End If
            'Despite what method calls this function, it still acts like a keeper is being sent
            myCharArray = Split(aOneGroupOfNumbers, " ")
            ' Only the first five fields are main numbers; Val turns "07" into 7, which indexes
            ' BlankArray directly. A value above HighestPossibleLotteryNumber stops the job with a
            ' warning, as the money ball does.
            For Index2 = 0 To 4
                BallNumber = Val(myCharArray(Index2))
                If NumberIsAboveTheMax(BallNumber, HighestPossibleLotteryNumber, ev) Then
                    drawBrush.Dispose()
                    Exit Function
                End If
                BlankArray(BallNumber) = True
            Next Index2

            ' The money ball comes from the last two characters, so "01 02 03 04 05 06" yields 6;
            ' the final field must therefore be two digits.
            BallNumber = CInt(Microsoft.VisualBasic.Right(aOneGroupOfNumbers, 2))
            If BallNumber > HighestPossiblePowerBallNumber Then
                MsgBox("You are trying to print Money-Ball numbers that are higher than the Max number allowed." & vbNewLine _
                       & vbNewLine _
                       & "The Money-Ball you were trying to print was:  " & BallNumber & vbNewLine _
                        & vbNewLine _
                       & "You may be trying to print old numbers. " & vbNewLine _
                       & vbNewLine _
                       & "Please note: Mega Millions has changed the number matrix.  " _
                       & "The highest Money-Ball now allowed is : " & HighestPossiblePowerBallNumber _
                       , MsgBoxStyle.Critical, "The Lottery Picker 2007")
                ' Cancelling the PrintPageEventArgs abandons the whole print job, not just this
                ' play.
                ev.Cancel = True
                drawBrush.Dispose()
                Exit Function
            End If
            BlankArrayMB(BallNumber) = True
            ' Boxes are filled only after the money ball passes validation, so a rejected play
            ' leaves no marks.
            For Index1 = 1 To HighestPossibleLotteryNumber
                If BlankArray(Index1) = True Then
                    ev.Graphics.FillRectangle(drawBrush, myRectangleArray1(Index1))
                End If
            Next Index1
            For Index1 = 1 To HighestPossiblePowerBallNumber
                If BlankArrayMB(Index1) = True Then
                    ev.Graphics.FillRectangle(drawBrush, myRectangleArrayMB(Index1))
                End If
            Next Index1
            ' A slip holds five plays; any later keepers wait for the next PrintPage call.
            If NumberOfRounds = 5 Then
                drawBrush.Dispose()
                Exit Function
            End If
        End While
        drawBrush.Dispose()

    End Function

    ''' <summary>
    ''' Returns True when a main number of a kept play is above the highest number now allowed,
    ''' after warning the user and cancelling the print job; the caller then stops drawing.
    ''' </summary>
    Public Function NumberIsAboveTheMax(ByVal Number As Integer, ByVal Highest As Integer, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        If Number <= Highest Then Return False
        MsgBox("You are trying to print numbers that are higher than the Max number allowed." & vbNewLine & vbNewLine _
               & "The number you were trying to print was:  " & CStr(Number) & vbNewLine & vbNewLine _
               & "You may be trying to print old numbers. " & vbNewLine & vbNewLine _
               & "The highest number now allowed is : " & CStr(Highest), MsgBoxStyle.Critical, "The Lottery Picker 2007")
        ev.Cancel = True
        Return True
    End Function

    ''' <summary>
    ''' Returns True only when nothing was collected and this is not a reprint, restoring the
    ''' default cursor and warning the user first so the caller can simply abandon printing; while
    ''' reprinting an empty value passes.
    ''' </summary>
    Public Function NoKeepersAreCheck(ByVal SentCheckBoxContents) As Boolean
        If SentCheckBoxContents = "" And Not booRePrintingSlips Then
            ShowDefaultCursor()
            NoKeepersAreCheck = True
            MsgBox("Nothing selected to print!", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Copies each checked item's text into aAllKeeperNumbers at ArrayCount and hands the last one
    ''' back through checkedItem, which stays empty when nothing is checked. It relies on
    ''' ResetVariableAndArrayIfNotReprinting having sized the array to the checked count and zeroed
    ''' ArrayCount. The Boolean result is never assigned.
    ''' </summary>
    Public Function MakeArrayOfAllCheckedNumbers(ByRef checkedItem) As Boolean
        Dim index As Integer

        For Each index In ChkLstKeepers.CheckedIndices
            ' When reprinting, only the first list item is handed back and the loop ends before
            ' anything is stored, leaving aAllKeeperNumbers and ArrayCount as the previous print
            ' left them.
            If booRePrintingSlips Then
                If index > aAllKeeperNumbers.GetUpperBound(0) Then Exit For
                checkedItem = CStr(ChkLstKeepers.Items(0))
                Exit For
            Else
                checkedItem = CStr(ChkLstKeepers.Items(index)) 'Counting down printing routine
            End If
            aAllKeeperNumbers(ArrayCount) = checkedItem
            ArrayCount = ArrayCount + 1
        Next
    End Function

    ''' <summary>
    ''' Rebuilds aNumbersToReprint from the currently checked items after a real print; test prints
    ''' leave it untouched.
    ''' </summary>
    Public Function MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
        Dim Count As Integer
        Dim index As Integer
        If chkTestPrint.Checked = False Then
            ' aNumbersToReprint must already be allocated here, since its upper bound is read
            ' before the reset.
            Dim k As Integer = aNumbersToReprint.GetUpperBound(0)
            ' Shrinking to one slot discards the previous list; the loop then grows it by one
            ' entry per non-empty checked item, so checked items "A", "", "B" give the two-element
            ' array {"A", "B"}.
            ReDim aNumbersToReprint(0)
            k = aNumbersToReprint.GetUpperBound(0)
            For Each index In ChkLstKeepers.CheckedIndices
                If ChkLstKeepers.Items(index) <> "" Then
                    Count = Count + 1
                    ReDim Preserve aNumbersToReprint(Count - 1)
                    k = aNumbersToReprint.GetUpperBound(0)
                    aNumbersToReprint.SetValue(ChkLstKeepers.Items(index), Count - 1)
                End If
            Next
            ' The reprint button is shown only after an ordinary print, not after a reprint.
            If Not booRePrintingSlips Then btnRePrint.Visible = True
        End If
    End Function

    ''' <summary>
    ''' Draws the slip number at the given position and then advances intNumberOfPlaySlips. In
    ''' reprint mode the stored number for this slip is used: on the first slip intNumberOfPlaySlips
    ''' is 1, so aArrayOfCheckedCheckBoxes(0) is printed.
    ''' </summary>
    Public Function GetPlaySlipNumberAndPrintNumberOnSlip(ByVal SlipNumberdrawFont, ByVal SlipNumberdrawBrush, ByVal gSlipNumber_H_Align, ByVal gSlipNumber_V_Align, ByVal ev)
        Dim IntReprint As Integer
        If booRePrintingSlips Then
            IntReprint = aArrayOfCheckedCheckBoxes(intNumberOfPlaySlips - 1)
        Else
            IntReprint = intNumberOfPlaySlips
        End If
        ev.Graphics.DrawString(IntReprint, SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
        intNumberOfPlaySlips = intNumberOfPlaySlips + 1
    End Function

    ''' <summary>
    ''' Rows on one play slip: Massachusetts slips hold three, the other states' five.
    ''' </summary>
    Public Function RowsPerSlip() As Integer
        If Strings.Left(gCurrentState, 2) = "MA" Then Return 3
        Return 5
    End Function

    ''' <summary>
    ''' Sizes aAllKeeperNumbers to the number of checked items and restarts ArrayCount at 0; with
    ''' nothing checked the array gets zero length. Reprints keep both, so the earlier keepers print
    ''' again.
    ''' </summary>
    Public Function ResetVariableAndArrayIfNotReprinting()
        If Not booRePrintingSlips Then ReDim aAllKeeperNumbers(ChkLstKeepers.CheckedItems.Count - 1)
        If Not booRePrintingSlips Then ArrayCount = 0
    End Function

    Function PrintPowerball_AZ()
        intNumberOfPlaySlips = 1

        ' Boxes sit on one row, 25 units apart plus gMultiPlay_H_Space per step; the box for 5
        ' draws is at 135 + 3 x gMultiPlay_H_Space + gMultiPlay_H_Align. Under Option Strict Off
        ' the Double sums are converted to Integer with banker's rounding, so a Y total of 778.5
        ' becomes 778.
        AZ_MultiDraw2 = New Rectangle(60 + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        AZ_MultiDraw3 = New Rectangle(85 + (gMultiPlay_H_Space * 1) + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        AZ_MultiDraw4 = New Rectangle(110 + (gMultiPlay_H_Space * 2) + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        AZ_MultiDraw5 = New Rectangle(135 + (gMultiPlay_H_Space * 3) + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        AZ_MultiDraw6 = New Rectangle(160 + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        AZ_MultiDraw7 = New Rectangle(185 + (gMultiPlay_H_Space * 5) + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        AZ_MultiDraw8 = New Rectangle(210 + (gMultiPlay_H_Space * 6) + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        AZ_MultiDraw9 = New Rectangle(235 + (gMultiPlay_H_Space * 7) + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        AZ_MultiDraw10 = New Rectangle(260 + (gMultiPlay_H_Space * 8) + gMultiPlay_H_Align, 778.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        AZ_RecPowerPlay = New Rectangle(10.5 + gPP_H_Adjustment, 778.5 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        ' Processes pending window messages so the form repaints before printing starts.
        Application.DoEvents()

        ' The reset and AdvanceThruArray = 0 must precede collecting the checked items and Print,
        ' because both the collector and the page handler continue from these shared counters.
        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0
        Dim myPrintPreviewDialog1 As New PrintPreviewDialog
        Dim pd As New PrintDocument
        ' PrintDocument margins are in hundredths of an inch, so each margin is one inch.
        Dim margin As New Margins(100, 100, 100, 100)
        pd.DefaultPageSettings.Margins = margin
        pd.DefaultPageSettings.Landscape = False
        ShowBusyCursor()

        Dim checkedItem As String
        MakeArrayOfAllCheckedNumbers(checkedItem)
        ' NoKeepersAreCheck has already reset the cursor and warned the user, so the method can
        ' leave at once.
        If NoKeepersAreCheck(checkedItem) Then
            Exit Function
        Else
            Try
                ' The handler is attached to this newly created PrintDocument, so each call prints
                ' through a single handler.
                AddHandler pd.PrintPage, AddressOf PrintDocumentPowerball_AZ_PrintPage
                PrintDialog1.Document = pd
                ' Print runs synchronously, raising PrintPage once per slip until a handler sets
                ' HasMorePages to False; the reprint list is recorded only when the user confirms
                ' the dialog and printing returns without an exception.
                If PrintDialog1.ShowDialog() = DialogResult.OK Then
                    pd.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch ex As Exception
                MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")
            End Try
            ' Runs after success, cancel or error, so the busy cursor is always replaced.
            ShowDefaultCursor()
        End If
    End Function

    ''' <summary>
    ''' Handles one slip per event. After Common_PB_PrintingRoutine draws the plays,
    ''' AdvanceThruArray, ArrayCount and NumberOfRounds decide whether this is the last slip and
    ''' which option marks to add.
    ''' </summary>
    Private Sub PrintDocumentPowerball_AZ_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Common_PB_PrintingRoutine(ev)

        Dim MultiPlayQuantity As Integer = WhichMultiPlayIsSelected()
        ' All keepers have been used, so this is the last slip and printing stops after it. A
        ' MultiPlayQuantity outside 2 to 10 marks no multi-draw box.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False '4th Play of set

            ' Test mode marks every multi-draw box and prints "123" in place of the slip number,
            ' without advancing intNumberOfPlaySlips.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw9)
                ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw10)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                Select Case MultiPlayQuantity
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw8) '6 / 11
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw9) 'Look at http://www.ohio-lottery.com/php/game_info.php?game=6 for Very Poplar
                        '                                                 'Another Good List - http://www.ohio-lottery.com/php/winning_numbers.php?research=gameno&gn=35
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw10) '6 / 28 / 11
                End Select
            End If

            ' Power play is marked when its box is checked, and always in test mode.
            If chkPowerPlay.Checked Or gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, AZ_RecPowerPlay)
            End If
        Else
            ' A full slip of five plays with keepers still waiting gets the slip number,
            ' multi-draw and power-play marks, then another page is requested.
            If NumberOfRounds = 5 Then

                ev.HasMorePages = True '3rd play of a set

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                Select Case MultiPlayQuantity
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, AZ_MultiDraw10)
                End Select

                If chkPowerPlay.Checked Or gEnablePrinterTest = True Then
                    ev.Graphics.FillRectangle(myBrush, AZ_RecPowerPlay)
                End If
            Else
                ' Keepers remain but fewer than five plays were drawn: only the slip number is
                ' printed and another page is requested, with no multi-draw or power-play marks.
                ev.HasMorePages = True '1st and 2nd play of set
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            End If
        End If
    End Sub

#End Region

End Class
