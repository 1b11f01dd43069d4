Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders one page of a VT run, and is called again for as long as it leaves HasMorePages set
    ''' to True.
    ''' </summary>
    Private Sub PrintDocumentPowerball_VT_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        ' Runs first on every page, before the last-page test, so whatever it draws appears on
        ' test-pattern pages too.
        Common_PB_PrintingRoutine(ev)
        ' Read again on each page, so every page of a run is marked with the multi-play value
        ' current at that moment.
        Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()
        ' Neither value is changed in this handler, so pages keep coming while AdvanceThruArray
        ' stays below ArrayCount.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False
            ' In the test pattern every VT box is filled at once, so a single sheet shows whether
            ' the tuned positions line up with the slip.
            If gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw9)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw15)
                ev.Graphics.FillRectangle(myBrush, VT_MultiDraw20)
                ev.Graphics.FillRectangle(myBrush, VT_RecPowerPlay)
                ' The sample text uses the same font, brush and position as the real slip number,
                ' so alignment settings can be checked without using up a slip number.
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                Select Case intMultiPlay
                    ' Case 1 marks nothing, and neither does any value not listed here: for
                    ' example, 12 matches no case and leaves every multi-draw box blank.
                    Case 1
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw10)
                    Case 15
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw15)
                    Case 20
                        ev.Graphics.FillRectangle(myBrush, VT_MultiDraw20)
                End Select
            End If
            ' Applies in both branches above, so a real last page gets the power-play box whenever
            ' the checkbox is ticked.
            If chkPowerPlay.Checked = True Then ev.Graphics.FillRectangle(myBrush, VT_RecPowerPlay)
        ElseIf NumberOfRounds = 5 Then
            ' Pages before the last reach this branch only when NumberOfRounds is 5, and each one
            ' gets the same slip number, multi-draw and power-play marks as the final page.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            Select Case intMultiPlay
                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw8)
                Case 9
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw9)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw10)
                Case 15
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw15)
                Case 20
                    ev.Graphics.FillRectangle(myBrush, VT_MultiDraw20)
            End Select
            If chkPowerPlay.Checked = True Then ev.Graphics.FillRectangle(myBrush, VT_RecPowerPlay)
        Else
            ' For any other NumberOfRounds, a page before the last gets only its slip number. For
            ' example, with ArrayCount 3 and NumberOfRounds 4, the boxes are marked on the final
            ' page alone.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If

    End Sub




    ''' <summary>
    ''' Builds the WI box positions, resets the run state, gathers the checked selections, and
    ''' prints them through the printer dialog, with PrintDocumentPowerball_WI_PrintPage drawing
    ''' each page.
    ''' </summary>
    Public Function PrintPowerball_WI()

        ' Starts the run's slip count at 1.
        intNumberOfPlaySlips = 1
        ' Every multi-draw box shares one row at 784 + gMultiPlay_V_Space + gMultiPlay_V_Align.
        ' Box k sits at x = 285 - 25k + gMultiPlay_H_Space*k + gMultiPlay_H_Align. For example,
        ' with gMultiPlay_H_Space 60 and no alignment, the boxes fall at x 285, 320, 355, and so
        ' on.
        WI_MultiDraw2 = New Rectangle(285 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WI_MultiDraw3 = New Rectangle(260 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WI_MultiDraw4 = New Rectangle(235 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WI_MultiDraw5 = New Rectangle(210 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WI_MultiDraw6 = New Rectangle(185 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WI_MultiDraw7 = New Rectangle(160 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WI_MultiDraw8 = New Rectangle(135 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' The power-play box takes only its own gPP adjustments, so tuning the multi-play row
        ' never moves it.
        WI_RecPowerPlay = New Rectangle(35 + gPP_H_Adjustment, 784 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        ' Lets queued window messages be handled before the busy work begins.
        System.Windows.Forms.Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()

        ' Restarts the page loop at the first selection. Without this, a second run would start at
        ' the end and print a single final page.
        AdvanceThruArray = 0
        Dim PrintPreviewDialogPowerball_WI = New PrintPreviewDialog
        Dim PrintDocumentPowerball_WI = New PrintDocument

        ' Margins are in hundredths of an inch, giving one inch on every side.
        Dim marginVariable As New Margins(100, 100, 100, 100)
        PrintDocumentPowerball_WI.DefaultPageSettings.Margins = marginVariable
        PrintDocumentPowerball_WI.DefaultPageSettings.Landscape = False
        ShowBusyCursor()
        Dim WhichSelectionsToPrint As String
        MakeArrayOfAllCheckedNumbers(WhichSelectionsToPrint)
        ' Nothing goes to the printer unless at least one selection is checked.
        If NoKeepersAreCheck(WhichSelectionsToPrint) = False Then
            Try
                ' The handler is attached to a document built in this call, so each run gets
                ' exactly one PrintPage subscription.
                AddHandler PrintDocumentPowerball_WI.PrintPage, AddressOf PrintDocumentPowerball_WI_PrintPage
                PrintDialog1.Document = PrintDocumentPowerball_WI

                ' Print runs only on OK. Cancelling skips both printing and the reprint step.
                If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    PrintDocumentPowerball_WI.Print()
                    ' Runs only after Print has returned without an exception, so the reprint copy
                    ' reflects a run that was sent to the printer.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If
            Catch ex As Exception
                ' Any failure during setup or printing lands here, and the full exception text is
                ' shown to the user.
                MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")
            End Try
            ' Runs whether printing succeeded, failed or was cancelled.
            ShowDefaultCursor()
        End If
    End Function

    ''' <summary>
    ''' Same page logic as the VT handler, but only WI boxes 2 through 8 exist, so any other
    ''' multi-play value leaves the row blank.
    ''' </summary>
    Private Sub PrintDocumentPowerball_WI_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        ' Runs on every page ahead of the last-page test.
        Common_PB_PrintingRoutine(ev)
        Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False
            ' Fills all seven WI multi-draw boxes and the power-play box, then draws the sample
            ' slip number.
            If gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, WI_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, WI_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, WI_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, WI_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, WI_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, WI_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, WI_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, WI_RecPowerPlay)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                ' A value such as 10 or 15 has no WI box and falls through without a mark.
                Select Case intMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, WI_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, WI_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, WI_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, WI_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, WI_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, WI_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, WI_MultiDraw8)
                End Select
            End If
            If chkPowerPlay.Checked = True Then ev.Graphics.FillRectangle(myBrush, WI_RecPowerPlay)
        ElseIf NumberOfRounds = 5 Then
            ' Non-final pages are marked in full only when NumberOfRounds is 5.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            Select Case intMultiPlay
                Case 2
                    ev.Graphics.FillRectangle(myBrush, WI_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, WI_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, WI_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, WI_MultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, WI_MultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, WI_MultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, WI_MultiDraw8)
            End Select
            If chkPowerPlay.Checked = True Then ev.Graphics.FillRectangle(myBrush, WI_RecPowerPlay)
        Else
            ' Otherwise non-final pages carry just their slip number.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If
    End Sub


    ''' <summary>
    ''' Same flow as PrintPowerball_WI, but with the WV box layout and
    ''' PrintDocumentPowerball_WV_PrintPage as the page handler.
    ''' </summary>
    Public Function PrintPowerball_WV()

        intNumberOfPlaySlips = 1
        ' On WV the offsets grow by 25 per box, so box k sits at x = 135 + 25k +
        ' gMultiPlay_H_Space*k + gMultiPlay_H_Align. For example, with gMultiPlay_H_Space 60, the
        ' boxes fall at x 135, 220, 305, and so on.
        WV_MultiDraw2 = New Rectangle(135 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WV_MultiDraw4 = New Rectangle(160 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WV_MultiDraw8 = New Rectangle(185 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WV_MultiDraw10 = New Rectangle(210 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WV_MultiDraw12 = New Rectangle(235 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        WV_MultiDraw24 = New Rectangle(260 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Positioned the same way as the WI power-play box, from gPP adjustments alone.
        WV_RecPowerPlay = New Rectangle(35 + gPP_H_Adjustment, 784 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
        System.Windows.Forms.Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()

        ' Resets the selection position so the page loop starts at the beginning.
        AdvanceThruArray = 0

        Dim PrintPreviewDialogPowerball_WV = New PrintPreviewDialog

        Dim PrintDocumentPowerball_WV = New PrintDocument

        Dim marginVariable As New Margins(100, 100, 100, 100)
        PrintDocumentPowerball_WV.DefaultPageSettings.Margins = marginVariable
        PrintDocumentPowerball_WV.DefaultPageSettings.Landscape = False

        ShowBusyCursor()
        Dim WhichSelectionsToPrint As String
        MakeArrayOfAllCheckedNumbers(WhichSelectionsToPrint)
        ' Without a checked selection, no dialog appears and nothing prints.
        If NoKeepersAreCheck(WhichSelectionsToPrint) = False Then
            Try

                AddHandler PrintDocumentPowerball_WV.PrintPage, AddressOf PrintDocumentPowerball_WV_PrintPage
                PrintDialog1.Document = PrintDocumentPowerball_WV

                If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    PrintDocumentPowerball_WV.Print()
                    ' Reached only when the user chose OK and Print returned normally.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If
            Catch ex As Exception
                MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")
            End Try
            ShowDefaultCursor()
        End If
    End Function

    ''' <summary>
    ''' Renders one page of a WV run, using the same last-page and NumberOfRounds rules as the other
    ''' handlers.
    ''' </summary>
    Private Sub PrintDocumentPowerball_WV_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Common_PB_PrintingRoutine(ev)
        Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()
        ' The test pattern, the selected multi-draw box and the power-play box all go on the page
        ' where AdvanceThruArray has reached ArrayCount.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False
            If gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, WV_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, WV_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, WV_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, WV_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, WV_MultiDraw12)
                ev.Graphics.FillRectangle(myBrush, WV_MultiDraw24)
                ev.Graphics.FillRectangle(myBrush, WV_RecPowerPlay)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                ' Only the values 2, 4, 8, 10, 12 and 24 have WV boxes; a value such as 3 prints
                ' no multi-draw mark.
                Select Case intMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, WV_MultiDraw2)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, WV_MultiDraw4)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, WV_MultiDraw8)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, WV_MultiDraw10)
                    Case 12
                        ev.Graphics.FillRectangle(myBrush, WV_MultiDraw12)
                    Case 24
                        ev.Graphics.FillRectangle(myBrush, WV_MultiDraw24)
                End Select
            End If
            If chkPowerPlay.Checked = True Then ev.Graphics.FillRectangle(myBrush, WV_RecPowerPlay)
        ElseIf NumberOfRounds = 5 Then
            ' When NumberOfRounds is 5, every page before the last gets the same marks as the
            ' final page.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            Select Case intMultiPlay
                Case 2
                    ev.Graphics.FillRectangle(myBrush, WV_MultiDraw2)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, WV_MultiDraw4)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, WV_MultiDraw8)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, WV_MultiDraw10)
                Case 12
                    ev.Graphics.FillRectangle(myBrush, WV_MultiDraw12)
                Case 24
                    ev.Graphics.FillRectangle(myBrush, WV_MultiDraw24)
            End Select
            If chkPowerPlay.Checked = True Then ev.Graphics.FillRectangle(myBrush, WV_RecPowerPlay)
        Else
            ' For other NumberOfRounds values, pages before the last receive only the slip number.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If
    End Sub

End Class
