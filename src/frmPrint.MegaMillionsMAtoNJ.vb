Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    '-------------------------- NEW MEGA MILLIONS PRINTING CODE --------------------------

    ' stores which slip is being printed; it's value gets incremented (0 to 1-based)
    ' when a slip is printed; when the number of slips printed equals the required
    ' number of slips to be printed, processing terminates.

    'Global for all codes.

    '-------------
    'STYLE MD

    '----------------
    'STYLE MA

    '--------------
    'STYLE MI

    '----------------
    'STYLE NJ

    '-------------------------------------------------------------------------------------------------
    Public Function PrintMegaMillions_MA() As Object
        '-------------------------------------------------------------------------------------------------
        intNumberOfPlaySlips = 1 'Used as the MULTIPLAY value
        ' Each box sits 25 units left of the one before, and gMultiPlay_H_Space is added once per
        ' step from box 3 onward. All boxes share one row at 677 plus vertical spacing and
        ' alignment. Rectangle takes Integers, so with Option Strict Off the Double sums are
        ' rounded: with zero spacing and alignment, box 4 lands at X 87.2, stored as 87.
        MA_MultiDraw1 = New Rectangle(162.2 + gMultiPlay_H_Align, 677 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MA_MultiDraw2 = New Rectangle(137.2 + gMultiPlay_H_Align, 677 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MA_MultiDraw3 = New Rectangle(112.2 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 677 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MA_MultiDraw4 = New Rectangle(87.2 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 677 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MA_MultiDraw5 = New Rectangle(62.2 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 677 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MA_MultiDraw6 = New Rectangle(37.2 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 677 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MA_MultiDraw7 = New Rectangle(12.2 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 677 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' Lets pending window messages run so the form can update before the modal print dialog
        ' and the print job take over the UI thread.
        Application.DoEvents()
        '-----------------------------------------------------------------------------------------------
        'RESETS VARIABLES
        Call ResetVariableAndArrayIfNotReprinting()
        ' Set after the reset call, so the handler always starts at the first array entry, whether
        ' or not this is a reprint.
        AdvanceThruArray = 0
        '------------------------------------------------------------------------------------------------
        'DECLARATIONS FOR PRINT DOCUMENT
        Dim myMegaMillions As New PrintPreviewDialog
        Dim MegaMillionsDoc As New PrintDocument
        ' Passed to MakeArrayOfAllCheckedNumbers and then to NoKeepersAreCheck; the job goes ahead
        ' only when NoKeepersAreCheck returns False.
        Dim BoxIsChecked_Input As String
        ' Margins are in hundredths of an inch, so this gives one inch on every side, on a
        ' portrait page.
        Dim PrinterMargins As New Margins(100, 100, 100, 100)

        MegaMillionsDoc.DefaultPageSettings.Margins = PrinterMargins
        MegaMillionsDoc.DefaultPageSettings.Landscape = False

        'Show the wait cursor...
        Call ShowBusyCursor()
        'GETS DRAW NUMBER/S TO BE PRINTED
        MakeArrayOfAllCheckedNumbers(BoxIsChecked_Input)
        'MAKES SURE USER DOES NOT ATTEMPT TO PRINT WITHOUT NUMBERS CHECKED.
        If NoKeepersAreCheck(BoxIsChecked_Input) = False Then

            ' PrintDocument.Print raises PrintPage for each page before it returns, so exceptions
            ' thrown inside the page handler also land in this Catch.
            Try
                ' A new PrintDocument is built on every call, so the handler is attached exactly
                ' once per job and goes away with the local document.
                AddHandler MegaMillionsDoc.PrintPage, AddressOf PrintDocumentMegaMillion_MA_PrintPage
                ' Linking the document lets the printer the user picks in the dialog be written
                ' into the document's printer settings.
                PrintDialog1.Document = MegaMillionsDoc

                ' On Cancel nothing is printed, and the reprint history and reprint button are
                ' left unchanged.
                If PrintDialog1.ShowDialog = DialogResult.OK Then
                    ' Keeps raising PrintPage until the handler sets HasMorePages to False.
                    Call MegaMillionsDoc.Print()

                    'STORES NUMBER SELECTED HISTORY AND ENABLES REPRINT BUTTON.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch exc As Exception

                ' exc.ToString includes the exception type and stack trace. The cursor is restored
                ' after End Try, so it is reset on both success and failure.
                MessageBox.Show("An error occurred while printing..." + _
                                ControlChars.NewLine + _
                                "Check that the printer is on, and has play slips loaded in it." + _
                    ControlChars.NewLine + ControlChars.NewLine + "Problem: " + exc.ToString, "The Lottery Picker 2007")

            End Try

            '-----------------------------------------------------------------------------
            Call ShowDefaultCursor()

        End If

    End Function
    ''' <summary>
    ''' Runs once per printed page. The shared routine draws first, then the branch decides whether
    ''' this is the last page, and then the slip number and the chosen multi-draw box are added.
    ''' With printer-test mode on, the last page instead shows all seven boxes and "123".
    ''' </summary>
    Private Sub PrintDocumentMegaMillion_MA_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        '-----------------------------------------------------------------------------
        'Multiple start positions
        '-----------------------------------------------------------------------------
        Dim myVarMultiPlay As Integer

        '-----------------------------------------------------------------------------
        Call Common_MM_PrintingRoutine_NewStyleSlips(ev)
        ' The value is read fresh on every page. Only 1 through 7 map to an MA box; any other
        ' value leaves every box blank.
        myVarMultiPlay = WhichMultiPlayIsSelected()
        '-----------------------------------------------------------------------------
        If AdvanceThruArray >= ArrayCount Then

            ' Tells the print system that no page follows this one, which ends the job after this
            ' page is drawn.
            ev.HasMorePages = False

            ' Test mode replaces the real slip number and selection, so a calibration sheet never
            ' carries a real slip number.
            If gEnablePrinterTest = True Then

                ev.Graphics.FillRectangle(myBrush, MA_MultiDraw1)
                ev.Graphics.FillRectangle(myBrush, MA_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, MA_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, MA_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, MA_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, MA_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, MA_MultiDraw7)

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)

            Else
                ' Normal final page: the real slip number, plus the one box matching the
                ' multi-play value.
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                Select Case myVarMultiPlay
                    Case 1
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw1)
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw7)
                End Select

            End If

            '-----------------------------------------------------------------------------
        Else

            ' Only a full slip (3 rounds) repeats the box mark on pages before the last; the branch
            ' at the bottom prints just the slip number.
            If NumberOfRounds = RowsPerSlip() Then

                'ADVANCED SLIP CONTINUES
                ev.HasMorePages = True
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                Select Case myVarMultiPlay
                    Case 1
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw1)
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, MA_MultiDraw7)
                End Select

            Else

                'NORMAL SLIP CONTINUES...
                ev.HasMorePages = True
                ' Pages reached here get no multi-draw mark, so with any round count other than 5
                ' the box appears only on the final page.
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            End If

        End If

        '-----------------------------------------------------------------------------
    End Sub


    '-------------------------------------------------------------------------------------------------
    Public Function PrintMegaMillions_MD() As Object
        '-------------------------------------------------------------------------------------------------
        intNumberOfPlaySlips = 1 'Used as the MULTIPLAY value
        ' Same right-to-left layout as MA, here on a row at 94, with box 2 carrying no H_Space
        ' term. With zero spacing and alignment, box 10 sits at X 61.2, stored as 61.
        MD_MultiDraw2 = New Rectangle(161.2 + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MD_MultiDraw3 = New Rectangle(136.2 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MD_MultiDraw4 = New Rectangle(111.2 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MD_MultiDraw5 = New Rectangle(86.2 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MD_MultiDraw10 = New Rectangle(61.2 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        MD_MultiDraw15 = New Rectangle(36.2 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        Application.DoEvents()
        '-----------------------------------------------------------------------------------------------
        'RESETS VARIABLES
        Call ResetVariableAndArrayIfNotReprinting()
        ' Restarts the array walk for this job after the shared reset.
        AdvanceThruArray = 0
        '------------------------------------------------------------------------------------------------
        'DECLARATIONS FOR PRINT DOCUMENT
        Dim myMegaMillions As New PrintPreviewDialog
        Dim MegaMillionsDoc As New PrintDocument
        Dim BoxIsChecked_Input As String
        Dim PrinterMargins As New Margins(100, 100, 100, 100)

        MegaMillionsDoc.DefaultPageSettings.Margins = PrinterMargins
        MegaMillionsDoc.DefaultPageSettings.Landscape = False

        'Show the wait cursor...
        Call ShowBusyCursor()
        'GETS DRAW NUMBER/S TO BE PRINTED
        MakeArrayOfAllCheckedNumbers(BoxIsChecked_Input)
        'MAKES SURE USER DOES NOT ATTEMPT TO PRINT WITHOUT NUMBERS CHECKED.
        If NoKeepersAreCheck(BoxIsChecked_Input) = False Then

            Try
                ' Uses the MD handler, which draws with the offset-first-block routine rather than
                ' the new-style routine used by MA.
                AddHandler MegaMillionsDoc.PrintPage, AddressOf PrintDocumentMegaMillion_MD_PrintPage
                PrintDialog1.Document = MegaMillionsDoc
                ' On Cancel the reprint history is not updated.
                If PrintDialog1.ShowDialog = DialogResult.OK Then
                    Call MegaMillionsDoc.Print()

                    'STORES NUMBER SELECTED HISTORY AND ENABLES REPRINT BUTTON.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch exc As Exception

                MessageBox.Show("An error occurred while printing..." + _
                                ControlChars.NewLine + _
                                "Check that the printer is on, and has play slips loaded in it." + _
                    ControlChars.NewLine + ControlChars.NewLine + "Problem: " + exc.ToString, "The Lottery Picker 2007")

            End Try

            '-----------------------------------------------------------------------------
            Call ShowDefaultCursor()

        End If

    End Function
    ''' <summary>
    ''' Same page flow as the MA handler, but the box is chosen by draw count. Values 1, 6 to 9, 11
    ''' to 14 and anything above 15 mark no box.
    ''' </summary>
    Private Sub PrintDocumentMegaMillion_MD_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        '-----------------------------------------------------------------------------
        Dim myVarMultiPlay As Integer

        '-----------------------------------------------------------------------------
        Call Common_MM_PrintingRoutine_WithOffsetetBlockOne(ev)
        ' Compared against the MD box names, so a value of 10 selects MD_MultiDraw10, not a tenth
        ' box in a row.
        myVarMultiPlay = WhichMultiPlayIsSelected()
        '------------------------------------------------------------------------
        If AdvanceThruArray >= ArrayCount Then

            ev.HasMorePages = False

            If gEnablePrinterTest = True Then

                ev.Graphics.FillRectangle(myBrush, MD_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, MD_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, MD_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, MD_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, MD_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, MD_MultiDraw15)

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Case 1 is listed so that a single draw deliberately leaves the slip unmarked.
                Select Case myVarMultiPlay
                    Case 1
                        'Do Nothing
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, MD_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, MD_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, MD_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, MD_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, MD_MultiDraw10)
                    Case 15
                        ev.Graphics.FillRectangle(myBrush, MD_MultiDraw15)
                End Select
            End If
            '------------------------------------------------------------------------
        ElseIf NumberOfRounds = 5 Then
            'ADVANCED SLIP CONTINUES
            ev.HasMorePages = True
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            Select Case myVarMultiPlay
                Case 1
                    'Do Nothing
                Case 2
                    ev.Graphics.FillRectangle(myBrush, MD_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, MD_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, MD_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, MD_MultiDraw5)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, MD_MultiDraw10)
                Case 15
                    ev.Graphics.FillRectangle(myBrush, MD_MultiDraw15)
                ' Any unlisted value falls through without drawing, just as the missing cases do
                ' in the final-page Select.
                Case Else
                    'do nothing

            End Select

        Else
            'NORMAL SLIP CONTINUES...
            ev.HasMorePages = True

            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If
        '------------------------------------------------------------------------
    End Sub


    '-------------------------------------------------------------------------------------------------
    Public Function PrintMegaMillions_MI() As Object
        '-------------------------------------------------------------------------------------------------
        intNumberOfPlaySlips = 1 'Used as the MULTIPLAY value
        ' A single box, placed without gMultiPlay_V_Space, so only the alignment values shift it.
        MI_OptionalPlays = New Rectangle(80.2 + gMultiPlay_H_Align, 780.5 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Application.DoEvents()
        '-----------------------------------------------------------------------------------------------
        'RESETS VARIABLES
        Call ResetVariableAndArrayIfNotReprinting()
        ' Puts the walk back to the first entry before this job's pages are produced.
        AdvanceThruArray = 0
        '------------------------------------------------------------------------------------------------
        'DECLARATIONS FOR PRINT DOCUMENT
        Dim myMegaMillions As New PrintPreviewDialog
        Dim MegaMillionsDoc As New PrintDocument
        Dim BoxIsChecked_Input As String
        Dim PrinterMargins As New Margins(100, 100, 100, 100)

        MegaMillionsDoc.DefaultPageSettings.Margins = PrinterMargins
        MegaMillionsDoc.DefaultPageSettings.Landscape = False

        'Show the wait cursor...
        Call ShowBusyCursor()
        'GETS DRAW NUMBER/S TO BE PRINTED
        MakeArrayOfAllCheckedNumbers(BoxIsChecked_Input)
        'MAKES SURE USER DOES NOT ATTEMPT TO PRINT WITHOUT NUMBERS CHECKED.
        If NoKeepersAreCheck(BoxIsChecked_Input) = False Then

            Try
                ' The MI handler lays out numbers with the backwards-printing routine.
                AddHandler MegaMillionsDoc.PrintPage, AddressOf PrintDocumentMegaMillion_MI_PrintPage
                PrintDialog1.Document = MegaMillionsDoc
                If PrintDialog1.ShowDialog = DialogResult.OK Then
                    Call MegaMillionsDoc.Print()

                    'STORES NUMBER SELECTED HISTORY AND ENABLES REPRINT BUTTON.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch exc As Exception

                MessageBox.Show("An error occurred while printing..." + _
                                ControlChars.NewLine + _
                                "Check that the printer is on, and has play slips loaded in it." + _
                    ControlChars.NewLine + ControlChars.NewLine + "Problem: " + exc.ToString, "The Lottery Picker 2007")

            End Try

            '-----------------------------------------------------------------------------
            Call ShowDefaultCursor()

        End If

    End Function
    ''' <summary>
    ''' On MI the optional-plays box follows chkAdvancePlay, not the multi-play value. Unlike MA and
    ''' MD, the test-mode drawing here is added on top of the normal final page rather than
    ''' replacing it.
    ''' </summary>
    Private Sub PrintDocumentMegaMillion_MI_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        '-----------------------------------------------------------------------------
        Call Common_MM_PrintingRoutine_NewStyleSlips_PrintsBackwards(ev)
        '-----------------------------------------------------------------------------
        If AdvanceThruArray >= ArrayCount Then
            '-----------------------------------------------------------------------------
            If gEnablePrinterTest = True Then

                ' In test mode the box and "123" are drawn first, and the code below still runs on
                ' the same page.
                ev.Graphics.FillRectangle(myBrush, MI_OptionalPlays)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)

            End If

            ' Set on every final page, whether or not test mode is on.
            ev.HasMorePages = False
            ' On a test page the real slip number is drawn as well as the "123" above, each at its
            ' own position.
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            ' Filling the box twice on a test page with the box also checked gives the same mark,
            ' since it is the same rectangle and brush.
            If chkAdvancePlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, MI_OptionalPlays)
            End If
            '-----------------------------------------------------------------------------
        ElseIf NumberOfRounds = 5 Then
            'ADVANCED SLIP CONTINUES
            ev.HasMorePages = True

            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            ' With 5 rounds the optional-plays box is repeated on every page whenever the check
            ' box is ticked.
            If chkAdvancePlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, MI_OptionalPlays)
            End If
        Else
            'NORMAL SLIP CONTINUES...
            Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            ' Normal pages before the last carry only the slip number; the optional-plays box
            ' waits for the final page.
            ev.HasMorePages = True

        End If
        '-----------------------------------------------------------------------------
    End Sub


    '-------------------------------------------------------------------------------------------------
    Public Function PrintMegaMillions_NJ() As Object
        '-------------------------------------------------------------------------------------------------
        intNumberOfPlaySlips = 1 'Used as the MULTIPLAY value
        ' NJ boxes step 25 units to the right, plus gMultiPlay_H_Space per step, on a row at
        ' 747.35. With zero spacing and alignment, box 5 sits at X 86.2, stored as 86.
        NJ_MultiDraw2 = New Rectangle(11.2 + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NJ_MultiDraw3 = New Rectangle(36.2 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NJ_MultiDraw4 = New Rectangle(61.2 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NJ_MultiDraw5 = New Rectangle(86.2 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NJ_MultiDraw6 = New Rectangle(111.2 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NJ_MultiDraw7 = New Rectangle(136.2 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NJ_MultiDraw8 = New Rectangle(161.2 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' The two payout boxes share a row at 798. Cash sits 150 units right of Annual plus
        ' gPayChoice_H_Space, and both shift together with gPayChoice_H_Align.
        NJ_PayChoice_AnnualOption = New Rectangle(36.2 + gPayChoice_H_Align, 798 + gPayChoice_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' The Y value 798 plus gPayChoice_V_Align is rounded to an Integer by the Rectangle
        ' constructor, as with every box here.
        NJ_PayChoice_CashOption = New Rectangle(186.2 + gPayChoice_H_Space + gPayChoice_H_Align, 798 + gPayChoice_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' Gives the UI a chance to process pending messages before the reset and the modal dialog.
        Application.DoEvents()
        '-----------------------------------------------------------------------------------------------
        'RESETS VARIABLES
        Call ResetVariableAndArrayIfNotReprinting()
        AdvanceThruArray = 0
        '------------------------------------------------------------------------------------------------
        'DECLARATIONS FOR PRINT DOCUMENT
        Dim myMegaMillions As New PrintPreviewDialog
        Dim MegaMillionsDoc As New PrintDocument
        Dim BoxIsChecked_Input As String
        ' One inch on each side, in hundredths of an inch, the same as the other layouts.
        Dim PrinterMargins As New Margins(100, 100, 100, 100)

        MegaMillionsDoc.DefaultPageSettings.Margins = PrinterMargins
        MegaMillionsDoc.DefaultPageSettings.Landscape = False

        'Show the wait cursor...
        Call ShowBusyCursor()
        'GETS DRAW NUMBER/S TO BE PRINTED
        MakeArrayOfAllCheckedNumbers(BoxIsChecked_Input)
        'MAKES SURE USER DOES NOT ATTEMPT TO PRINT WITHOUT NUMBERS CHECKED.
        If NoKeepersAreCheck(BoxIsChecked_Input) = False Then

            Try
                ' Each NJ job gets its own document and a single handler attachment.
                AddHandler MegaMillionsDoc.PrintPage, AddressOf PrintDocumentMegaMillion_NJ_PrintPage
                PrintDialog1.Document = MegaMillionsDoc
                If PrintDialog1.ShowDialog = DialogResult.OK Then
                    ' The reprint history below is stored only after Print returns without an
                    ' exception.
                    Call MegaMillionsDoc.Print()

                    'STORES NUMBER SELECTED HISTORY AND ENABLES REPRINT BUTTON.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch exc As Exception

                ' The error text is shown and the method then restores the default cursor, leaving
                ' the reprint state untouched.
                MessageBox.Show("An error occurred while printing..." + _
                                ControlChars.NewLine + _
                                "Check that the printer is on, and has play slips loaded in it." + _
                    ControlChars.NewLine + ControlChars.NewLine + "Problem: " + exc.ToString, "The Lottery Picker 2007")

            End Try

            '-----------------------------------------------------------------------------
            Call ShowDefaultCursor()

        End If

    End Function

End Class
