Option Explicit On

Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    'This is the brush used to print on the play slip.

    'Holds the number of rounds purchased

    'Should the hard coded values (TN_Single, etc) or the variable values from the properties form be used.

    'Sets the total number of of numbers used for printing.
    'Sets the iterations thru the number array.

    'Font and brush used to print the slip number.


#Region "Windows Form Rectangle Coordinates for MultiPlay"
    'Powerball rectangles
    'Tennessee


    'South Dakota

#End Region

#Region "Print PowerBall South Dakota"

    ''' <summary>
    ''' PrintDocument raises this once per page while HasMorePages stays True. After the common
    ''' routine draws the numbers, AdvanceThruArray is compared with ArrayCount to decide whether
    ''' this is the final page. Only the final page, and an intermediate page when NumberOfRounds is
    ''' 5, gets multi-draw and power-play marks.
    ''' </summary>
    Private Sub PrintDocumentPowerball_SD_PrintPage(ByVal sender As Object, _
      ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        'Goes to a common routine where the lottery drawing data is printed on the play slip
        Common_MM_PrintingRoutine(ev)

        ' Read once per page. Any value outside 2 to 9 falls through every Case below and fills
        ' nothing.
        Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()

        ' "Is >=" treats both an exact match and an overshoot as the last page. With ArrayCount
        ' 10, a position of 10 or of 12 both end the job.
        Select Case AdvanceThruArray
            Case Is >= ArrayCount

                ' Setting this to False stops the PrintDocument from raising PrintPage again, so
                ' this is the last slip of the job.
                ev.HasMorePages = False

                ' Test mode fills every SD box and draws a fixed "123" in place of a real slip
                ' number, so the whole slip layout can be checked against a printed sheet.
                If gEnablePrinterTest = True Then
                    ev.Graphics.FillRectangle(myBrush, SD_MultiDraw2)
                    ev.Graphics.FillRectangle(myBrush, SD_MultiDraw3)
                    ev.Graphics.FillRectangle(myBrush, SD_MultiDraw4)
                    ev.Graphics.FillRectangle(myBrush, SD_MultiDraw5)
                    ev.Graphics.FillRectangle(myBrush, SD_MultiDraw6)
                    ev.Graphics.FillRectangle(myBrush, SD_MultiDraw7)
                    ev.Graphics.FillRectangle(myBrush, SD_MultiDraw8)
                    ev.Graphics.FillRectangle(myBrush, SD_MultiDraw9)

                    ev.Graphics.FillRectangle(myBrush, SD_RecPowerPlay)

                    ' Drawn at the same gSlipNumber_H_Align/gSlipNumber_V_Align point the real
                    ' slip number uses, so the test shows where that number will land.
                    ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
                Else
                    'Goes to a common routine where the slip number is printed on the play slip
                    Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                    ' At most one branch fills. For example, a value of 5 fills SD_MultiDraw5
                    ' only.
                    Select Case intMultiPlay
                        Case 2
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw2)
                        Case 3
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw3)
                        Case 4
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw4)
                        Case 5
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw5)
                        Case 6
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw6)
                        Case 7
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw7)
                        Case 8
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw8)
                        Case 9
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw9)
                    End Select

                End If

                'Checks the play slip to see if the player wants to include the powerplay number to the slip
                If chkPowerPlay.Checked Then
                    ' This check sits outside the test-mode If, so in test mode a checked box is
                    ' simply filled a second time over the fill already made.
                    ev.Graphics.FillRectangle(myBrush, SD_RecPowerPlay)
                End If

            ' More numbers remain, so HasMorePages is set True on both branches below and another
            ' page follows.
            Case Else
                'This Checks see if there are more pages to print.
                'It does not print a number on a blank screen.
                If NumberOfRounds = 5 Then
                    ev.HasMorePages = True

                    'code to print the numbers

                    Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                    Select Case intMultiPlay
                        Case 2
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw2)
                        Case 3
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw3)
                        Case 4
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw4)
                        Case 5
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw5)
                        Case 6
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw6)
                        Case 7
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw7)
                        Case 8
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw8)
                        Case 9
                            ev.Graphics.FillRectangle(myBrush, SD_MultiDraw9)
                    End Select
                    'Checks the play slip to see if the player wants to include the powerplay number to the slip
                    If chkPowerPlay.Checked Then
                        ev.Graphics.FillRectangle(myBrush, SD_RecPowerPlay)
                    End If
                Else
                    ' Intermediate page without marks: only the slip number is printed here.
                    ev.HasMorePages = True
                    Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                End If
        End Select
    End Sub

#End Region

#Region "Print Powerball Tennessee"

    ''' <summary>
    ''' Builds every TN box position from the global alignment settings, then resets the print
    ''' position and collects the checked numbers. If NoKeepersAreCheck returns False, it shows the
    ''' print dialog and prints through PrintDocumentPowerball_TN_PrintPage. The rectangles must be
    ''' assigned before m.Print, because the page handler reads these fields.
    ''' </summary>
    Function PrintPowerball_TN()

        ' Reset on every call.
        intNumberOfPlaySlips = 1


        'Beta printing system
        TN_MultiDraw2 = New Rectangle(131.7 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' The base x steps by 18 per box (131.7, 149.7 … 275.7), and each box also adds
        ' gMultiPlay_H_Space times its index. The Double sum is converted to Integer for
        ' Rectangle, so with an H_Space of 2 and an H_Align of 0, 149.7 + 2 becomes 152.
        TN_MultiDraw3 = New Rectangle(149.7 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        TN_MultiDraw4 = New Rectangle(167.7 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        TN_MultiDraw5 = New Rectangle(185.7 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        TN_MultiDraw6 = New Rectangle(203.7 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        TN_MultiDraw7 = New Rectangle(221.7 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        TN_MultiDraw8 = New Rectangle(239.7 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        TN_MultiDraw9 = New Rectangle(257.7 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        TN_MultiDraw10 = New Rectangle(275.7 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' The power-play boxes share the row at y 135 and use their own gPP adjustments, so moving
        ' the multi-draw row does not move them. NO sits 18 units right of YES.
        TN_RecPowerPlay_YES = New Rectangle(131.7 + gPP_H_Adjustment, 135 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
        TN_RecPowerPlay_NO = New Rectangle(149.7 + gPP_H_Adjustment, 135 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        ' Lets pending window messages be handled before the busy cursor is shown and the dialog
        ' opens.
        Windows.Forms.Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        ' Starts the page handler at the first number. Without this reset, a second print would
        ' begin at the old position and could end on its first page.
        AdvanceThruArray = 0

        Dim previewDialog As New PrintPreviewDialog 'Graphical view of the document
        Dim m As New Drawing.Printing.PrintDocument
        ' Margins are in hundredths of an inch, so this is one inch on every side.
        Dim NewMargin As New Drawing.Printing.Margins(100, 100, 100, 100)
        m.DefaultPageSettings.Margins = NewMargin
        m.DefaultPageSettings.Landscape = False   'True for horizontal, False for vertial

        Call ShowBusyCursor()

        Dim strSelectedNumbers As String

        ' The number list built here is what NoKeepersAreCheck examines before anything is sent to
        ' the printer.
        Call MakeArrayOfAllCheckedNumbers(strSelectedNumbers)

        If NoKeepersAreCheck(strSelectedNumbers) = False Then
            Try   'Printing the document
                ' A new PrintDocument is created on each call, so this handler is attached once
                ' per job and handlers never pile up across repeated prints.
                AddHandler m.PrintPage, AddressOf PrintDocumentPowerball_TN_PrintPage
                PrintDialog1.Document = m
                ' Cancelling the dialog prints nothing and leaves the reprint data and the reprint
                ' button untouched.
                If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m.Print()   'Print the document
                    ' Runs only after Print returns without an exception, so a failed job does not
                    ' enable reprinting.
                    Call MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If
            Catch ex As Exception   'Displays an error messagebox if something is wrong
                ' Catches failures from both the dialog and the page handler, shows the full
                ' exception text, and then the cursor is restored below.
                MessageBox.Show("An error occurred while printing..." + vbCrLf + _
                 "Check that the printer is on, and has play slips loaded in it." + vbCrLf + vbCrLf + _
                 "Problem: " + ex.ToString, "The Lottery Picker 2007")
            End Try

            Call ShowDefaultCursor()
        End If
    End Function


    ''' <summary>
    ''' Same page logic as the SD handler, but it accepts 10 draws. On every marked page it always
    ''' fills either YES or NO, never leaving the power-play choice blank.
    ''' </summary>
    Private Sub PrintDocumentPowerball_TN_PrintPage(ByVal sender As Object, _
       ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        'Goes to a common routine where the lottery drawing data is printed on the play slip
        Common_PB_PrintingRoutine(ev)

        Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()

        Select Case AdvanceThruArray
            Case Is >= ArrayCount

                ev.HasMorePages = False

                ' Test mode fills all nine multi-draw boxes and both power-play boxes, including
                ' the mutually exclusive YES and NO pair.
                If gEnablePrinterTest = True Then
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw2)
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw3)
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw4)
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw5)
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw6)
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw7)
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw8)
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw9)
                    ev.Graphics.FillRectangle(myBrush, TN_MultiDraw10)

                    ev.Graphics.FillRectangle(myBrush, TN_RecPowerPlay_YES)
                    ev.Graphics.FillRectangle(myBrush, TN_RecPowerPlay_NO)

                    ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
                Else
                    'Goes to a common routine where the slip number is printed on the play slip
                    Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                    Select Case intMultiPlay
                        Case 2
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw2)
                        Case 3
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw3)
                        Case 4
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw4)
                        Case 5
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw5)
                        Case 6
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw6)
                        Case 7
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw7)
                        Case 8
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw8)
                        Case 9
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw9)
                        Case 10
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw10)
                    End Select
                End If

                'Checks the play slip to see if the player wants to include the powerplay number to the slip
                If chkPowerPlay.Checked Then
                    ' Exactly one of the two boxes is filled here. In test mode this fills one of
                    ' them a second time.
                    ev.Graphics.FillRectangle(myBrush, TN_RecPowerPlay_YES)
                Else
                    ev.Graphics.FillRectangle(myBrush, TN_RecPowerPlay_NO)
                End If

            Case Else
                'This Checks see if there are more pages to print.
                'It does not print a number on a blank screen.
                If NumberOfRounds = 5 Then
                    ' Requests another PrintPage event, because numbers remain to be printed.
                    ev.HasMorePages = True

                    'code to print the numbers

                    Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                    Select Case intMultiPlay
                        Case 2
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw2)
                        Case 3
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw3)
                        Case 4
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw4)
                        Case 5
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw5)
                        Case 6
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw6)
                        Case 7
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw7)
                        Case 8
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw8)
                        Case 9
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw9)
                        Case 10
                            ev.Graphics.FillRectangle(myBrush, TN_MultiDraw10)
                    End Select
                    'Checks the play slip to see if the player wants to include the powerplay number to the slip
                    If chkPowerPlay.Checked Then
                        ev.Graphics.FillRectangle(myBrush, TN_RecPowerPlay_YES)
                    Else
                        ev.Graphics.FillRectangle(myBrush, TN_RecPowerPlay_NO)
                    End If
                Else
                    ' Intermediate page without marks: only the slip number is printed, and the
                    ' job continues.
                    ev.HasMorePages = True
                    Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                End If

        End Select
    End Sub

#End Region

#Region "Print Powerball Virginia"

    Function PrintPowerball_VI()
    End Function


    ''' <summary>
    ''' Follows the same flow as PrintPowerball_TN (layout, reset, collect numbers, dialog, print,
    ''' enable reprint), but with the VT box positions and the VT page handler.
    ''' </summary>
    Function PrintPowerball_VT()

        intNumberOfPlaySlips = 1
        ' Boxes 2 to 5 sit on a row at y 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, with base
        ' x values 146.5, 166, 185.5 and 205. VT_MultiDraw2 is the only box without an H_Space term.
        VT_MultiDraw2 = New Rectangle(146.5 + gMultiPlay_H_Align, 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        VT_MultiDraw3 = New Rectangle(146 + 20 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        VT_MultiDraw4 = New Rectangle(146 + 39.5 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        VT_MultiDraw5 = New Rectangle(146 + 59 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' Boxes 6 and up sit on a second row at y 643.5 + gMultiPlay_V_Align. Their base x values
        ' repeat the first row's (146.5, 166, 185.5, 205, then 224.5), and the index term
        ' continues from 4.
        VT_MultiDraw6 = New Rectangle(146.5 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 643.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        VT_MultiDraw7 = New Rectangle(146 + 20 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 643.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        VT_MultiDraw8 = New Rectangle(146 + 39.5 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 643.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        VT_MultiDraw9 = New Rectangle(146 + 59 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align, 643.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        VT_MultiDraw10 = New Rectangle(146 + 78.5 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align, 643.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' For the 15 box the base x works out to 263.5 and the index multiplier is 7. For the 20
        ' box below, the base x is 282.5 and the multiplier is 8.
        VT_MultiDraw15 = New Rectangle(146 + 117.5 + gMultiPlay_H_Space * 9 + gMultiPlay_H_Align, 643.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        VT_MultiDraw20 = New Rectangle(146 + 136.5 + gMultiPlay_H_Space * 10 + gMultiPlay_H_Align, 643.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' The base position works out to x 107 and y 658, shifted by the same gPP adjustments the
        ' TN power-play boxes use.
        VT_RecPowerPlay = New Rectangle(2 + 105 + gPP_H_Adjustment, 419 + 239 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        Windows.Forms.Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        ' As in the TN routine, this reset makes the page handler start at the first number on
        ' every new job.
        AdvanceThruArray = 0

        Dim previewDialog As New PrintPreviewDialog 'Graphical view of the document
        Dim m As New Drawing.Printing.PrintDocument
        Dim NewMargin As New Drawing.Printing.Margins(100, 100, 100, 100)
        m.DefaultPageSettings.Margins = NewMargin
        m.DefaultPageSettings.Landscape = False   'True for horizontal, False for vertial

        Call ShowBusyCursor()

        Dim strSelectedNumbers As String

        Call MakeArrayOfAllCheckedNumbers(strSelectedNumbers)

        ' Printing and the cursor restore happen only when NoKeepersAreCheck returns False.
        If NoKeepersAreCheck(strSelectedNumbers) = False Then
            Try   'Printing the document
                ' Attached to a new PrintDocument each call, so only the VT page handler runs for
                ' this job.
                AddHandler m.PrintPage, AddressOf PrintDocumentPowerball_VT_PrintPage
                PrintDialog1.Document = m
                If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m.Print()   'Print the document
                    ' Reached only after a successful Print, so the reprint data reflects the
                    ' numbers just printed.
                    Call MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If
            Catch ex As Exception   'Displays an error messagebox if something is wrong
                MessageBox.Show("An error occurred while printing..." + vbCrLf + _
                  "Check that the printer is on, and has play slips loaded in it." + vbCrLf + vbCrLf + _
                  "Problem: " + ex.ToString, "The Lottery Picker 2007")
            End Try

            Call ShowDefaultCursor()
        End If

    End Function

#End Region

End Class
