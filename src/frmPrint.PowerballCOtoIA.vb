Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the CO box rectangles from the calibration offsets and resets the job state. It then
    ''' collects the checked numbers and stops early when NoKeepersAreCheck says there is nothing to
    ''' print. Otherwise it prints through the dialog and records the numbers for reprinting.
    ''' </summary>
    Public Function PrintPowerball_CO()
        '**********************************************
        'PowerBall CO
        '**********************************************
        intNumberOfPlaySlips = 1
        ' The slip position is fixed and the user's Power Play offsets shift it; with both offsets
        ' at 0 the box sits at (107, 659), and an H offset of 3 moves it to (110, 659).
        CORecPowerPlay = New Rectangle(107 + gPP_H_Adjustment, 659 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
        ' The advance play box follows the multi-play calibration (H align, V space and V align)
        ' rather than the Power Play offsets, so it moves with the multi-draw adjustments.
        COAdvancePlay = New Rectangle(255 + gMultiPlay_H_Align, 641 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' Lets the form finish pending paints and clicks before the cursor change and the blocking
        ' print call.
        Application.DoEvents()
        ' This comes before the cursor reset below so the cursor is always 0 however the reset
        ' routine leaves state; otherwise a stale value at or above ArrayCount would make the
        ' first page the last.
        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0             'needed for NON-REPRINT printing

        Dim ppd As New PrintPreviewDialog
        Dim pd As New Printing.PrintDocument
        Dim LookForCheckedNumbers As String

        Dim myMarginSettings As Margins
        ' With OriginAtMargins left False, the page Graphics origin stays at the printable area,
        ' so these 100-unit margins do not shift the absolute box coordinates used by the handler.
        myMarginSettings = New Margins(100, 100, 100, 100)
        pd.DefaultPageSettings.Margins = myMarginSettings
        ' All slip coordinates assume portrait; landscape would rotate the page and misplace every
        ' mark.
        pd.DefaultPageSettings.Landscape = False

        ' Paired with ShowDefaultCursor at the end of the routine, after the print and any error
        ' message.
        ShowBusyCursor()

        ' The string filled here is what NoKeepersAreCheck tests next, so the two calls must stay
        ' in this order.
        MakeArrayOfAllCheckedNumbers(LookForCheckedNumbers)

        'Branch: Don't bother printing if there are no numbers selected Or a play slip already Is made For them
        If NoKeepersAreCheck(LookForCheckedNumbers) Then Exit Function

        Try
            ' A fresh PrintDocument is made on each call, so the handler is attached exactly once
            ' per job and earlier jobs cannot fire it again.
            AddHandler pd.PrintPage, AddressOf PrintDocumentPowerball_CO_PrintPage


            PrintDialog1.Document = pd

            'print it...
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Print runs synchronously and raises PrintPage repeatedly until a handler sets
                ' HasMorePages to False; an exception thrown inside a handler surfaces here and
                ' reaches the Catch.
                pd.Print()

                ' Reached only when the dialog returned OK and Print came back without throwing,
                ' so a cancelled or failed job leaves the reprint data untouched.
                MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
            End If
        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace, so the user sees the full
            ' failure text, not just the message.
            MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")

        End Try

        ShowDefaultCursor()
    End Function

    ''' <summary>
    ''' Runs Common_PB_PrintingRoutine first, then sorts the page into one of three kinds. The last
    ''' page of the job ends the job and marks the boxes. The last round of a slip marks the boxes
    ''' and asks for another page. Any other page draws only the slip number.
    ''' </summary>
    Private Sub PrintDocumentPowerball_CO_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim TestNumberOfDraws As Integer

        Common_PB_PrintingRoutine(ev)

        TestNumberOfDraws = WhichMultiPlayIsSelected()

        '***************************************************
        '*************************** LAST SLIP of Selected Quantity
        '***************************
        If AdvanceThruArray >= ArrayCount Then
            ' In test mode both boxes are filled and "123" is stamped even when the checkboxes are
            ' clear; the real slip number is still drawn afterwards at the same point.
            If gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, CORecPowerPlay)
                ev.Graphics.FillRectangle(myBrush, COAdvancePlay)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)

            End If

            ' This ends the job after this page; Print returns once the handler finishes.
            ev.HasMorePages = False

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


            ' Refilling a box already filled by the test pattern with the same brush leaves it
            ' unchanged, so the two steps can overlap harmlessly.
            If chkPowerPlay.Checked Then
                ev.Graphics.FillRectangle(myBrush, CORecPowerPlay)
            End If

            If chkAdvancePlay.Checked Then
                ev.Graphics.FillRectangle(myBrush, COAdvancePlay)
            End If

        ElseIf NumberOfRounds = 5 Then
            '***************************************************
            '*************************** LAST ROUND for a given slip
            '***************************
            ev.HasMorePages = True

            ' The slip's last round gets the same box marks as the final page but keeps the job
            ' going, so each full slip carries its Power Play and advance play marks.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            If gEnablePrinterTest Then
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            End If

            If chkAdvancePlay.Checked Then
                ev.Graphics.FillRectangle(myBrush, COAdvancePlay)
            End If

            If chkPowerPlay.Checked Then
                ev.Graphics.FillRectangle(myBrush, CORecPowerPlay)
            End If
        Else
            '***************************************************
            '*************************** NORMAL YET SLIP
            '***************************
            ev.HasMorePages = True

            ' Pages inside a slip carry only the slip number; the boxes are marked on the round-5
            ' or final page.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

        End If

    End Sub

    ''' <summary>
    ''' Sets up the CT layout: six multi-draw boxes plus Power Play and Advanced Action boxes. It
    ''' then follows the same gather, check, print and remember-for-reprint sequence as the other
    ''' states, with its own page handler.
    ''' </summary>
    Public Function PrintPowerball_CT()

        '**********************************************
        'PowerBall CT
        '**********************************************
        intNumberOfPlaySlips = 1
        ' The six multi-draw boxes form two columns by three rows, 14.5 apart vertically: left
        ' x=115 holds 8, 4, 2 from top to bottom, and right x=134.5 plus one H space holds 26, 12,
        ' 10. Rectangle takes Integers, so VB rounds half to even; with zero offsets, 134.5
        ' becomes 134 and 738.5 becomes 738.
        CT_MultiDraw2 = New Rectangle(115 + gMultiPlay_H_Align, 752 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        CT_MultiDraw10 = New Rectangle(134.5 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 752 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        CT_MultiDraw4 = New Rectangle(115 + gMultiPlay_H_Space * 0 + gMultiPlay_H_Align, 738.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        CT_MultiDraw12 = New Rectangle(134.5 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 738.5 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        CT_MultiDraw8 = New Rectangle(115 + gMultiPlay_H_Space * 0 + gMultiPlay_H_Align, 724 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        CT_MultiDraw26 = New Rectangle(134.5 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 724 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Both the Power Play and Advanced Action boxes use the Power Play offsets, so they move
        ' together and separately from the multi-draw grid.
        CT_RecPowerPlay_YES = New Rectangle(193 + gPP_H_Adjustment, 752 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
        ' With a zero offset, 76.5 rounds half to even to 76.
        CT_AdvancedAction_YES = New Rectangle(76.5 + gPP_H_Adjustment, 752 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)


        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0             'needed for NON-REPRINT printing

        Dim ppd As New PrintPreviewDialog
        Dim pd As New Printing.PrintDocument
        Dim LookForCheckedNumbers As String

        Dim myMarginSettings As Margins
        myMarginSettings = New Margins(100, 100, 100, 100)
        pd.DefaultPageSettings.Margins = myMarginSettings
        pd.DefaultPageSettings.Landscape = False

        ShowBusyCursor()

        MakeArrayOfAllCheckedNumbers(LookForCheckedNumbers)

        'Branch: Don't bother printing if there are no numbers selected Or a play slip already Is made For them
        If NoKeepersAreCheck(LookForCheckedNumbers) Then Exit Function


        Try
            AddHandler pd.PrintPage, AddressOf PrintDocumentPowerball_CT_PrintPage

            PrintDialog1.Document = pd

            'print it...
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                pd.Print()

                MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")

        End Try

        ShowDefaultCursor()
    End Function

    ''' <summary>
    ''' In test mode the final page fills all eight CT boxes and stamps "123" in place of the real
    ''' slip number; otherwise it draws the number and fills the single multi-draw box matching
    ''' WhichMultiPlayIsSelected. Power Play and Advanced Action are then marked from their flags in
    ''' both cases.
    ''' </summary>
    Private Sub PrintDocumentPowerball_CT_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim TestNumberOfDraws As Integer

        Common_PB_PrintingRoutine(ev)

        TestNumberOfDraws = WhichMultiPlayIsSelected()
        '***************************************************
        '*************************** LAST SLIP of Selected Quantity
        '***************************
        If AdvanceThruArray >= ArrayCount Then

            'Set to End Job
            ev.HasMorePages = False           'not necessary, but make sure print job ends!

            If gEnablePrinterTest Then

                ev.Graphics.FillRectangle(myBrush, CT_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, CT_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, CT_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, CT_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, CT_MultiDraw12)
                ev.Graphics.FillRectangle(myBrush, CT_MultiDraw26)
                ev.Graphics.FillRectangle(myBrush, CT_RecPowerPlay_YES)
                ev.Graphics.FillRectangle(myBrush, CT_AdvancedAction_YES)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                'print MultiDraw Box
                Select Case TestNumberOfDraws
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, CT_MultiDraw2)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, CT_MultiDraw4)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, CT_MultiDraw8)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, CT_MultiDraw10)
                    Case 12
                        ev.Graphics.FillRectangle(myBrush, CT_MultiDraw12)
                    Case 26
                        ev.Graphics.FillRectangle(myBrush, CT_MultiDraw26)
                End Select
            End If

            'print Power Play box, if needed
            If chkPowerPlay.Checked Then
                ev.Graphics.FillRectangle(myBrush, CT_RecPowerPlay_YES)
            End If

            ' This box follows booPlayAdvancedAction, not chkAdvancePlay, so whatever sets that
            ' flag decides the mark.
            If booPlayAdvancedAction Then
                ev.Graphics.FillRectangle(myBrush, CT_AdvancedAction_YES)
            End If

        ElseIf NumberOfRounds = 5 Then
            '***************************************************
            '*************************** LAST ROUND for a given slip
            '***************************
            ev.HasMorePages = True

            ' The round-5 page repeats the final page's box logic without the test pattern, so
            ' every completed slip gets its multi-draw and option marks.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            'print Multi-Draw box
            Select Case TestNumberOfDraws
                Case 2
                    ev.Graphics.FillRectangle(myBrush, CT_MultiDraw2)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, CT_MultiDraw4)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, CT_MultiDraw8)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, CT_MultiDraw10)
                Case 12
                    ev.Graphics.FillRectangle(myBrush, CT_MultiDraw12)
                Case 26
                    ev.Graphics.FillRectangle(myBrush, CT_MultiDraw26)
            End Select


            'print Power Play box, if needed
            If chkPowerPlay.Checked Then
                ev.Graphics.FillRectangle(myBrush, CT_RecPowerPlay_YES)
            End If
            If booPlayAdvancedAction Then
                ev.Graphics.FillRectangle(myBrush, CT_AdvancedAction_YES)
            End If
        Else
            '***************************************************
            '*************************** NORMAL YET SLIP
            '***************************
            ev.HasMorePages = True

            ' Pages inside a slip get only the slip number.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

        End If


    End Sub


    ''' <summary>
    ''' The DC slip has paired YES and NO Power Play boxes, and its handler always fills exactly one
    ''' of them on a slip's round-5 or final page. Apart from the layout, the job setup is the same
    ''' as for the other states.
    ''' </summary>
    Public Function PrintPowerball_DC()
        '**********************************************
        'PowerBall DC
        '**********************************************
        intNumberOfPlaySlips = 1
        ' The YES and NO boxes share one row, 100 units apart; with zero offsets, 777.5 rounds
        ' half to even to 778.
        DC_RecPowerPlay_YES = New Rectangle(156 + gPP_H_Adjustment, 777.5 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
        DC_RecPowerPlay_NO = New Rectangle(56 + gPP_H_Adjustment, 777.5 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0             'needed for NON-REPRINT printing

        Dim ppd As New PrintPreviewDialog
        Dim pd As New Printing.PrintDocument
        Dim LookForCheckedNumbers As String

        Dim myMarginSettings As Margins
        myMarginSettings = New Margins(100, 100, 100, 100)
        pd.DefaultPageSettings.Margins = myMarginSettings
        pd.DefaultPageSettings.Landscape = False

        ShowBusyCursor()

        MakeArrayOfAllCheckedNumbers(LookForCheckedNumbers)

        'Branch: Don't bother printing if there are no numbers selected Or a play slip already Is made For them
        If NoKeepersAreCheck(LookForCheckedNumbers) Then Exit Function

        Try
            AddHandler pd.PrintPage, AddressOf PrintDocumentPowerball_DC_PrintPage


            PrintDialog1.Document = pd

            'print it...
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                pd.Print()

                MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")

        End Try

        ShowDefaultCursor()

    End Function

    ''' <summary>
    ''' Unlike CO and CT, a DC slip never leaves the Power Play question blank: an unchecked box
    ''' fills NO instead of nothing.
    ''' </summary>
    Private Sub PrintDocumentPowerball_DC_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim TestNumberOfDraws As Integer

        Common_PB_PrintingRoutine(ev)

        TestNumberOfDraws = WhichMultiPlayIsSelected()

        '***************************************************
        '*************************** LAST SLIP of Selected Quantity
        '***************************
        If AdvanceThruArray >= ArrayCount Then

            'Set to End Job
            ev.HasMorePages = False           'not necessary, but make sure print job ends!


            ' The test pattern fills both YES and NO together, which a real slip never shows, so
            ' both positions can be checked at once.
            If gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, DC_RecPowerPlay_YES)
                ev.Graphics.FillRectangle(myBrush, DC_RecPowerPlay_NO)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Every listed count, and any other, draws nothing here, so DC pages carry no
                ' multi-draw mark.
                Select Case TestNumberOfDraws
                    Case 1
                    Case 2
                    Case 3
                    Case 4
                    Case 5
                    Case 10
                    Case 11
                    Case 12
                    Case 13
                    Case 14
                    Case 15

                End Select
                'print Power Play box, if needed
                If chkPowerPlay.Checked Or gEnablePrinterTest Then
                    ev.Graphics.FillRectangle(myBrush, DC_RecPowerPlay_YES)
                Else
                    ev.Graphics.FillRectangle(myBrush, DC_RecPowerPlay_NO)
                End If

            End If

        ElseIf NumberOfRounds = 5 Then
            '***************************************************
            '*************************** LAST ROUND for a given slip
            '***************************
            ev.HasMorePages = True

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            Select Case TestNumberOfDraws
                Case 1
                Case 2
                Case 3
                Case 4
                Case 5

                Case 10
                Case 11
                Case 12
                Case 13
                Case 14
                Case 15

            End Select


            'print Power Play box, if needed
            If chkPowerPlay.Checked Or gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, DC_RecPowerPlay_YES)
            Else
                ev.Graphics.FillRectangle(myBrush, DC_RecPowerPlay_NO)
            End If

        Else
            '***************************************************
            '*************************** NORMAL YET SLIP
            '***************************
            ev.HasMorePages = True

            ' Pages inside a slip carry only the slip number.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

        End If


    End Sub

    ''' <summary>
    ''' Sets up DE's single Power Play box, which sits near the top of the slip (y=92) rather than
    ''' near the bottom like the others. It then runs the shared job sequence with the DE handler.
    ''' </summary>
    Public Function PrintPowerball_DE()

        '**********************************************
        'PowerBall DE
        '**********************************************
        intNumberOfPlaySlips = 1
        DE_RecPowerPlay = New Rectangle(207 + gPP_H_Adjustment, 92 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)


        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0             'needed for NON-REPRINT printing

        Dim ppd As New PrintPreviewDialog
        Dim pd As New Printing.PrintDocument
        Dim LookForCheckedNumbers As String

        Dim myMarginSettings As Margins
        myMarginSettings = New Margins(100, 100, 100, 100)
        pd.DefaultPageSettings.Margins = myMarginSettings
        pd.DefaultPageSettings.Landscape = False

        ShowBusyCursor()

        MakeArrayOfAllCheckedNumbers(LookForCheckedNumbers)

        'Branch: Don't bother printing if there are no numbers selected Or a play slip already Is made For them
        If NoKeepersAreCheck(LookForCheckedNumbers) Then Exit Function


        Try
            AddHandler pd.PrintPage, AddressOf PrintDocumentPowerball_DE_PrintPage


            PrintDialog1.Document = pd

            'print it...
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                pd.Print()

                MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")

        End Try

        ShowDefaultCursor()

    End Function

    ''' <summary>
    ''' DE pages start from Common_MM_PrintingRoutine rather than the PB routine used by CO, CT and
    ''' DC, so DE number placement comes from that routine.
    ''' </summary>
    Private Sub PrintDocumentPowerball_DE_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)


        Common_MM_PrintingRoutine(ev)

        '***************************************************
        '*************************** LAST SLIP of Selected Quantity
        '***************************
        If AdvanceThruArray >= ArrayCount Then

            ' The "123" stamp is drawn before the real slip number, which is still printed at the
            ' same point afterwards.
            If gEnablePrinterTest Then

                ev.Graphics.FillRectangle(myBrush, DE_RecPowerPlay)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            End If

            'Set to End Job
            ev.HasMorePages = False           'not necessary, but make sure print job ends!

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


            'print Power Play box, if needed
            If chkPowerPlay.Checked Then
                ev.Graphics.FillRectangle(myBrush, DE_RecPowerPlay)
            End If


        ElseIf NumberOfRounds = 5 Then
            '***************************************************
            '*************************** LAST ROUND for a given slip
            '***************************
            ev.HasMorePages = True

            ' The slip's last round gets the Power Play mark without ending the job.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            'print Power Play box, if needed
            If chkPowerPlay.Checked Then
                ev.Graphics.FillRectangle(myBrush, DE_RecPowerPlay)
            End If

        Else
            '***************************************************
            '*************************** NORMAL YET SLIP
            '***************************
            ev.HasMorePages = True

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

        End If


    End Sub

    ''' <summary>
    ''' Lays out IA's five multi-draw boxes in one row and runs the shared job sequence: reset,
    ''' gather numbers, stop if none, print through the dialog and store for reprint.
    ''' </summary>
    Public Function PrintPowerball_IA()
        '**********************************************
        'PowerBall IA
        '**********************************************
        intNumberOfPlaySlips = 1
        ' The boxes share one row with no V space added, unlike CO and CT. Column n adds n times
        ' the H space to a base that steps about 19.5; with zero offsets the left edges are 180,
        ' 200, 220, 239 and 259, after half-to-even rounding of 180.5 and 219.5, and the row is
        ' 644.
        IAMultiDraw2 = New Rectangle(180.5 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 644.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        IAMultiDraw3 = New Rectangle(200 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 644.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        IAMultiDraw4 = New Rectangle(219.5 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 644.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        IAMultiDraw5 = New Rectangle(239 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 644.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        IAMultiDraw10 = New Rectangle(259 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 644.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()

        ' Reset after ResetVariableAndArrayIfNotReprinting so the first page is never mistaken for
        ' the last.
        AdvanceThruArray = 0             'needed for NON-REPRINT printing

        Dim ppd As New PrintPreviewDialog
        Dim pd As New Printing.PrintDocument
        Dim LookForCheckedNumbers As String

        Dim myMarginSettings As Margins
        myMarginSettings = New Margins(100, 100, 100, 100)
        pd.DefaultPageSettings.Margins = myMarginSettings
        pd.DefaultPageSettings.Landscape = False

        ShowBusyCursor()

        MakeArrayOfAllCheckedNumbers(LookForCheckedNumbers)

        'Branch: Don't bother printing if there are no numbers selected Or a play slip already Is made For them
        If NoKeepersAreCheck(LookForCheckedNumbers) Then Exit Function


        Try
            ' Attached to a new PrintDocument, so it fires only for this job.
            AddHandler pd.PrintPage, AddressOf PrintDocumentPowerball_IA_PrintPage


            PrintDialog1.Document = pd

            'print it...
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                pd.Print()

                ' Only a confirmed print records the numbers for reprinting.
                MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")

        End Try

        ' Restores the cursor set busy earlier in this routine.
        ShowDefaultCursor()
    End Function

End Class
