Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer Control Declarations "
#End Region


#Region " Powerball OK Printing "
    ''' <summary>
    ''' Builds the OK slip positions, gathers the checked numbers, lets the user pick a printer and
    ''' prints one page per slip through PrintDocumentPowerball_OK_PrintPage. Nothing prints when
    ''' NoKeepersAreCheck reports True or the dialog is not confirmed.
    ''' </summary>
    Function PrintPowerball_OK()
        'PRINT SETUP
        intNumberOfPlaySlips = 1
        'Slip Positions
        OKMultiDraw2 = New Rectangle(166 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Each box adds gMultiPlay_H_Space once per step from draw 2, so draw 4 gets two spacings.
        ' The fractional base is converted to Integer when passed to Rectangle, and VB rounds
        ' halves to even, so with zero offsets 185.5 gives x 186 and 224.5 gives x 224.
        OKMultiDraw4 = New Rectangle(185.5 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OKMultiDraw6 = New Rectangle(205 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OKMultiDraw8 = New Rectangle(224.5 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        OKMultiDraw3 = New Rectangle(166 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OKMultiDraw5 = New Rectangle(185.5 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OKMultiDraw7 = New Rectangle(205 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OKMultiDraw9 = New Rectangle(224.5 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' Draw 10 is alone at the end of the 646 row, eight spacings from draw 2: with a spacing
        ' of 3 and zero alignment its x is 244 + 24 = 268.
        OKMultiDraw10 = New Rectangle(244 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' The power-play box takes only the gPP offsets, so it can be aligned apart from the
        ' multi-draw boxes.
        OKRecPowerPlay = New Rectangle(107 + gPP_H_Adjustment, 659 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        ' Processes pending window messages so the form can repaint before the cursor change and
        ' the print dialog below.
        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        ' Zeroed here so each job starts its page loop at the first entry.
        AdvanceThruArray = 0

        Dim somestring As String
        Dim printPreviewDialog1 As New PrintPreviewDialog()
        Dim printDocument1 As New System.Drawing.Printing.PrintDocument()

        ' Margins are in hundredths of an inch, so 100 is one inch on each side. OriginAtMargins
        ' stays False, so these margins do not shift the fixed box coordinates, which are measured
        ' from the printable area's corner.
        Dim marginz As New System.Drawing.Printing.Margins(100, 100, 100, 100)
        printDocument1.DefaultPageSettings.Margins = marginz

        ' The box coordinates assume a portrait page.
        printDocument1.DefaultPageSettings.Landscape = False

        ShowBusyCursor()
        ' somestring is handed straight to NoKeepersAreCheck after this call, and that check
        ' decides whether a job is started at all.
        MakeArrayOfAllCheckedNumbers(somestring)

        ' When this returns True, no handler is attached and no document is printed.
        If NoKeepersAreCheck(somestring) Then
            'Do nothing
        Else
            ' Any exception from the dialog, or from a page handler during Print, lands in the
            ' Catch below and skips building the reprint array.
            Try
                'We want to set the PrintPage event handler to our custom PrintPage function (PrintDocument_PrintPage)
                AddHandler printDocument1.PrintPage, AddressOf PrintDocumentPowerball_OK_PrintPage

                ' Assign the printer setting to the PrintDocument object.
                PrintDialog1.Document = printDocument1
                ' Call Print Dialog and if user clicks Print then
                If (PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                    ' Raises PrintPage once per page until a handler sets HasMorePages to False.
                    printDocument1.Print()
                    ' Runs only after Print returns without an exception, so a failed job or an
                    ' unconfirmed dialog never reaches this call.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                Else
                End If
            Catch ex As Exception
                ' ex.ToString includes the exception type and stack trace, so the message shows
                ' those as well as the text.
                System.Windows.Forms.MessageBox.Show("An error occurred while printing..." + vbCrLf + "Check that the printer is on, and has play slips loaded in it." + vbCrLf + vbCrLf + "Problem: " + ex.ToString(), "The Lottery Picker 2007")
            End Try

            ' Reached after a finished job, a declined dialog or a caught exception alike, because
            ' the Try above catches every Exception.
            ShowDefaultCursor()
        End If
    End Function

    ' The PrintPage event is raised for each page to be printed.
    Private Sub PrintDocumentPowerball_OK_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        'Spin out the Common PB rmPrint routine used by all 3 PB draws

        Common_PB_PrintingRoutine(ev)

        ' Read afresh on every page, so each page uses the multi-draw choice as it stands at
        ' render time.
        Dim NumOfCheckedMultiPlay As Integer
        NumOfCheckedMultiPlay = WhichMultiPlayIsSelected()
        ' The final page is the first one on which AdvanceThruArray has caught up with ArrayCount.
        ' With ArrayCount 3, pages keep coming until the value is 3 or more, and only that page
        ' clears HasMorePages.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False
            ' Test mode fills every box and prints "123" in place of the real slip number, so one
            ' page shows all mark positions.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw2)
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw3)
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw4)
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw5)
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw6)
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw7)
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw8)
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw9)
                ev.Graphics.FillRectangle(myBrush, OKMultiDraw10)
                ev.Graphics.FillRectangle(myBrush, OKRecPowerPlay)

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                ' Normal last page: the real slip number, then at most one multi-draw box.
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Values 2 to 10 each map to their own box; 1, and anything outside 1 to 10, leave
                ' the multi-draw area blank on this layout.
                Select Case NumOfCheckedMultiPlay
                    Case 1
                        'Do Nothing
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw10)
                    Case Else
                        'Do nothing for now...
                End Select
            End If

            ' Sits outside the test branch, so when checked the power-play box is filled on a
            ' normal last page too; in test mode it is simply filled twice.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, OKRecPowerPlay)
            End If
        Else
            ' A non-final page with NumberOfRounds at 5 gets the same slip number, multi-draw and
            ' power-play marks as a normal last page, but keeps HasMorePages True so another page
            ' follows. Test mode has no effect here.
            If NumberOfRounds = 5 Then  'This stops the printing of a multiplay on the page when we wrap back in adjust the text on the slip
                ev.HasMorePages = True
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                Select Case NumOfCheckedMultiPlay
                    Case 1
                        'do nothing
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, OKMultiDraw10)
                End Select

                If chkPowerPlay.Checked = True Then
                    ev.Graphics.FillRectangle(myBrush, OKRecPowerPlay)
                End If
            Else
                ' Any other non-final page gets only its slip number, with no multi-draw or
                ' power-play mark.
                ev.HasMorePages = True
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            End If
        End If
    End Sub
#End Region
#Region " Powerball OR Printing "
    ''' <summary>
    ''' Same flow as PrintPowerball_OK, but with the OR box positions and
    ''' PrintDocumentPowerball_OR_PrintPage as the page handler.
    ''' </summary>
    Function PrintPowerball_OR()
        'PRINT SETUP
        intNumberOfPlaySlips = 1
        'Slip Positions
        ORMultiDraw1 = New Rectangle(158.5 + gMultiPlay_H_Align, 766 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Every OR box adds both gMultiPlay_V_Space and gMultiPlay_V_Align, so the row moves as
        ' one. Base x grows by 24.5 or 25.5 per box, plus one spacing per step from draw 1, and
        ' with zero offsets 158.5 rounds to 158 and 208.5 to 208.
        ORMultiDraw2 = New Rectangle(183 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 766 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ORMultiDraw3 = New Rectangle(208.5 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 766 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ORMultiDraw4 = New Rectangle(233 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 766 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' Shares the row's base y of 766 but takes only the gPP offsets, not the multi-draw ones.
        OR_RecPowerPlay = New Rectangle(133 + gPP_H_Adjustment, 766 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        ' Zeroed before the document is created, so the first OR page compares a count of 0 with
        ' ArrayCount.
        AdvanceThruArray = 0

        Dim somestring As String
        Dim printPreviewDialog1 As New PrintPreviewDialog()
        ' A new PrintDocument per call, so the handler attached below is the only one it carries.
        Dim printDocument1 As New System.Drawing.Printing.PrintDocument()

        Dim marginz As New System.Drawing.Printing.Margins(100, 100, 100, 100)
        printDocument1.DefaultPageSettings.Margins = marginz

        printDocument1.DefaultPageSettings.Landscape = False

        ShowBusyCursor()
        MakeArrayOfAllCheckedNumbers(somestring)

        If NoKeepersAreCheck(somestring) Then
            'Do nothing
        Else
            ' As in the OK routine, the exception path skips the reprint step but still restores
            ' the cursor afterwards.
            Try

                'We want to set the PrintPage event handler to our custom PrintPage function (PrintDocument_PrintPage)
                AddHandler printDocument1.PrintPage, AddressOf PrintDocumentPowerball_OR_PrintPage

                ' Assign the printer setting to the PrintDocument object.
                PrintDialog1.Document = printDocument1
                ' Call Print Dialog and if user clicks Print then
                If (PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                    printDocument1.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                Else
                End If
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("An error occurred while printing..." + vbCrLf + "Check that the printer is on, and has play slips loaded in it." + vbCrLf + vbCrLf + "Problem: " + ex.ToString(), "The Lottery Picker 2007")
            End Try

            ShowDefaultCursor()
        End If
    End Function

    ' The PrintPage event is raised for each page to be printed.
    Private Sub PrintDocumentPowerball_OR_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        'Spin out the Common PB Printing Routine NewStyleSlips - used by all 3 PB draws
        Common_PB_PrintingRoutine_NewStyleSlips_OffSetWniteBallsBlockOne(ev)

        ' Called before the last-page test, so it runs on every page, even pages that never use
        ' the value.
        Dim Int_NumOfCheckedMultiPlay As Integer
        Int_NumOfCheckedMultiPlay = WhichMultiPlayIsSelected()
        ' Same end rule as the OK handler: only the page that finds AdvanceThruArray at or past
        ' ArrayCount stops the job.
        If AdvanceThruArray >= ArrayCount Then

            ev.HasMorePages = False
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, ORMultiDraw1)
                ev.Graphics.FillRectangle(myBrush, ORMultiDraw2)
                ev.Graphics.FillRectangle(myBrush, ORMultiDraw3)
                ev.Graphics.FillRectangle(myBrush, ORMultiDraw4)
                ev.Graphics.FillRectangle(myBrush, OR_RecPowerPlay)

                ' Same test text as the OK layout, drawn at the same global slip-number position.
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Unlike the OK layout, a choice of 1 is marked here with ORMultiDraw1; values
                ' outside 1 to 4 mark nothing.
                Select Case Int_NumOfCheckedMultiPlay

                    Case 1
                        ev.Graphics.FillRectangle(myBrush, ORMultiDraw1)

                    Case 2
                        ev.Graphics.FillRectangle(myBrush, ORMultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, ORMultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, ORMultiDraw4)
                End Select
            End If

            ' Outside the test branch as well, so a checked power-play box is marked on the last
            ' page in both modes.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, OR_RecPowerPlay)
            End If
        Else
            ' Only at NumberOfRounds 5 does a non-final OR page carry multi-draw and power-play
            ' marks.
            If NumberOfRounds = 5 Then
                ev.HasMorePages = True

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                Select Case Int_NumOfCheckedMultiPlay
                    Case 1
                        ev.Graphics.FillRectangle(myBrush, ORMultiDraw1)
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, ORMultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, ORMultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, ORMultiDraw4)
                End Select

                If chkPowerPlay.Checked = True Then
                    ev.Graphics.FillRectangle(myBrush, OR_RecPowerPlay)
                End If
            Else
                ' Other non-final OR pages get the slip number alone.
                ev.HasMorePages = True
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            End If
        End If
    End Sub
#End Region
#Region " Powerball PA Printing "
    ''' <summary>
    ''' Same flow again with the PA positions, whose boxes are keyed by draw counts rather than by 1
    ''' to 10.
    ''' </summary>
    Function PrintPowerball_PA()
        'PRINT SETUP
        intNumberOfPlaySlips = 1
        'Slip Positions
        PA_MultiDraw2 = New Rectangle(131.2 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align, 79 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Each box is 25 base units below the previous one in x but has one spacing fewer. With a
        ' spacing of 2 and zero alignment, draw 2 sits at 131.2 + 16 = 147.2, which becomes 147,
        ' and draw 5 at 106.2 + 14 = 120.2, which becomes 120.
        PA_MultiDraw5 = New Rectangle(106.2 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align, 79 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        PA_MultiDraw10 = New Rectangle(81.2 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 79 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        PA_MultiDraw20 = New Rectangle(56.2 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 79 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        PA_MultiDraw26 = New Rectangle(31.2 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 79 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' The power-play box sits 14 units below the multi-draw row's base y of 79, at base x 157.
        PA_RecPowerPlay = New Rectangle(157 + gPP_H_Adjustment, 93 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        ' Zeroed so the PA page loop also starts at the first entry.
        AdvanceThruArray = 0

        Dim somestring As String
        Dim printPreviewDialog1 As New PrintPreviewDialog()
        Dim printDocument1 As New System.Drawing.Printing.PrintDocument()

        Dim marginz As New System.Drawing.Printing.Margins(100, 100, 100, 100)
        printDocument1.DefaultPageSettings.Margins = marginz

        printDocument1.DefaultPageSettings.Landscape = False

        ShowBusyCursor()
        MakeArrayOfAllCheckedNumbers(somestring)

        If NoKeepersAreCheck(somestring) Then
            'Do nothing
        Else
            Try

                'We want to set the PrintPage event handler to our custom PrintPage function (PrintDocument_PrintPage)
                AddHandler printDocument1.PrintPage, AddressOf PrintDocumentPowerball_PA_PrintPage

                ' Assign the printer setting to the PrintDocument object.
                PrintDialog1.Document = printDocument1
                ' Call Print Dialog and if user clicks Print then
                If (PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                    printDocument1.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                Else
                End If
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("An error occurred while printing..." + vbCrLf + "Check that the printer is on, and has play slips loaded in it." + vbCrLf + vbCrLf + "Problem: " + ex.ToString(), "The Lottery Picker 2007")
            End Try

            ShowDefaultCursor()
        End If
    End Function

    ' The PrintPage event is raised for each page to be printed.
    Private Sub PrintDocumentPowerball_PA_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        'Spin out the Common MM rmPrint routine used by all 3 MM draws
        Common_MM_PrintingRoutine(ev)

        ' The PA handler calls Common_MM_PrintingRoutine instead of a PB routine, so whatever that
        ' routine draws is on the page before any box here.
        Dim NumOfCheckedMultiPlay As Integer
        NumOfCheckedMultiPlay = WhichMultiPlayIsSelected()
        ' The last-page test is identical to the other two handlers, so the PA job ends under the
        ' same condition.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, PA_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, PA_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, PA_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, PA_MultiDraw20)
                ev.Graphics.FillRectangle(myBrush, PA_MultiDraw26)
                ev.Graphics.FillRectangle(myBrush, PA_RecPowerPlay)

                ' The test page marks all five draw boxes and the power-play box at once.
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' The selection is matched against the draw counts 2, 5, 10, 20 and 26; any other
                ' value, such as 3, leaves every multi-draw box blank.
                Select Case NumOfCheckedMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw2)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw10)
                    Case 20
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw20)
                    Case 26
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw26)
                End Select
            End If

            ' As on the other layouts, a checked power-play box is marked on the last page whether
            ' or not test mode is on.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, PA_RecPowerPlay)
            End If
        Else
            ' A non-final PA page gets its marks only while NumberOfRounds is 5.
            If NumberOfRounds = 5 Then
                ev.HasMorePages = True
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                Select Case NumOfCheckedMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw2)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw10)
                    Case 20
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw20)
                    Case 26
                        ev.Graphics.FillRectangle(myBrush, PA_MultiDraw26)
                End Select
                If chkPowerPlay.Checked = True Then
                    ev.Graphics.FillRectangle(myBrush, PA_RecPowerPlay)
                End If
            Else
                ' Otherwise the page carries just its slip number and asks for another page.
                ev.HasMorePages = True
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            End If
        End If
    End Sub
#End Region

End Class
