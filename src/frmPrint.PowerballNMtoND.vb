Option Strict Off
Option Explicit On

Partial Public Class frmPrint
	Inherits System.Windows.Forms.Form

    'needed for Design Mode

    ''' <summary>
    ''' Runs once per page and chooses one of three paths: the last page (AdvanceThruArray &gt;=
    ''' ArrayCount) stops the job and gets the test marks or the real marks; any other page with
    ''' NumberOfRounds = 5 continues and gets the real marks; every other page continues with only
    ''' the slip number.
    ''' </summary>
    Private Sub PrintDocumentPowerball_NM_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '----Powerball MONEY MAKER
        '
        Common_PB_PrintingRoutine(ev)

        ' Read once per page; a value that matches no Case below leaves the multi-draw row blank.
        Dim NumberOfMultiDraws As Integer = WhichMultiPlayIsSelected()

        ' This test runs only after Common_PB_PrintingRoutine has finished for this page, so any
        ' change that routine makes to these counters already counts here.
        If AdvanceThruArray >= ArrayCount Then
            'stop printing - last slip
            ev.HasMorePages = False

            ' The test path fills all seven boxes and draws "123" in place of the real slip
            ' number, so no real slip number is printed on a test page.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, NM_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, NM_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, NM_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, NM_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, NM_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, NM_RecPowerPlay_YES)
                ev.Graphics.FillRectangle(myBrush, NM_RecPowerPlay_NO)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else


                'enter number in large box at bottom of page
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                ' Case 1 is left empty because a single draw needs no box; values 6 through 9 have
                ' no box on this slip, so they also leave the row blank. For example, a value of 3
                ' fills only NM_MultiDraw3.
                Select Case NumberOfMultiDraws
                    Case 1
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, NM_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, NM_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, NM_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, NM_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, NM_MultiDraw10)
                End Select
            End If
            ' This block sits outside the test branch, so it also runs in test mode, where it
            ' refills one of the two PowerPlay boxes that were just filled; on a real last page
            ' exactly one of YES or NO is always marked.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NM_RecPowerPlay_YES)
            Else
                ev.Graphics.FillRectangle(myBrush, NM_RecPowerPlay_NO)
            End If
        ElseIf NumberOfRounds = 5 Then
            'continue printing
            ev.HasMorePages = True
            'enter number in large box at bottom of page
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            ' Same mapping as on the last page: 1 and any value without a box draw nothing, and 2,
            ' 3, 4, 5 or 10 fill the matching box.
            Select Case NumberOfMultiDraws
                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, NM_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, NM_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, NM_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, NM_MultiDraw5)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, NM_MultiDraw10)
            End Select

            ' As on the last page, a marked NM page always gets exactly one of the YES or NO
            ' boxes.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NM_RecPowerPlay_YES)
            Else
                ev.Graphics.FillRectangle(myBrush, NM_RecPowerPlay_NO)
            End If

        Else
            'continue printing
            ev.HasMorePages = True
            'enter number in large box at bottom of page
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If
    End Sub

    ''' <summary>
    ''' Builds the NC box positions from fixed base coordinates plus the user's calibration offsets,
    ''' then gathers the checked numbers, asks for a printer and prints; after a print the selection
    ''' is saved for reprinting. No value is ever assigned to the result.
    ''' </summary>
    Public Function PrintPowerball_NC()
        ' Set before the numbers are gathered and the dialog is shown.
        intNumberOfPlaySlips = 1
        '---Powerball NORMAL SLIPS
        '
        NC_MultiDraw2 = New System.Drawing.Rectangle(181.2 + gMultiPlay_H_Align, 780.3 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' All NC multi-draw boxes share one row at y = 780.3 + gMultiPlay_V_Space +
        ' gMultiPlay_V_Align; x starts 18 units further right per box, plus gMultiPlay_H_Space
        ' times the box index. Rectangle takes Integer values, so with Option Strict Off each
        ' Double is rounded: with H_Space 2 and H_Align 0 this box is at 199.2 + 2 = 201.2, which
        ' becomes 201.
        NC_MultiDraw4 = New System.Drawing.Rectangle(199.2 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 780.3 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NC_MultiDraw6 = New System.Drawing.Rectangle(217.2 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 780.3 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NC_MultiDraw8 = New System.Drawing.Rectangle(235.2 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 780.3 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NC_MultiDraw10 = New System.Drawing.Rectangle(253.2 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 780.3 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NC_MultiDraw26 = New System.Drawing.Rectangle(271.2 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 780.3 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NC_MultiDraw52 = New System.Drawing.Rectangle(289.2 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 780.3 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' The PowerPlay box uses its own gPP offsets, so it can be moved without shifting the
        ' multi-draw row; with zero offsets its x of 0.7 rounds to 1.
        NC_RecPowerPlay_YES = New System.Drawing.Rectangle(0.7 + gPP_H_Adjustment, 762.5 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        ' Lets pending window messages, such as repaints, run before the blocking work below
        ' starts.
        System.Windows.Forms.Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        ' If this kept a previous job's value at or beyond ArrayCount, the first page of the new
        ' job would be treated as the last one.
        AdvanceThruArray = 0
        Dim pd As System.Windows.Forms.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Dim document As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument
        ' Margins are in hundredths of an inch, so this is one inch on each side. PrintPage
        ' graphics start at the page corner unless OriginAtMargins is set, so the box coordinates
        ' are not shifted by these margins.
        Dim margins As System.Drawing.Printing.Margins = New System.Drawing.Printing.Margins(100, 100, 100, 100)
        Dim theWeek As String

        document.DefaultPageSettings.Margins = margins
        ' Portrait, which the fixed box coordinates are measured for.
        document.DefaultPageSettings.Landscape = False


        'make sure there is at least one ball checked before printing
        Call ShowBusyCursor()
        ' theWeek is passed to both this call and the check below, so the same value drives
        ' gathering and checking.
        Call MakeArrayOfAllCheckedNumbers(theWeek)
        ' When this returns True the function returns here, before the handler is attached or any
        ' dialog is shown, so nothing is printed.
        If NoKeepersAreCheck(theWeek) = True Then
            Exit Function

        Else
            Try
                ' The handler is attached to a PrintDocument created for this call only, so
                ' handlers never pile up across jobs.
                AddHandler document.PrintPage, AddressOf PrintDocumentPowerball_NC_PrintPage
                PrintDialog1.Document = document
                ' Only OK prints. Print raises the PrintPage events on this thread and returns
                ' after the last page, so the reprint list is built from a finished job. Cancel
                ' leaves the reprint state untouched.
                If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    document.Print()
                    Call MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch ex As System.Exception

                ' Any exception from the dialog, the page handler or building the reprint list
                ' ends up here, and its full text is shown to the user.
                MessageBox.Show("An error occurred while printing..." &
                        vbCrLf & "Check that the printer is on, and has play slips loaded in it." _
                        & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")

            End Try
            ' Reached after both a successful print and a caught error.
            Call ShowDefaultCursor()
        End If

    End Function

    ''' <summary>
    ''' Uses the same three-page paths as the NM handler. The NC slip has multi-draw boxes for 2, 4,
    ''' 6, 8, 10, 26 and 52 and only a YES PowerPlay box, so that box is filled only when
    ''' chkPowerPlay is checked.
    ''' </summary>
    Private Sub PrintDocumentPowerball_NC_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '----Powerball NORMAL SLIPS
        '
        Common_PB_PrintingRoutine(ev)
        ' Any value outside the listed Cases, including 1, draws no multi-draw box.
        Dim NumberOfMultiDraws As Integer = WhichMultiPlayIsSelected()

        ' Last page: the job stops after this page whether or not it is a test page.
        If AdvanceThruArray >= ArrayCount Then
            'stop printing - last slip
            ev.HasMorePages = False

            ' Fills all seven multi-draw boxes and the PowerPlay box, with "123" standing in for
            ' the slip number.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, NC_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, NC_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, NC_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, NC_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, NC_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, NC_MultiDraw26)
                ev.Graphics.FillRectangle(myBrush, NC_MultiDraw52)
                ev.Graphics.FillRectangle(myBrush, NC_RecPowerPlay_YES)

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                'enter number in large box at bottom of page
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


                'enter the check if playing it more than once(MR or PP), back to back, in center column
                Select Case NumberOfMultiDraws
                    ' Exactly one box is filled for a matching value; for example, 26 fills only
                    ' NC_MultiDraw26.
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, NC_MultiDraw2)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, NC_MultiDraw4)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, NC_MultiDraw6)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, NC_MultiDraw8)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, NC_MultiDraw10)
                    Case 26
                        ev.Graphics.FillRectangle(myBrush, NC_MultiDraw26)
                    Case 52
                        ev.Graphics.FillRectangle(myBrush, NC_MultiDraw52)
                End Select
            End If

            ' Runs in test mode too, where it fills the already-filled PowerPlay box a second
            ' time.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NC_RecPowerPlay_YES)
            End If

        ElseIf NumberOfRounds = 5 Then
            'continue printing
            ev.HasMorePages = True
            'enter number in large box at bottom of page
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            ' On full pages that are not the last, the marks match the last page's real marks.
            Select Case NumberOfMultiDraws
                Case 2
                    ev.Graphics.FillRectangle(myBrush, NC_MultiDraw2)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, NC_MultiDraw4)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, NC_MultiDraw6)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, NC_MultiDraw8)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, NC_MultiDraw10)
                Case 26
                    ev.Graphics.FillRectangle(myBrush, NC_MultiDraw26)
                Case 52
                    ev.Graphics.FillRectangle(myBrush, NC_MultiDraw52)
            End Select

            ' An unchecked box leaves PowerPlay blank, since this slip has no NO box.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NC_RecPowerPlay_YES)
            End If

        Else
            'continue printing
            ev.HasMorePages = True
            'enter number in large box at bottom of page
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If
    End Sub

    ''' <summary>
    ''' Does the same as PrintPowerball_NC for the ND slip: it builds the boxes, gathers and checks
    ''' the numbers, then prints through PrintDocumentPowerball_ND_PrintPage.
    ''' </summary>
    Public Function PrintPowerball_ND()
        intNumberOfPlaySlips = 1
        '---Powerball NORMAL SLIPS - THINNER FONT
        '
        NDMultiDraw2 = New System.Drawing.Rectangle(146.5 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Base x values step by 19.5 up to the 8 box; the 9 box is only 19 past it.
        NDMultiDraw3 = New System.Drawing.Rectangle(166 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NDMultiDraw4 = New System.Drawing.Rectangle(185.5 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NDMultiDraw5 = New System.Drawing.Rectangle(205 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NDMultiDraw6 = New System.Drawing.Rectangle(224.5 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NDMultiDraw7 = New System.Drawing.Rectangle(244 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NDMultiDraw8 = New System.Drawing.Rectangle(263.5 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NDMultiDraw9 = New System.Drawing.Rectangle(282.5 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' The single PowerPlay box, placed with the gPP offsets only.
        NDRecPowerPlay = New System.Drawing.Rectangle(107 + gPP_H_Adjustment, 659 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        System.Windows.Forms.Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        ' Reset so the last-page test starts from the first entry.
        AdvanceThruArray = 0
        Dim pd As System.Windows.Forms.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Dim document As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument
        Dim margins As System.Drawing.Printing.Margins = New System.Drawing.Printing.Margins(100, 100, 100, 100)
        Dim theWeek As String

        document.DefaultPageSettings.Margins = margins
        document.DefaultPageSettings.Landscape = False

        'make sure there is at least one ball checked before printing
        Call ShowBusyCursor()
        Call MakeArrayOfAllCheckedNumbers(theWeek)
        ' Returns before any dialog when this check is True, so nothing is printed.
        If NoKeepersAreCheck(theWeek) = True Then
            Exit Function

        Else
            Try
                ' Attached to this call's own PrintDocument.
                AddHandler document.PrintPage, AddressOf PrintDocumentPowerball_ND_PrintPage
                PrintDialog1.Document = document
                ' Pages print on this thread before the reprint list is built; Cancel skips both.
                If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    document.Print()
                    Call MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If
            Catch ex As System.Exception
                ' Shows the full exception text for any failure while printing.
                MessageBox.Show("An error occurred while printing..." &
                        vbCrLf & "Check that the printer is on, and has play slips loaded in it." _
                        & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")

            End Try
            Call ShowDefaultCursor()
        End If

    End Function

    ''' <summary>
    ''' Same three-page paths as the NC handler, with ND boxes for multi-draw values 2 through 9 and
    ''' a PowerPlay box filled only when checked.
    ''' </summary>
    Private Sub PrintDocumentPowerball_ND_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Common_PB_PrintingRoutine(ev)
        ' Values outside 2 to 9 leave the row blank.
        Dim NumberOfMultiDraws As Integer = WhichMultiPlayIsSelected()

        ' The last page sets HasMorePages to False, which ends the job.
        If AdvanceThruArray >= ArrayCount Then
            'stop printing - last slip
            ev.HasMorePages = False

            ' Marks all eight multi-draw boxes and the PowerPlay box and prints "123" in place of
            ' the slip number.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, NDMultiDraw2)
                ev.Graphics.FillRectangle(myBrush, NDMultiDraw3)
                ev.Graphics.FillRectangle(myBrush, NDMultiDraw4)
                ev.Graphics.FillRectangle(myBrush, NDMultiDraw5)
                ev.Graphics.FillRectangle(myBrush, NDMultiDraw6)
                ev.Graphics.FillRectangle(myBrush, NDMultiDraw7)
                ev.Graphics.FillRectangle(myBrush, NDMultiDraw8)
                ev.Graphics.FillRectangle(myBrush, NDMultiDraw9)
                ev.Graphics.FillRectangle(myBrush, NDRecPowerPlay)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)

            Else
                'enter number in large box at bottom of page
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Case 1 is empty because a single draw has no box; for example, 7 fills only
                ' NDMultiDraw7.
                Select Case NumberOfMultiDraws
                    Case 1
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, NDMultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, NDMultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, NDMultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, NDMultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, NDMultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, NDMultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, NDMultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, NDMultiDraw9)
                End Select
            End If

            ' Also runs in test mode, where it refills the PowerPlay box.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NDRecPowerPlay)
            End If

        ElseIf NumberOfRounds = 5 Then
            'continue printing
            ev.HasMorePages = True
            'enter number in large box at bottom of page
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            ' Full page that is not the last: it gets the same multi-draw mapping as the last
            ' page.
            Select Case NumberOfMultiDraws
                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, NDMultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, NDMultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, NDMultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, NDMultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, NDMultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, NDMultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, NDMultiDraw8)
                Case 9
                    ev.Graphics.FillRectangle(myBrush, NDMultiDraw9)
            End Select


            ' Filled only when checked; this slip has no NO box.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NDRecPowerPlay)
            End If

        Else
            'continue printing
            ev.HasMorePages = True
            'enter number in large box at bottom of page
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If
    End Sub

End Class
