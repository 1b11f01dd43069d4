Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing


Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form
    '
    '
    Function Common_MM_PrintingRoutine_WithOffsetetBlockOne(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '
        ' This function caused a couple of false guess here depending on P/S one the varibales assignmenst
        '
        '   -
        '   -This is a general not here:
        '   -                       gWin = 50.6285% Players Hit (Previous Study)
        '   -                       %50 of the times user have at least 1 player
        '   -                       User x1 slip: 2+ = 77.0365%    =    2+ = 0.7703647223
        '   -                       User x1 slip: 2+ = 89.7978%    =    2+ = 0.8979783614
        '   -
        Dim gNumbers As String
        Dim a As Integer
        Dim b As Integer
        Dim ctr As Integer
        Dim count As Integer
        '
        Dim total_lottery_numbers As Integer
        ' Indexed directly by ball number, so the ReDim sizes it to total_lottery_numbers + 1 and
        ' slot 0 is never drawn. A True entry means that number's box gets filled.
        Dim lotteryPrintArray() As Boolean
        Dim total_powerball_numbers As Integer
        Dim powerballPrintArray() As Boolean
        '
        Dim aWbReducedRectangle_SA_MA() As Rectangle
        Dim aMbReducedRectangle_SA_MA() As Rectangle
        '
        Dim WB_gerator_To_print_lottery_numbers_horz As Double
        Dim WB_gerator_To_print_lottery_numbers_vert As Double
        '
        Dim MB_gerator_To_print_lottery_numbers_horz As Double
        Dim MB_gerator_To_print_lottery_numbers_vert As Double
        '
        Dim blockOne_offset As Double
        '
        '
        Dim myBrush As New SolidBrush(Color.Black) '<<------Color variable
        ' Counts the sections placed on the current page. It restarts at zero on every call, while
        ' AdvanceThruArray carries over between calls.
        Dim slipIterator As Integer                '<<------Number of Tickets to print
        slipIterator = 0                           '<<------Start Print Jobs
        '
        total_lottery_numbers = HighestPossibleLotteryNumber
        total_powerball_numbers = HighestPossiblePowerBallNumber
        '
        '
        ReDim lotteryPrintArray(total_lottery_numbers)
        ReDim powerballPrintArray(total_powerball_numbers)
        '
        '
        If gEnablePrinterTest Then
            ' Test mode prints five sections no matter how many picks are stored. Outside test
            ' mode ArrayCount keeps whatever value it had before the call.
            ArrayCount = 5
        End If
        '
        '
        While AdvanceThruArray < ArrayCount
            '
            '
            ' Lets Increment the count and update where this should start in the array to allow proper incremeting for the next pass
            '
            If gEnablePrinterTest Then
                ' The fixed test pick yields a bonus of 6, so the range check passes whenever
                ' total_powerball_numbers is at least 6. Every box is marked further down anyway.
                gNumbers = "01 02 03 04 05 06"
            Else
                ' Reads an Object element into a String; with Option Strict Off the conversion is
                ' implicit.
                gNumbers = aAllKeeperNumbers(AdvanceThruArray)
            End If
            ' Advanced before the pick is drawn, so a pick whose bonus fails the range check has
            ' still been consumed.
            AdvanceThruArray = AdvanceThruArray + 1
            '
            '
            '
            ' -
            slipIterator = slipIterator + 1
            NumberOfRounds = slipIterator
            '
            '
            '
            Select Case slipIterator '<<------Modifiy parseing offset
                '
                Case 1
                    ' Each pick goes into its own section, so the n-th pick on the page starts (n
                    ' - 1) section spaces lower. For example, the third pick starts 2 *
                    ' gSectionSpace below the first.
                    blockOne_offset = gSectionSpace * 0
                    '
                Case 2
                    blockOne_offset = gSectionSpace * 1
                    '
                Case 3
                    blockOne_offset = gSectionSpace * 2
                    '
                Case 4
                    blockOne_offset = gSectionSpace * 3
                    '
                Case 5
                    blockOne_offset = gSectionSpace * 4
                    '
            End Select
            '
            '
            ' - Define Offsets for White and Money balls - Initial Offsets
            '
            WB_gerator_To_print_lottery_numbers_horz = gWB_Initial_H_Offset + gWB_H_Align
            ' The horizontal start is the same for every section; only the vertical start carries
            ' the section offset.
            WB_gerator_To_print_lottery_numbers_vert = gWB_Initial_V_Offset + blockOne_offset + gWB_V_Align
            ' --
            MB_gerator_To_print_lottery_numbers_horz = gMB_Initial_H_Offset + gMB_H_Align
            MB_gerator_To_print_lottery_numbers_vert = gMB_Initial_V_Offset + blockOne_offset + gMB_V_Align
            '<----------------------------------------
            '
            '
            Dim sliceLine_adavce_times As Object
            '
            Dim total_MA_lottery_number_ctr As Integer
            Dim total_MA_powerball_number_ctr As Integer
            '
            ReDim aWbReducedRectangle_SA_MA(total_lottery_numbers)
            ' Pushes the opening rows of the leftmost column 55 units down. The shift is removed
            ' right after row 5 is placed, so only rows gRowDifference through 5 of that column
            ' sit lower than the rest of the grid. If the row range never reaches 5, the shift
            ' stays on every later box.
            WB_gerator_To_print_lottery_numbers_vert += 55   ' Fix vertical offset issue
            sliceLine_adavce_times = 0
            total_MA_lottery_number_ctr = 1
            ' The inner loops advance ctr themselves, one box per row, so a single pass of this
            ' For lays out the grid. When ctr reaches total_lottery_numbers + 1 the loops leave
            ' and the Next pushes ctr past the bound.
            For ctr = total_MA_lottery_number_ctr To total_lottery_numbers
                ' Boxes fill top to bottom, then left to right, so numbers run down each column.
                ' The first-column branch also handles column 1 by bumping b, and the For's Next
                ' then moves straight on to column 2.
                For b = 0 To gWB_No_V_Columns
                    '
                    ' This first section will only apply to the left most column.  Everything to the left needs to be accounted for one row up of the bottom
                    '
                    If sliceLine_adavce_times = 0 Then
                        '
                        For a = gRowDifference To gWB_No_H_Rows - 4
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aWbReducedRectangle_SA_MA(ctr) = New Rectangle(WB_gerator_To_print_lottery_numbers_horz + gWB_H_Space * b, _
                                                                           WB_gerator_To_print_lottery_numbers_vert + gWB_V_Space * a, _
                                                                           gWB_BlockWidth, gWB_BlockHeight)
                            ' ctr doubles as the ball number that owns the rectangle, so it is
                            ' advanced per box rather than only by the outer For.
                            ctr = ctr + 1
                            '
                            ' Check for rown incrementing - 01-> 12
                            '
                            If a = 5 Then
                                '
                                ' We reached the end of the vertical rows.  Erase the array coordinate that already printed, since the money ball will print here, on the 13th line and advance the array counter
                                '
                                WB_gerator_To_print_lottery_numbers_vert -= 55 '<<------ Adjust vertical offset up a line.
                                ' Only makes the flag nonzero; the flag is overwritten with 3
                                ' right after the loop, so this count is not read.
                                sliceLine_adavce_times += 1
                            End If
                            '
                        Next a
                        ' Coming off the original left most column
                        b += 1
                        '
                        ' Simply assigning an integer value that is not zero so that I don't repeate the above loop.
                        sliceLine_adavce_times = 3
                        '
                        For a = gRowDifference To gWB_No_H_Rows
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aWbReducedRectangle_SA_MA(ctr) = New Rectangle(WB_gerator_To_print_lottery_numbers_horz + gWB_H_Space * b, _
                                                                           WB_gerator_To_print_lottery_numbers_vert + gWB_V_Space * a, _
                                                                           gWB_BlockWidth, gWB_BlockHeight)
                            ' Columns 0 and 1 have no end check, so the main-number range must be
                            ' larger than what those two columns hold. Otherwise ctr passes
                            ' total_lottery_numbers and the next assignment indexes past the
                            ' array.
                            ctr = ctr + 1
                            '
                        Next a
                        '
                        '
                    Else
                        '
                        ' Coming off the original left most column
                        '
                        For a = gRowDifference To gWB_No_H_Rows
                            '
                            If ctr = total_lottery_numbers + 1 Then Exit For '<---- Escape out
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aWbReducedRectangle_SA_MA(ctr) = New Rectangle(WB_gerator_To_print_lottery_numbers_horz + gWB_H_Space * b, _
                                                                           WB_gerator_To_print_lottery_numbers_vert + gWB_V_Space * a, _
                                                                           gWB_BlockWidth, gWB_BlockHeight)
                            ' ctr is checked before and after each box, so the walk stops exactly
                            ' at the highest number and the rest of the last column stays empty.
                            ctr = ctr + 1
                            ' This leaves only the row loop. Each later column then hits the check
                            ' before placing anything, so no box is created beyond the maximum.
                            If ctr = total_lottery_numbers + 1 Then Exit For '<---- Escape out
                            '
                        Next a
                        '
                    End If
                    '
                Next b
                '
            Next ctr
            '
            '
            ReDim aMbReducedRectangle_SA_MA(total_powerball_numbers)
            ' The bonus grid is built the same way as the main grid, with its own 55-unit shift on
            ' the opening rows of its first column, removed at row 5.
            MB_gerator_To_print_lottery_numbers_vert += 55   ' Fix vertical offset issue
            sliceLine_adavce_times = 0
            total_MA_powerball_number_ctr = 1
            ' Bonus rectangles are rebuilt for every pick because the section offset changes their
            ' vertical start.
            For ctr = total_MA_powerball_number_ctr To total_powerball_numbers
                For b = 0 To gMB_No_V_Columns
                    '
                    ' This first section will only apply to the left most column.  Everything to the left needs to be accounted for one row up of the bottom
                    '
                    If sliceLine_adavce_times = 0 Then
                        '
                        For a = gRowDifference To gMB_No_H_Rows - 4
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' Same per-box advance as the main grid. The first column's row range
                            ' stops four short of gMB_No_H_Rows.
                            ctr = ctr + 1
                            '
                            ' Check for rown incrementing - 01-> 12
                            '
                            If a = 5 Then
                                '
                                ' We reached the end of the vertical rows.  Erase the array coordinate that already printed, since the money ball will print here, on the 13th line and advance the array counter
                                '
                                MB_gerator_To_print_lottery_numbers_vert -= 55 '<<------ Adjust vertical offset up a line.
                                ' The flag only needs to be nonzero; the 3 set after the loop
                                ' keeps later columns in the Else branch.
                                sliceLine_adavce_times += 1
                            End If
                            '
                        Next a
                        ' Coming off the original left most column
                        b += 1
                        '
                        ' Simply assigning an integer value that is not zero so that I don't repeate the above loop.
                        sliceLine_adavce_times = 3
                        '
                        For a = gRowDifference To gMB_No_H_Rows
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' Column 1 of the bonus grid has no end check, so the bonus range must
                            ' be longer than what columns 0 and 1 hold.
                            ctr = ctr + 1
                            '
                        Next a
                        '
                        '
                    Else
                        '
                        ' Coming off the original left most column
                        '
                        For a = gRowDifference To gMB_No_H_Rows
                            '
                            If ctr = total_powerball_numbers + 1 Then Exit For '<---- Escape out
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' Stops the bonus walk at total_powerball_numbers, so rectangles exist
                            ' only for valid bonus numbers.
                            ctr = ctr + 1
                            If ctr = total_powerball_numbers + 1 Then Exit For '<---- Escape out
                            '
                        Next a
                        '
                    End If
                    '
                Next b
                '
            Next ctr
            '
            '
            If gEnablePrinterTest Then
                ' Test mode marks every main and bonus box, so the whole slip is filled.
                For ctr = 1 To total_lottery_numbers
                    lotteryPrintArray(ctr) = True
                Next
                '
                For ctr = 1 To total_powerball_numbers
                    powerballPrintArray(ctr) = True
                Next
            Else
                ' Clearing is needed because the flag arrays are reused for every pick on the
                ' page. Without it, numbers from an earlier pick would also be filled in this
                ' pick's section.
                For ctr = 1 To total_lottery_numbers
                    lotteryPrintArray(ctr) = False
                Next
                '
                For ctr = 1 To total_powerball_numbers
                    powerballPrintArray(ctr) = False
                Next
            End If
            '
            Dim no_powerball As Integer
            ' 04-05-12-16  -< the following 04 05 12 16 15 is input.  Bad user
            Dim num_array() As String
            ' Split with no delimiter breaks on single spaces, so "04 11 23 38 51 07" gives six
            ' tokens. The string must hold at least six tokens, or reading the bonus token fails.
            num_array = Split(gNumbers)
            For count = 0 To 4
                ' Val turns "04" into 4, and a non-numeric token into 0, which only sets the
                ' undrawn slot 0.
                a = Val(num_array(count))
                If NumberIsAboveTheMax(a, total_lottery_numbers, ev) Then Exit While
                ' Main numbers above total_lottery_numbers stop the job with a warning, as the
                ' bonus does.
                lotteryPrintArray(a) = True
            Next

            ' The bonus is the sixth token; Val drops the leading zero, so "07" becomes 7.
            no_powerball = Val(num_array(5))
            '
            If no_powerball > total_powerball_numbers Then
                '
                MsgBox("You are trying to print Money-Ball numbers that are higher than the Max number allowed." & vbNewLine + vbNewLine + "The Money-Ball you were trying to print was:  " & CStr(no_powerball) + vbNewLine + vbNewLine + "You may be trying to print old numbers. " + vbNewLine + vbNewLine + "Please note: Mega Millions has changed the number matrix.  The highest Money-Ball now allowed is : " & CStr(total_powerball_numbers), MsgBoxStyle.Critical, "The Lottery Picker 2007")
                ' Setting Cancel on the PrintPageEventArgs stops the whole print job after the
                ' warning. Exit While leaves without drawing this pick.
                ev.Cancel = True
                Exit While
                '
            Else
                '
                powerballPrintArray(no_powerball) = True
                '
                For ctr = 1 To total_lottery_numbers
                    ' Filling waits until both grids and both flag arrays are ready for this pick.
                    ' Each True slot paints its box solid black.
                    If lotteryPrintArray(ctr) Then ev.Graphics.FillRectangle(myBrush, aWbReducedRectangle_SA_MA(ctr))
                Next ctr
                '
                For ctr = 1 To total_powerball_numbers
                    ' After the bonus box is painted, the loop stops once five sections are on the
                    ' page, leaving the rest of aAllKeeperNumbers to the next call.
                    If powerballPrintArray(ctr) Then ev.Graphics.FillRectangle(myBrush, aMbReducedRectangle_SA_MA(ctr))
                Next ctr
                '
                If slipIterator = 5 Then Exit While
                '
            End If
            '
            '
            '
        End While   '<<------ This is the end of the print loop.   .
        myBrush.Dispose()
        '
        '
        '
    End Function
    '
    Function Common_MM_PrintingRoutine_NewStyleSlips(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '
        ' This function caused a couple of false guess here depending on P/S one the varibales assignmenst
        '
        '   -
        '   -This is a general not here:
        '   -                       gWin = 50.6285% Players Hit (Previous Study)
        '   -                       %50 of the times user have at least 1 player
        '   -                       User x1 slip: 2+ = 77.0365%    =    2+ = 0.7703647223
        '   -                       User x1 slip: 2+ = 89.7978%    =    2+ = 0.8979783614
        '       NOTE: Does not apply to the above w/SQL
        '   -
        Dim gNumbers As String
        Dim a As Integer
        Dim b As Integer
        Dim ctr As Integer
        Dim count As Integer
        '
        Dim total_lottery_numbers As Integer
        Dim lotteryPrintArray() As Boolean
        Dim total_powerball_numbers As Integer
        Dim powerballPrintArray() As Boolean
        '
        Dim aWbReducedRectangle_SA_MA() As Rectangle
        Dim aMbReducedRectangle_SA_MA() As Rectangle
        '
        Dim WB_gerator_To_print_lottery_numbers_horz As Double
        Dim WB_gerator_To_print_lottery_numbers_vert As Double
        '
        Dim MB_gerator_To_print_lottery_numbers_horz As Double
        Dim MB_gerator_To_print_lottery_numbers_vert As Double
        '
        Dim blockOne_offset As Double
        '
        Dim myBottomLine As Integer
        Dim block_space_multiplier As Double
        '
        ' Code assume every State has been converted to run just like Massachusetts.
        '   -This change was made 08-04-12
        '
        '-
        '<-- NEW
        Dim myStateAbbreviation As String
        ' The slip layout is chosen from the first two characters of gCurrentState. States not
        ' listed leave myBottomLine and block_space_multiplier at zero, so their bonus grid gets
        ' no shift and its first column covers only rows gRowDifference through 0.
        myStateAbbreviation = VB.Left(gCurrentState, 2)
        '
        Select Case myStateAbbreviation
            ' These three values drive the bonus grid below. myBottomLine is the last row of its
            ' shifted first column, and block_space_multiplier is both the downward shift and the
            ' amount taken back at that row.
            Case "MA"
                ' NEW <---
                myBottomLine = 6
                ' For Massachusetts, rows gRowDifference through 6 of the bonus grid's first
                ' column are drawn 85 units lower; the shift is taken back at row 6.
                block_space_multiplier = 85
                '
            Case "WA"
                ' NEW <---
                myBottomLine = 3
                ' For Washington, the opening rows through 3 are shifted by 68.
                block_space_multiplier = 68
                '
            Case "CA"
                ' NEW <---
                myBottomLine = 4
                ' For California, the opening rows through 4 are shifted by 57.
                block_space_multiplier = 57
                '
        End Select
        '
        ' - Defne all variables here
        Dim myBrush As New SolidBrush(Color.Black) '<<------Color variable
        Dim slipIterator As Integer                '<<------Number of Tickets to print
        slipIterator = 0
        '                          
        total_lottery_numbers = HighestPossibleLotteryNumber
        total_powerball_numbers = HighestPossiblePowerBallNumber
        '
        '
        ReDim lotteryPrintArray(total_lottery_numbers)
        ReDim powerballPrintArray(total_powerball_numbers)
        '
        '
        Select Case myStateAbbreviation
            Case "MA"
                ' In test mode Massachusetts pages hold three sections instead of five; the loop's
                ' exit test at the end uses the same count.
                If gEnablePrinterTest Then
                    '   -Configured for new slips.  Double slips now print.
                    ArrayCount = 3         ' New Format: White/Money, Money/White, Numbers to match
                End If
                '
            Case Else
                ' Every other state keeps five sections per page in test mode, as in the older
                ' routines.
                If gEnablePrinterTest Then
                    '   -Old Method.  No Changes made.  Printing one slow at a time.
                    ArrayCount = 5
                End If
                '
        End Select
        '
        '   -08-04-12
        ' HERE ARE ALL THE CHANGES FOR MASSACHUSETTS
        '
        While AdvanceThruArray < ArrayCount
            '
            '
            ' Lets Increment the count and update where this should start in the array to allow proper incremeting for the next pass
            '
            If gEnablePrinterTest Then
                gNumbers = "01 02 03 04 05 06"
            Else
                ' Read before the increment, so picks are taken in array order from the stored
                ' position.
                gNumbers = aAllKeeperNumbers(AdvanceThruArray)
            End If
            ' Consumed before drawing, so a pick cancelled by the bonus check does not move the
            ' position back.
            AdvanceThruArray = AdvanceThruArray + 1
            '
            ' -
            slipIterator = slipIterator + 1
            NumberOfRounds = slipIterator
            '
            '
            '
            Select Case slipIterator '<<------Modifiy parseing offset
                '
                Case 1
                    ' The n-th pick on the page starts (n - 1) * gSectionSpace lower, e.g. 4 *
                    ' gSectionSpace for the fifth. Massachusetts pages stop at three, so they use
                    ' only the first three offsets.
                    blockOne_offset = gSectionSpace * 0
                    '
                Case 2
                    blockOne_offset = gSectionSpace * 1
                    '
                Case 3
                    blockOne_offset = gSectionSpace * 2
                    '
                Case 4
                    blockOne_offset = gSectionSpace * 3
                    '
                Case 5
                    blockOne_offset = gSectionSpace * 4
                    '
            End Select
            '
            '
            ' - Define Offsets for White and Money balls - Initial Offsets
            '
            WB_gerator_To_print_lottery_numbers_horz = gWB_Initial_H_Offset + gWB_H_Align
            ' Unlike the block-offset routine, the main grid gets no extra downward shift; every
            ' column starts at the section's top row.
            WB_gerator_To_print_lottery_numbers_vert = gWB_Initial_V_Offset + blockOne_offset + gWB_V_Align
            ' --
            MB_gerator_To_print_lottery_numbers_horz = gMB_Initial_H_Offset + gMB_H_Align
            ' The bonus start gets the state's block_space_multiplier added below; for states that
            ' set none it stays here.
            MB_gerator_To_print_lottery_numbers_vert = gMB_Initial_V_Offset + blockOne_offset + gMB_V_Align
            '<----------------------------------------
            '
            '
            ' - HERE ARE ALL THE CHANGES FOR MASSACHUSETTS
            '
            '
            Dim sliceLine_adavce_times As Object
            '
            Dim total_MA_lottery_number_ctr As Integer
            Dim total_MA_powerball_number_ctr As Integer
            '
            ReDim aWbReducedRectangle_SA_MA(total_lottery_numbers)
            total_MA_lottery_number_ctr = 1
            ' A plain column-major walk from row 0. For example, with gWB_No_H_Rows = 9 (ten
            ' rows), number 14 lands in column 1, row 3.
            For ctr = total_MA_lottery_number_ctr To total_lottery_numbers
                For b = 0 To gWB_No_V_Columns
                    '
                    For a = 0 To gWB_No_H_Rows
                        '
                        ' OK still on left column, still need to print the first white set of numbers.
                        '
                        aWbReducedRectangle_SA_MA(ctr) = New Rectangle(WB_gerator_To_print_lottery_numbers_horz + gWB_H_Space * b, _
                                                                       WB_gerator_To_print_lottery_numbers_vert + gWB_V_Space * a, _
                                                                       gWB_BlockWidth, gWB_BlockHeight)
                        ' ctr is both the loop counter and the ball number, so it moves once per
                        ' box.
                        ctr = ctr + 1
                        ' Leaves the row loop at the last number. The matching test after Next a
                        ' then leaves the column loop, and the outer Next moves ctr past the
                        ' bound, ending the walk.
                        If ctr = total_lottery_numbers + 1 Then Exit For '<---- Escape out
                        '
                    Next a
                    ' Without this second test the column loop would start another column with ctr
                    ' already past the last index.
                    If ctr = total_lottery_numbers + 1 Then Exit For '<---- Escape out
                    '
                Next b
                '
            Next ctr
            '
            '
            ReDim aMbReducedRectangle_SA_MA(total_powerball_numbers)
            ' The opening rows of the bonus grid are pushed down by the state's
            ' block_space_multiplier, e.g. 85 units for Massachusetts.
            MB_gerator_To_print_lottery_numbers_vert += block_space_multiplier   ' Fix vertical offset issue
            '
            sliceLine_adavce_times = 0
            total_MA_powerball_number_ctr = 1
            '
            For ctr = total_MA_powerball_number_ctr To total_powerball_numbers
                ' The bonus grid keeps the older first-column rule, but its shifted rows end at
                ' the state's myBottomLine, and later columns are bounded by the main-number row
                ' count gWB_No_H_Rows.
                For b = 0 To gMB_No_V_Columns
                    '
                    ' This first section will only apply to the left most column.  Everything to the left needs to be accounted for one row up of the bottom
                    '
                    If sliceLine_adavce_times = 0 Then
                        '
                        For a = gRowDifference To myBottomLine
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' Per-box advance, as in the main grid. No end check runs while the
                            ' first column is filled.
                            ctr = ctr + 1
                            '
                            ' Check for rown incrementing - 01-> 12
                            '
                            If a = myBottomLine Then
                                '
                                ' We reached the end of the vertical rows.  Erase the array coordinate that already printed, since the money ball will print here, on the 13th line and advance the array counter
                                '
                                MB_gerator_To_print_lottery_numbers_vert -= block_space_multiplier '<<------ Adjust vertical offset up a line.
                                ' Any nonzero value keeps later columns out of this branch. After
                                ' the loop the flag becomes myBottomLine - 1: 5 for MA, 2 for WA,
                                ' 3 for CA, -1 otherwise. A bottom line of 1 would reset it to
                                ' zero and repeat this branch on the next column.
                                sliceLine_adavce_times += 1
                            End If
                            '
                        Next a
                        ' Coming off the original left most column
                        b += 1
                        '
                        ' Simply assigning an integer value that is not zero so that I don't repeate the above loop.
                        sliceLine_adavce_times = myBottomLine - 1
                        '
                        For a = gRowDifference To gWB_No_H_Rows
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' Column 1 runs the full row range with no end check, so the bonus
                            ' range must be larger than what columns 0 and 1 hold.
                            ctr = ctr + 1
                            '
                        Next a
                        '
                        '
                    Else
                        '
                        ' Coming off the original left most column
                        '
                        For a = gRowDifference To gWB_No_H_Rows
                            '
                            If ctr = total_powerball_numbers + 1 Then Exit For '<---- Escape out
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' A before-and-after end check stops the walk exactly at
                            ' total_powerball_numbers.
                            ctr = ctr + 1
                            If ctr = total_powerball_numbers + 1 Then Exit For '<---- Escape out
                            '
                        Next a
                        '
                    End If
                    '
                Next b
                '
            Next ctr
            '
            '
            If gEnablePrinterTest Then
                ' Test mode fills every box; normal mode clears the flags left by the previous
                ' pick on this page.
                For ctr = 1 To total_lottery_numbers
                    lotteryPrintArray(ctr) = True
                Next
                '
                For ctr = 1 To total_powerball_numbers
                    powerballPrintArray(ctr) = True
                Next
            Else
                For ctr = 1 To total_lottery_numbers
                    lotteryPrintArray(ctr) = False
                Next
                '
                For ctr = 1 To total_powerball_numbers
                    powerballPrintArray(ctr) = False
                Next
            End If
            '
            Dim no_powerball As Integer
            ' 04-05-12-16  -< the following 04 05 12 16 15 is input.  Bad user
            Dim num_array() As String
            ' Same parsing as the older routine: five space-separated main numbers, then the
            ' bonus, with at least six tokens required.
            num_array = Split(gNumbers)
            For count = 0 To 4
                a = Val(num_array(count))
                If NumberIsAboveTheMax(a, total_lottery_numbers, ev) Then Exit While
                ' Main numbers must not be negative; ones above total_lottery_numbers stop the
                ' job with a warning.
                lotteryPrintArray(a) = True
            Next

            ' Only the bonus is compared with total_powerball_numbers, and the check runs before
            ' any box of this pick is drawn.
            no_powerball = Val(num_array(5))
            '
            If no_powerball > total_powerball_numbers Then
                '
                MsgBox("You are trying to print Money-Ball numbers that are higher than the Max number allowed." & vbNewLine + vbNewLine + "The Money-Ball you were trying to print was:  " & CStr(no_powerball) + vbNewLine + vbNewLine + "You may be trying to print old numbers. " + vbNewLine + vbNewLine + "Please note: Mega Millions has changed the number matrix.  The highest Money-Ball now allowed is : " & CStr(total_powerball_numbers), MsgBoxStyle.Critical, "The Lottery Picker 2007")
                ' Cancels the print job and leaves the loop; AdvanceThruArray has already counted
                ' this pick.
                ev.Cancel = True
                Exit While
                '
            Else
                '
                powerballPrintArray(no_powerball) = True
                '
                For ctr = 1 To total_lottery_numbers
                    ' Paints every flagged main-number box in this pick's section.
                    If lotteryPrintArray(ctr) Then ev.Graphics.FillRectangle(myBrush, aWbReducedRectangle_SA_MA(ctr))
                Next ctr
                '
                For ctr = 1 To total_powerball_numbers
                    ' Paints the single flagged bonus box, or every bonus box in test mode.
                    If powerballPrintArray(ctr) Then ev.Graphics.FillRectangle(myBrush, aMbReducedRectangle_SA_MA(ctr))
                Next ctr
                '
                Select Case myStateAbbreviation
                    ' Massachusetts pages end after three picks and other states after five.
                    ' Leaving here keeps AdvanceThruArray on the next unprinted pick for the
                    ' following call.
                    Case "MA"
                        If slipIterator = 3 Then Exit While
                        '
                    Case Else
                        If slipIterator = 5 Then Exit While
                        '
                End Select
                '
            End If
            '
            '
            '
        End While   '<<------ This is the end of the print loop.   .
        myBrush.Dispose()
        '
        '
        '
    End Function
    '
    Function Common_MM_PrintingRoutine_NewStyleSlips_IN(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '
        ' This function caused a couple of false guess here depending on P/S one the varibales assignmenst
        '
        '   -
        '   -This is a general not here:
        '   -                       gWin = 50.6285% Players Hit (Previous Study)
        '   -                       %50 of the times user have at least 1 player
        '   -                       User x1 slip: 2+ = 77.0365%    =    2+ = 0.7703647223
        '   -                       User x1 slip: 2+ = 89.7978%    =    2+ = 0.8979783614
        '       NOTE: Does not apply to the above w/SQL
        '   -
        '
        Dim gNumbers As String
        Dim a As Integer
        Dim b As Integer
        Dim ctr As Integer
        Dim count As Integer
        '
        Dim total_lottery_numbers As Integer
        Dim lotteryPrintArray() As Boolean
        Dim total_powerball_numbers As Integer
        Dim powerballPrintArray() As Boolean
        '
        Dim aWbReducedRectangle_SA_MA() As Rectangle
        Dim aMbReducedRectangle_SA_MA() As Rectangle
        '
        Dim WB_gerator_To_print_lottery_numbers_horz As Double
        Dim WB_gerator_To_print_lottery_numbers_vert As Double
        '
        Dim MB_gerator_To_print_lottery_numbers_horz As Double
        Dim MB_gerator_To_print_lottery_numbers_vert As Double
        '
        Dim blockOne_offset As Double
        '
        '
        Dim myBrush As New SolidBrush(Color.Black) '<<------Color variable
        Dim slipIterator As Integer                '<<------Number of Tickets to print
        ' Counts the sections drawn on this page. It starts from zero on every call, while
        ' AdvanceThruArray carries over between calls.
        slipIterator = 0    ' Changed later in the code
        '
        total_lottery_numbers = HighestPossibleLotteryNumber
        total_powerball_numbers = HighestPossiblePowerBallNumber
        '
        '
        ReDim lotteryPrintArray(total_lottery_numbers)
        ReDim powerballPrintArray(total_powerball_numbers)
        '
        '
        If gEnablePrinterTest Then
            ' Test mode always prints five sections with this layout, whatever the state.
            ArrayCount = 5
        End If
        '
        '
        '
        ' -
        While AdvanceThruArray < ArrayCount
            '
            ' Lets Increment the count and update where this should start in the array to allow proper incremeting for the next pass
            '
            If gEnablePrinterTest Then
                ' The test text gives bonus 6, so the range check passes whenever
                ' total_powerball_numbers is at least 6.
                gNumbers = "01 02 03 04 05 06"
            Else
                gNumbers = aAllKeeperNumbers(AdvanceThruArray)
            End If
            ' The pick is consumed before it is drawn.
            AdvanceThruArray = AdvanceThruArray + 1
            '
            ' -
            slipIterator = slipIterator + 1
            NumberOfRounds = slipIterator
            '
            '
            '
            Select Case slipIterator '<<------Modifiy parseing offset
                '
                Case 1
                    ' The n-th section on the page starts (n - 1) * gSectionSpace lower, as in the
                    ' other routines.
                    blockOne_offset = gSectionSpace * 0
                    '
                Case 2
                    blockOne_offset = gSectionSpace * 1
                    '
                Case 3
                    blockOne_offset = gSectionSpace * 2
                    '
                Case 4
                    blockOne_offset = gSectionSpace * 3
                    '
                Case 5
                    blockOne_offset = gSectionSpace * 4
                    '
            End Select
            '
            '
            ' - Define Offsets for White and Money balls - Initial Offsets
            '
            WB_gerator_To_print_lottery_numbers_horz = gWB_Initial_H_Offset + gWB_H_Align
            ' The main grid starts at the section top with no extra shift.
            WB_gerator_To_print_lottery_numbers_vert = gWB_Initial_V_Offset + blockOne_offset + gWB_V_Align
            ' --
            MB_gerator_To_print_lottery_numbers_horz = gMB_Initial_H_Offset + gMB_H_Align
            ' The 42-unit shift added below sits on top of this start.
            MB_gerator_To_print_lottery_numbers_vert = gMB_Initial_V_Offset + blockOne_offset + gMB_V_Align
            '<----------------------------------------
            '
            '
            ReDim aWbReducedRectangle_SA_MA(total_lottery_numbers)
            ' The same column-major walk from row 0 as the new-style routine; numbers run down a
            ' column before moving right.
            For ctr = 1 To total_lottery_numbers
                For b = 0 To gWB_No_V_Columns
                    '
                    For a = 0 To gWB_No_H_Rows
                        '
                        ' OK still on left column, still need to print the first white set of numbers.
                        '
                        aWbReducedRectangle_SA_MA(ctr) = New Rectangle(WB_gerator_To_print_lottery_numbers_horz + gWB_H_Space * b, _
                                                                       WB_gerator_To_print_lottery_numbers_vert + gWB_V_Space * a, _
                                                                       gWB_BlockWidth, gWB_BlockHeight)
                        ' Per-box advance, since ctr doubles as the ball number.
                        ctr = ctr + 1
                        If ctr = total_lottery_numbers + 1 Then Exit For '<---- Escape out
                        '
                    Next a
                    ' Ends the column loop once the last number has a box, so no column starts
                    ' past the array bound.
                    If ctr = total_lottery_numbers + 1 Then Exit For '<---- Escape out
                    '
                Next b
                '
            Next ctr
            '
            '
            ReDim aMbReducedRectangle_SA_MA(total_powerball_numbers)
            ' The opening rows of the bonus grid's first column are drawn 42 units lower; the
            ' shift is removed once row 5 is placed.
            MB_gerator_To_print_lottery_numbers_vert += 42
            '
            Dim sliceLine_adavce_times As Object
            '
            sliceLine_adavce_times = 0
            ' The inner loops advance ctr, so one pass of this For lays out the whole bonus grid.
            For ctr = 1 To total_powerball_numbers
                ' The first column uses rows gRowDifference through gWB_No_H_Rows - 3, bounded by
                ' the main-number row count. The bump of b inside the branch makes the For's Next
                ' land on column 2.
                For b = 0 To gMB_No_V_Columns
                    '
                    ' This first section will only apply to the left most column.  Everything to the left needs to be accounted for one row up of the bottom
                    '
                    If sliceLine_adavce_times = 0 Then
                        '
                        For a = gRowDifference To gWB_No_H_Rows - 3
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' Advances per box; the first column has no end check.
                            ctr = ctr + 1
                            '
                            ' Check for rown incrementing - 01-> 12
                            '
                            If a = 5 Then
                                '
                                ' We reached the end of the vertical rows.  Erase the array coordinate that already printed, since the money ball will print here, on the 13th line and advance the array counter
                                '
                                MB_gerator_To_print_lottery_numbers_vert -= 42 '<<------ Adjust vertical offset up a line.
                                ' Sets a nonzero flag, replaced by 3 after the loop. If row 5 lies
                                ' outside the range, the 42-unit shift is never removed and
                                ' applies to every later bonus box.
                                sliceLine_adavce_times += 1
                            End If
                            '
                        Next a
                        ' Coming off the original left most column
                        b += 1
                        '
                        ' Simply assigning an integer value that is not zero so that I don't repeate the above loop.
                        sliceLine_adavce_times = 3
                        '
                        For a = gRowDifference To gWB_No_H_Rows
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' Column 1 fills every row up to gWB_No_H_Rows without an end check,
                            ' so the bonus range must be larger than what the first two columns
                            ' hold.
                            ctr = ctr + 1
                            '
                        Next a
                        '
                        '
                    Else
                        '
                        ' Coming off the original left most column
                        '
                        For a = gRowDifference To gWB_No_H_Rows
                            '
                            If ctr = total_powerball_numbers + 1 Then Exit For '<---- Escape out
                            '
                            ' OK still on left column, still need to print the first white set of numbers.
                            '
                            aMbReducedRectangle_SA_MA(ctr) = New Rectangle(MB_gerator_To_print_lottery_numbers_horz + gMB_H_Space * b, _
                                                                           MB_gerator_To_print_lottery_numbers_vert + gMB_V_Space * a, _
                                                                           gMB_BlockWidth, gMB_BlockHeight)
                            ' Stops the bonus walk at total_powerball_numbers.
                            ctr = ctr + 1
                            If ctr = total_powerball_numbers + 1 Then Exit For '<---- Escape out
                            '
                        Next a
                        '
                    End If
                    '
                Next b
                '
            Next ctr
            '
            '
            If gEnablePrinterTest Then
                ' Test mode marks every main-number and bonus box.
                For ctr = 1 To total_lottery_numbers
                    lotteryPrintArray(ctr) = True
                Next
                '
                For ctr = 1 To total_powerball_numbers
                    powerballPrintArray(ctr) = True
                Next
            Else
                ' Flags are cleared for each pick because the arrays are shared by every section
                ' on the page.
                For ctr = 1 To total_lottery_numbers
                    lotteryPrintArray(ctr) = False
                Next
                '
                For ctr = 1 To total_powerball_numbers
                    powerballPrintArray(ctr) = False
                Next
            End If
            '
            Dim no_powerball As Integer
            ' 04-05-12-16  -< the following 04 05 12 16 15 is input.  Bad user
            Dim num_array() As String
            ' Tokens 0 to 4 are main numbers and token 5 is the bonus; at least six tokens are
            ' required.
            num_array = Split(gNumbers)
            For count = 0 To 4
                a = Val(num_array(count))
                If NumberIsAboveTheMax(a, total_lottery_numbers, ev) Then Exit While
                lotteryPrintArray(a) = True
            Next

            ' Val("07") gives 7. A non-numeric token gives 0, which passes the range check and
            ' marks only the undrawn slot 0.
            no_powerball = Val(num_array(5))
            '
            If no_powerball > total_powerball_numbers Then
                '
                MsgBox("You are trying to print Money-Ball numbers that are higher than the Max number allowed." & vbNewLine + vbNewLine + "The Money-Ball you were trying to print was:  " & CStr(no_powerball) + vbNewLine + vbNewLine + "You may be trying to print old numbers. " + vbNewLine + vbNewLine + "Please note: Mega Millions has changed the number matrix.  The highest Money-Ball now allowed is : " & CStr(total_powerball_numbers), MsgBoxStyle.Critical, "The Lottery Picker 2007")
                ' Stops the whole print job after the warning and leaves the loop.
                ev.Cancel = True
                Exit While
                '
            Else
                '
                powerballPrintArray(no_powerball) = True
                '
                For ctr = 1 To total_lottery_numbers
                    ' Only flagged boxes are painted, each in this pick's section.
                    If lotteryPrintArray(ctr) Then ev.Graphics.FillRectangle(myBrush, aWbReducedRectangle_SA_MA(ctr))
                Next ctr
                '
                For ctr = 1 To total_powerball_numbers
                    ' The bonus box is painted in the same section. The loop then ends at five
                    ' sections, leaving later picks to the next call.
                    If powerballPrintArray(ctr) Then ev.Graphics.FillRectangle(myBrush, aMbReducedRectangle_SA_MA(ctr))
                Next ctr
                '
                If slipIterator = 5 Then Exit While
                '
            End If
            '
        End While   '<<----EWhile
        myBrush.Dispose()
        '
        '
    End Function

End Class
