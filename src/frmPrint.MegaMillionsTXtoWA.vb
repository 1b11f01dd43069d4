#Region " Imports "
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
#End Region
Partial Public Class frmPrint

#Region " Print MegaMillions_TX "
    ''' <summary>
    ''' Runs a Texas print job. It lays out the Texas mark boxes, resets the shared position counter
    ''' and collects the selected sequences. It then lets the user choose a printer, after which
    ''' PrintDocumentMegaMillion_TX_PrintPage draws each page. The rectangles are stored in form
    ''' fields because the page handler reads them on every page.
    ''' </summary>
    Public Function PrintMegaMillions_TX()
        intNumberOfPlaySlips = 1

        ' The nine multi-draw boxes share one row and one y. Each base x is 25 units right of the
        ' previous box, plus gMultiPlay_H_Space times the box's index. With zero spacing and
        ' alignment, MultiDraw2 lands at CInt(11.2) = 11 and MultiDraw3 at 36, both at y 747. CInt
        ' rounds to the nearest integer, so fractional offsets can move a box by one unit.
        TX_MultiDraw2 = New Rectangle(CInt(11.2 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_MultiDraw3 = New Rectangle(CInt(36.2 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_MultiDraw4 = New Rectangle(CInt(61.2 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_MultiDraw5 = New Rectangle(CInt(86.2 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_MultiDraw6 = New Rectangle(CInt(111.2 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_MultiDraw7 = New Rectangle(CInt(136.2 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_MultiDraw8 = New Rectangle(CInt(161.2 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_MultiDraw9 = New Rectangle(CInt(186.2 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_MultiDraw10 = New Rectangle(CInt(211.2 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align), CInt(747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        ' The power-play and pay-choice boxes have their own adjustment settings, so they can be
        ' calibrated apart from the multi-draw row. Only the cash box adds gPayChoice_H_Space, and
        ' it adds it once.
        TX_RecPowerPlay = New Rectangle(CInt(286.2 + gPP_H_Adjustment), CInt(759.95 + gPP_V_Adjustment), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_PayChoice_AnnualOption = New Rectangle(CInt(36.2 + gPayChoice_H_Align), CInt(798.0 + gPayChoice_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        TX_PayChoice_CashOption = New Rectangle(CInt(186.2 + gPayChoice_H_Space + gPayChoice_H_Align), CInt(798.0 + gPayChoice_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))

        ' Lets pending window messages run so the form repaints before the busy cursor and the
        ' dialogs appear.
        Application.DoEvents()

        'Reset This Variable and array If print button Is clicked !!!
        ResetVariableAndArrayIfNotReprinting()
        ' The page handler compares AdvanceThruArray with ArrayCount to decide whether a page is
        ' the last, so the counter must start at zero for every new job, after the reset call.
        AdvanceThruArray = 0

        'Declare a print preview object and associate the document to be printed to it
        Dim printpreview As New PrintPreviewDialog
        ' A new PrintDocument is created for each job, so the PrintPage handler below is attached
        ' to it exactly once.
        Dim print_Doc As New Drawing.Printing.PrintDocument
        ' Set the page margins
        Const Marg As Integer = 100
        ' PrintDocument margins are in hundredths of an inch, so 100 gives one inch on every side;
        ' the page is also set to portrait.
        Dim marginsZ As Margins = New Margins(Marg, Marg, Marg, Marg)
        print_Doc.DefaultPageSettings.Margins = marginsZ
        print_Doc.DefaultPageSettings.Landscape = False
        ' The busy cursor stays until ShowDefaultCursor runs after the Try block.
        ShowBusyCursor()

        Dim strAllSequences As String = ""
        ' Builds the sequences to print from the checked entries. NoKeepersAreCheck then inspects
        ' the collected string; when it returns True the job stops here, before any dialog or
        ' printing.
        MakeArrayOfAllCheckedNumbers(strAllSequences)
        If NoKeepersAreCheck(strAllSequences) Then Exit Function

        Try
            ' PrintDialog1 is bound to this document, so the printer and settings the user picks
            ' apply to this job.
            AddHandler print_Doc.PrintPage, AddressOf PrintDocumentMegaMillion_TX_PrintPage
            PrintDialog1.Document = print_Doc

            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                ' Print raises PrintPage once per page and keeps going while the handler sets
                ' HasMorePages to True. The reprint data is built and the reprint button enabled
                ' only after Print returns normally; a cancelled dialog leaves both untouched.
                print_Doc.Print()
                MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()

            End If

        Catch Exc As Exception
            ' Any exception from the dialog or from printing lands here, including one raised in
            ' the page handler while Print runs. The full exception text is shown, and the cursor
            ' is restored after the Try block on both paths.
            MessageBox.Show("An error occurred while printing..." & ControlChars.CrLf & _
                            "Check that the printer is on, and has play slips loaded in it." & ControlChars.CrLf & _
                            ControlChars.CrLf & "Problem: " & Exc.ToString, "The Lottery Picker 2007")
        End Try
        ShowDefaultCursor()


    End Function
#End Region

#Region " Common_MMPrintingRoutine_NewStyleSlips_PrintsBackwards "
    'MegaMillions_TX
    Private Sub PrintDocumentMegaMillion_TX_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Texas page handler. The shared routine draws on the page first, and the Texas marks are
        ' then added to the same Graphics. Whether this page is the last is decided from
        ' AdvanceThruArray and ArrayCount only after that shared call returns.
        Call Common_MM_PrintingRoutine_NewStyleSlips_PrintsBackwards(ev)

        'Declarations
        Dim intWhichMultiPlayIsSelected As Integer
        ' Read once per page. A value of 1, or any value outside 2 to 10, matches no box below, so
        ' no multi-draw mark is printed.
        intWhichMultiPlayIsSelected = CInt(Me.WhichMultiPlayIsSelected)

        ' True means every sequence has been used, so this page ends the job.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False

            'Test Printer Calibration
            If gEnablePrinterTest = True Then

                ' Calibration mode fills every Texas box and prints the fixed text "123" where the
                ' slip number goes, whatever the user's options. This lets all positions be
                ' checked against a real slip in one pass.
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw9)
                ev.Graphics.FillRectangle(myBrush, TX_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, TX_RecPowerPlay)
                ev.Graphics.FillRectangle(myBrush, TX_PayChoice_CashOption)
                ev.Graphics.FillRectangle(myBrush, TX_PayChoice_AnnualOption)
                'Print Slip Number
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, CSng(gSlipNumber_H_Align), CSng(gSlipNumber_V_Align))

            Else
                'Normal Print
                'Print Slip Number
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                'MegaMillions is only 1 page, so call it, as it will print the last remaining strings in Array that are less than the number of maximum strings

                Select Case intWhichMultiPlayIsSelected
                    ' A count of 1 marks nothing; counts 2 to 10 each fill their own box.
                    Case 1
                        'Null Statement
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw10)
                End Select

                'Pay Choice
                Select Case UCase$(gPayOutOption)
                    ' UCase$ makes the match case-insensitive, so "cash" or "Cash" also fill the
                    ' cash box. Any other value marks neither option.
                    Case "CASH"
                        ev.Graphics.FillRectangle(myBrush, TX_PayChoice_CashOption)
                    Case "ANNUAL"
                        ev.Graphics.FillRectangle(myBrush, TX_PayChoice_AnnualOption)
                End Select
            End If
            ' This sits outside the test branch, so a checked power-play box is also filled in
            ' calibration mode, on top of the full test pattern.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, TX_RecPowerPlay)
            End If
        Else
            'TX uses the OLD printing routine for pages 1-4, and the NEW style routine for page 5.

            If NumberOfRounds = 5 Then
                ' Not yet the last page: setting HasMorePages keeps Print calling this handler.
                ' With 5 rounds this page gets the multi-draw, pay-choice and power-play marks,
                ' just like the final page. For any other round count, the page carries only its
                ' slip number.
                ev.HasMorePages = True
                'Print Slip Number
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                'gMultiPlayOption
                Select Case intWhichMultiPlayIsSelected
                    ' Same mapping as on the final page: 1 marks nothing, and 2 to 10 fill the
                    ' matching box.
                    Case 1
                        'Null Statement
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, TX_MultiDraw10)
                End Select

                'PayChoice
                Select Case UCase$(gPayOutOption)
                    ' Matched case-insensitively; an unknown payout option leaves both boxes
                    ' empty.
                    Case "CASH"
                        ev.Graphics.FillRectangle(myBrush, TX_PayChoice_CashOption)
                    Case "ANNUAL"
                        ev.Graphics.FillRectangle(myBrush, TX_PayChoice_AnnualOption)
                End Select

                ' On a page before the last, power play is marked only when NumberOfRounds is 5.
                If chkPowerPlay.Checked = True Then
                    ev.Graphics.FillRectangle(myBrush, TX_RecPowerPlay)
                End If

            Else
                'Prints 103-106
                ev.HasMorePages = True
                'Print Slip Number
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            End If 'NumberOfRounds = 5

        End If

    End Sub
#End Region

#Region " Print MegaMillions_VA "
    ''' <summary>
    ''' Runs a Virginia print job in the same order as the Texas function. It lays out the single
    ''' optional-play box, resets the counter, collects the sequences, shows the printer dialog, and
    ''' then PrintDocumentMegaMillionVA_PrintPage draws the pages.
    ''' </summary>
    Public Function PrintMegaMillions_VA()
        intNumberOfPlaySlips = 1
        ' The optional-play box reuses the multi-play alignment and vertical spacing. With zero
        ' offsets it lands at x 284, y 84, because CInt rounds 84.5 to the even value 84.
        VAOptionalPlays = New Rectangle(CInt(284.3 + gMultiPlay_H_Align), CInt(84.5 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))


        Application.DoEvents()

        'Reset This Variable and array If print button Is clicked !!!
        ResetVariableAndArrayIfNotReprinting()
        ' Must be zero before printing, since the page handler ends the job once the counter
        ' reaches ArrayCount.
        AdvanceThruArray = 0

        'Declare a print preview object and associate the document to be printed to it
        Dim printpreview As New PrintPreviewDialog
        Dim print_Doc As New Drawing.Printing.PrintDocument
        ' Set the page margins
        Const Marg As Integer = 100
        Dim marginsZ As Margins = New Margins(Marg, Marg, Marg, Marg)
        print_Doc.DefaultPageSettings.Margins = marginsZ
        print_Doc.DefaultPageSettings.Landscape = False
        ShowBusyCursor()

        Dim strAllSequences As String = ""
        MakeArrayOfAllCheckedNumbers(strAllSequences)
        ' Returns without printing when NoKeepersAreCheck reports True for the collected
        ' sequences.
        If NoKeepersAreCheck(strAllSequences) Then Exit Function

        'Attach the PrintPageEventHandler to the PrintPage event.

        Try
            AddHandler print_Doc.PrintPage, AddressOf PrintDocumentMegaMillionVA_PrintPage
            PrintDialog1.Document = print_Doc

            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                ' The reprint data and button follow only a completed print.
                print_Doc.Print()
                MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()

            End If

        Catch Exc As Exception
            MessageBox.Show("An error occurred while printing..." & ControlChars.CrLf & _
                            "Check that the printer is on, and has play slips loaded in it." & ControlChars.CrLf & _
                            ControlChars.CrLf & "Problem: " & Exc.ToString, "The Lottery Picker 2007")
        End Try
        ' Runs after both the success path and the error path, undoing ShowBusyCursor.
        ShowDefaultCursor()

    End Function
#End Region

#Region " Common_PBPrintingRoutine_For_Minnesota "
    ''' <summary>
    ''' Virginia page handler. It draws the shared content through
    ''' Common_PB_PrintingRoutine_For_Minnesota, then adds only the slip number and the
    ''' optional-play box.
    ''' </summary>
    Private Sub PrintDocumentMegaMillionVA_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Call Common_PB_PrintingRoutine_For_Minnesota(ev)

        ' The last page, reached once all sequences are used; setting HasMorePages to False ends
        ' the job.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False

            'Test Printer Calibration
            If gEnablePrinterTest = True Then
                ' Test mode adds the filled box and "123" in place of the real slip number. The
                ' advance-play box below sits outside this If, so it is drawn in both modes.
                ev.Graphics.FillRectangle(myBrush, VAOptionalPlays)
                'Print Slip Number
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, CSng(gSlipNumber_H_Align), CSng(gSlipNumber_V_Align))
            Else
                'Print Slip Number
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            End If
            'Print Option Plays
            If chkAdvancePlay.Checked Then
                ' On the final page the optional-play box follows chkAdvancePlay. On earlier pages
                ' it is marked only when NumberOfRounds is 5.
                ev.Graphics.FillRectangle(myBrush, VAOptionalPlays)
            End If
        Else
            'MegaMillons in Virginia uses the OLD printing routine for pages 1-4, and NEW style routine for page 5.
            If NumberOfRounds = 5 Then
                ' A page before the last: with 5 rounds it gets the slip number and the
                ' optional-play box; otherwise only the slip number.
                ev.HasMorePages = True
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                'Print Option Plays
                If chkAdvancePlay.Checked Then
                    ev.Graphics.FillRectangle(myBrush, VAOptionalPlays)
                End If
            Else
                'Prints one page for only for draogn 3,4,5, and one for dragon 2.
                ev.HasMorePages = True
                'Print Slip Number
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            End If 'NumberOfRounds = 5
        End If

    End Sub
#End Region

#Region " Print MegaMillions_WA "
    ''' <summary>
    ''' Runs a Washington print job the same way as Texas, but lays out only the multi-draw row. No
    ''' pay-choice or power-play boxes are placed for this state.
    ''' </summary>
    Public Function PrintMegaMillions_WA()
        intNumberOfPlaySlips = 1

        ' Unlike Texas, this row runs right to left. The base x drops by 25 from MultiDraw2 to
        ' MultiDraw10, while gMultiPlay_H_Space times the index is still added. With zero spacing
        ' and alignment, MultiDraw2 sits at x 236 and MultiDraw10 at x 36, all at y 94.
        WA_MultiDraw2 = New Rectangle(CInt(236.2 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        WA_MultiDraw3 = New Rectangle(CInt(211.2 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        WA_MultiDraw4 = New Rectangle(CInt(186.2 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        WA_MultiDraw5 = New Rectangle(CInt(161.2 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        WA_MultiDraw6 = New Rectangle(CInt(136.2 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        WA_MultiDraw7 = New Rectangle(CInt(111.2 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        WA_MultiDraw8 = New Rectangle(CInt(86.2 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        WA_MultiDraw9 = New Rectangle(CInt(61.2 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        WA_MultiDraw10 = New Rectangle(CInt(36.2 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align), CInt(94.0 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))

        Application.DoEvents()

        'Reset This Variable and array If print button Is clicked !!!
        ResetVariableAndArrayIfNotReprinting()
        ' Reset for the new job, because the page handler's last-page test depends on it.
        AdvanceThruArray = 0

        'Declare a print preview object and associate the document to be printed to it
        Dim printpreview As New PrintPreviewDialog
        Dim print_Doc As New Drawing.Printing.PrintDocument
        ' Set the page margins
        Const Marg As Integer = 100
        Dim marginsZ As Margins = New Margins(Marg, Marg, Marg, Marg)
        print_Doc.DefaultPageSettings.Margins = marginsZ
        print_Doc.DefaultPageSettings.Landscape = False
        ShowBusyCursor()

        Dim strAllSequences As String = ""
        MakeArrayOfAllCheckedNumbers(strAllSequences)
        ' Stops before any dialog when NoKeepersAreCheck returns True.
        If NoKeepersAreCheck(strAllSequences) Then Exit Function

        'Attach the PrintPageEventHandler to the PrintPage event.

        Try
            ' Attached to the new document only, so each job has one handler.
            AddHandler print_Doc.PrintPage, AddressOf PrintDocumentMegaMillion_WA_PrintPage
            PrintDialog1.Document = print_Doc

            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                ' The reprint data and button follow only a completed print.
                print_Doc.Print()
                MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()

            End If

        Catch Exc As Exception
            ' Errors from the dialog or from printing are shown with the full exception text, and
            ' the cursor is restored afterwards.
            MessageBox.Show("An error occurred while printing..." & ControlChars.CrLf & _
                            "Check that the printer is on, and has play slips loaded in it." & ControlChars.CrLf & _
                            ControlChars.CrLf & "Problem: " & Exc.ToString, "The Lottery Picker 2007")
        End Try
        ShowDefaultCursor()


    End Function
#End Region

#Region " Common_MMPrintingRoutine_NewStyleSlips "
    ''' <summary>
    ''' Washington page handler, run after the new-style shared routine on each page. It marks only
    ''' the multi-draw box, and it handles calibration mode on the final page.
    ''' </summary>
    Private Sub PrintDocumentMegaMillion_WA_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Call Common_MM_PrintingRoutine_NewStyleSlips(ev)

        'Declarations
        Dim intWhichMultiPlayIsSelected As Integer
        ' A value of 1, or any value outside 2 to 10, produces no multi-draw mark.
        intWhichMultiPlayIsSelected = CInt(Me.WhichMultiPlayIsSelected)

        If AdvanceThruArray >= ArrayCount Then
            ' The last page: no more PrintPage calls follow.
            ev.HasMorePages = False

            If gEnablePrinterTest = True Then
                ' Calibration fills all nine multi-draw boxes and prints "123" in place of the
                ' slip number, instead of the normal marks.
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw9)
                ev.Graphics.FillRectangle(myBrush, WA_MultiDraw10)
                'Print Slip Number
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, CSng(gSlipNumber_H_Align), CSng(gSlipNumber_V_Align))
            Else

                'Print Slip Number
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                'MegaMillions is only 1 page

                Select Case intWhichMultiPlayIsSelected
                    ' A single draw marks nothing.
                    Case 1
                        'Null Statement
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw10)
                End Select
            End If

        Else

            'MegaMillions in WA prints only 1 page for only for draogn 3,4,5, and one for dragon 2.
            If NumberOfRounds = 5 Then
                ' A page before the last: with 5 rounds the multi-draw box is marked just as on
                ' the final page.
                ev.HasMorePages = True

                'Print Slip Number
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                'MegaMillions is only 1 page

                Select Case intWhichMultiPlayIsSelected
                    Case 1
                        'Null Statement
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, WA_MultiDraw10)
                End Select


            Else
                ' A page before the last when NumberOfRounds is not 5: it gets only the slip
                ' number.
                ev.HasMorePages = True
                'Print Slip Number
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            End If  'If NumberOfRounds = 5 Then

        End If 'If AdvanceThruArray >= ArrayCount Then


    End Sub
#End Region

#Region "    RB_Click EVENTS and btnCancel_Click "
    '========================================
    ' RB_Click EVENTS and btnCancel_Click
    '========================================
    Private Sub RB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB1.Click
        ' Every option button runs the same recalculation through WhatToCalculate. A new button
        ' needs its own handler that calls it.
        WhatToCalculate()
    End Sub

    Private Sub RB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB2.Click
        WhatToCalculate()
    End Sub

    Private Sub RB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB3.Click
        WhatToCalculate()
    End Sub

    Private Sub RB4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB4.Click
        WhatToCalculate()
    End Sub

    Private Sub RB5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB5.Click
        WhatToCalculate()
    End Sub

    Private Sub RB6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB6.Click
        WhatToCalculate()
    End Sub

    Private Sub RB7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB7.Click
        WhatToCalculate()
    End Sub

    Private Sub RB8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB8.Click
        WhatToCalculate()
    End Sub

    Private Sub RB9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB9.Click
        WhatToCalculate()
    End Sub

    Private Sub RB10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB10.Click
        WhatToCalculate()
    End Sub

    Private Sub RB15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB15.Click
        WhatToCalculate()
    End Sub

    Private Sub RB16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB16.Click
        WhatToCalculate()
    End Sub

    Private Sub RB20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB20.Click
        WhatToCalculate()
    End Sub

    Private Sub RB26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB26.Click
        ' The handled buttons are RB1 to RB10, RB15, RB16, RB20 and RB26; they all behave the
        ' same.
        WhatToCalculate()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the form without printing; this handler does not reset the printing state.
        Me.Close()
    End Sub
#End Region

End Class
