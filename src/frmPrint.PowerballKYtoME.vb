Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

#Region " Powerball Kentucky printing "




    '***************************************************************************************************************
    'Purpose: Kentucky Print Program
    '
    'Accepts: Nothing
    '
    'Returns: Printed play slips
    '
    '***************************************************************************************************************

    Public Function PrintPowerball_KY()



        ' The rectangles are rebuilt from the current globals on every call, so a changed
        ' alignment setting takes effect on the next print.
        intNumberOfPlaySlips = 1          'Keep the counter reset to 1


        ' Each KY box sits at a fixed base X, 25 apart, plus gMultiPlay_H_Space times a position
        ' index starting at 2, plus gMultiPlay_H_Align. With H_Space 3 and H_Align 10,
        ' MultiDraw2.X = 185 + 6 + 10 = 201 and MultiDraw4.X = 210 + 9 + 10 = 229, so neighbouring
        ' boxes end up 25 + H_Space apart.
        KY_MultiDraw2.X = (185 + (gMultiPlay_H_Space * 2)) + gMultiPlay_H_Align
        ' All five KY boxes share one row: Y is 784 plus gMultiPlay_V_Space plus
        ' gMultiPlay_V_Align, so either global moves the whole row.
        KY_MultiDraw2.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        ' Every box on every state's slip uses the same gWB_BlockWidth by gWB_BlockHeight size, so
        ' resizing the marks is a single global change.
        KY_MultiDraw2.Width = gWB_BlockWidth
        KY_MultiDraw2.Height = gWB_BlockHeight

        KY_MultiDraw4.X = (210 + (gMultiPlay_H_Space * 3)) + gMultiPlay_H_Align
        KY_MultiDraw4.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        KY_MultiDraw4.Width = gWB_BlockWidth
        KY_MultiDraw4.Height = gWB_BlockHeight


        KY_MultiDraw6.X = (235 + (gMultiPlay_H_Space * 4)) + gMultiPlay_H_Align
        KY_MultiDraw6.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        KY_MultiDraw6.Width = gWB_BlockWidth
        KY_MultiDraw6.Height = gWB_BlockHeight


        KY_MultiDraw10.X = (260 + (gMultiPlay_H_Space * 5)) + gMultiPlay_H_Align
        KY_MultiDraw10.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        KY_MultiDraw10.Width = gWB_BlockWidth
        KY_MultiDraw10.Height = gWB_BlockHeight


        KY_MultiDraw26.X = (285 + (gMultiPlay_H_Space * 6)) + gMultiPlay_H_Align
        KY_MultiDraw26.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        KY_MultiDraw26.Width = gWB_BlockWidth
        KY_MultiDraw26.Height = gWB_BlockHeight


        '******************************************************************
        'Set up the Rectangle for the PowerPlay
        KY_RecPowerPlay.X = (130 + gPP_H_Adjustment)                    'The "130" is the horizontal starting point
        ' Power Play uses its own gPP_ adjustments instead of the multi-play globals, so it can be
        ' aligned on its own while sharing the 784 base row with the multi-draw boxes.
        KY_RecPowerPlay.Y = (784 + gPP_V_Adjustment)                    'This is the vertical starting point

        KY_RecPowerPlay.Width = gWB_BlockWidth
        KY_RecPowerPlay.Height = gWB_BlockHeight


        ' Lets pending window messages run before the busy cursor and the print dialog appear.
        Application.DoEvents()

        ResetVariableAndArrayIfNotReprinting()

        ' Start from the first array entry on every job, reprints included. The PrintPage handler
        ' compares this against ArrayCount on each page.
        AdvanceThruArray = 0

        Dim pd As PrintPreviewDialog
        Dim prDoc As PrintDocument
        Dim myMargins As Margins

        pd = New PrintPreviewDialog()
        ' A new PrintDocument on each call means the AddHandler below never stacks a second
        ' PrintPage handler onto an earlier job's document.
        prDoc = New PrintDocument()

        ' Margins are given in hundredths of an inch, so 100 on each side is one inch.
        myMargins = New Margins(100, 100, 100, 100)        'Setup the margins as close to zero as possible

        prDoc.DefaultPageSettings.Margins = myMargins

        ' All rectangle coordinates assume a portrait page.
        prDoc.DefaultPageSettings.Landscape = False

        Dim StrDrawingNumbers As String


        ShowBusyCursor()

        ' StrDrawingNumbers is passed here and then to NoKeepersAreCheck, so the two calls must
        ' stay in this order.
        MakeArrayOfAllCheckedNumbers(StrDrawingNumbers)

        ' When nothing is checked for this game, the whole print path is skipped: no dialog
        ' appears and the reprint state is left as it was.
        If NoKeepersAreCheck(StrDrawingNumbers) = True Then
            'No need to print if all numbers are not selected for that game.
        Else

            Try
                ' The handler is attached before Print so that every page of this job, including
                ' the final one, is drawn with the Kentucky layout.
                AddHandler prDoc.PrintPage, AddressOf PrintDocumentPowerball_KY_PrintPage          'When the print statement is issued in the next line, this routine is called.
                PrintDialog1.Document = prDoc

                ' Cancelling the dialog prints nothing and does not enable reprinting.
                If PrintDialog1.ShowDialog() = DialogResult.OK Then
                    ' Print raises PrintPage repeatedly on this thread and returns only after a
                    ' page sets HasMorePages to False.
                    prDoc.Print()
                    ' Reached only when the user chose OK and Print returned without an exception,
                    ' so a failed job never enables reprint.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch Ex As Exception
                ' A failure while printing, including one raised inside the PrintPage handler
                ' during Print, lands here, and the full exception text is shown.
                MessageBox.Show("An error occurred while printing..." & vbNewLine & "Check that the printer is on, and has play slips loaded in it." & _
                vbNewLine & vbNewLine & "Problem: " & Ex.ToString, "The Lottery Picker 2007")
            End Try

            ' Restores the cursor after both a successful print and the handled error path.
            ShowDefaultCursor()

        End If


    End Function


    '***************************************************************************************************************
    'Purpose: Here we draw the graphics and text to the slip
    '
    'Accepts: Standard
    '
    'Returns: Nothing
    '
    '***************************************************************************************************************
    Private Sub PrintDocumentPowerball_KY_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Runs once per slip. The page goes through Common_PB_PrintingRoutine before any Kentucky
        ' marks are added, so the marks are drawn after whatever it puts on the page.
        Dim intMultiPlay As Int32

        Common_PB_PrintingRoutine(ev)

        ' Read again on every page, so each slip uses the multi-draw choice current at that
        ' moment.
        intMultiPlay = WhichMultiPlayIsSelected()


        ' Final-slip test: once the counter has reached ArrayCount, this page ends the job and
        ' gets the full set of marks.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False          'We are finished printing
            ' Test mode replaces the real slip number and the single chosen box with every box on
            ' the KY slip, so any misaligned box shows up on one sheet.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, KY_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, KY_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, KY_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, KY_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, KY_MultiDraw26)

                ev.Graphics.FillRectangle(myBrush, KY_RecPowerPlay)

                ' A fixed "123" is drawn instead of a real slip number, so only its position is
                ' under test.
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)                                              'This line of code will print the draw number on the slip
            Else


                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip


                ' Only the listed values mark a box. Any other result from
                ' WhichMultiPlayIsSelected, such as 3 or 0, leaves every KY box blank.
                Select Case intMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw2)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw4)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw6)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw10)
                    Case 26
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw26)
                End Select


            End If


            ' This check sits outside the test branch, so Power Play is also filled in test mode
            ' when the box is checked. Filling the same rectangle twice changes nothing.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, KY_RecPowerPlay)
            End If


        Else


            ' Earlier slips get marks only when NumberOfRounds is 5. For any other value, the
            ' multi-draw and Power Play marks appear only on the final slip.
            If NumberOfRounds = 5 Then
                'Here we are printing multi draws


                'Figure out which checkbox is selected first.
                ev.HasMorePages = True      'Continue printing


                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip

                Select Case intMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw2)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw4)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw6)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw10)
                    Case 26
                        ev.Graphics.FillRectangle(myBrush, KY_MultiDraw26)
                End Select


                If chkPowerPlay.Checked = True Then
                    ev.Graphics.FillRectangle(myBrush, KY_RecPowerPlay)
                End If

            Else
                ' Non-final slip outside the 5-round case: only the slip number is printed.
                ev.HasMorePages = True      'Continue printing

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip

            End If

        End If

    End Sub

#End Region

#Region " Powerball Louisiana printing "

    '***************************************************************************************************************
    'Purpose: Louisiana Print Program
    '
    'Accepts: Nothing
    '
    'Returns: Printed play slips
    '
    '***************************************************************************************************************

    Public Function PrintPowerball_LA()




        intNumberOfPlaySlips = 1          'Keep the counter reset to 1


        ' The first LA box has no gMultiPlay_H_Space term, so its index is 0 and the rest follow
        ' at 1 to 5. With H_Space 3 and H_Align 0, the boxes land at 135, 163, 191, 219, 247 and
        ' 275, each 28 apart.
        LA_MultiDraw2.X = 135 + gMultiPlay_H_Align
        LA_MultiDraw2.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        LA_MultiDraw2.Width = gWB_BlockWidth
        LA_MultiDraw2.Height = gWB_BlockHeight

        LA_MultiDraw3.X = (160 + (gMultiPlay_H_Space * 1)) + gMultiPlay_H_Align
        LA_MultiDraw3.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        LA_MultiDraw3.Width = gWB_BlockWidth
        LA_MultiDraw3.Height = gWB_BlockHeight


        LA_MultiDraw4.X = (185 + (gMultiPlay_H_Space * 2)) + gMultiPlay_H_Align
        LA_MultiDraw4.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        LA_MultiDraw4.Width = gWB_BlockWidth
        LA_MultiDraw4.Height = gWB_BlockHeight


        LA_MultiDraw5.X = (210 + (gMultiPlay_H_Space * 3)) + gMultiPlay_H_Align
        LA_MultiDraw5.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        LA_MultiDraw5.Width = gWB_BlockWidth
        LA_MultiDraw5.Height = gWB_BlockHeight


        LA_MultiDraw10.X = (235 + (gMultiPlay_H_Space * 4)) + gMultiPlay_H_Align
        LA_MultiDraw10.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        LA_MultiDraw10.Width = gWB_BlockWidth
        LA_MultiDraw10.Height = gWB_BlockHeight


        LA_MultiDraw20.X = (260 + (gMultiPlay_H_Space * 5)) + gMultiPlay_H_Align
        LA_MultiDraw20.Y = (784 + gMultiPlay_V_Space) + gMultiPlay_V_Align

        LA_MultiDraw20.Width = gWB_BlockWidth
        LA_MultiDraw20.Height = gWB_BlockHeight


        ' The LA Power Play box starts at base X 35 on the same 784 row the multi-draw boxes use.
        LA_RecPowerPlay.X = (35 + gPP_H_Adjustment)                             'The "35" is the horizontal starting point
        LA_RecPowerPlay.Y = (784 + gPP_V_Adjustment)                             'This is the vertical starting point

        LA_RecPowerPlay.Width = gWB_BlockWidth
        LA_RecPowerPlay.Height = gWB_BlockHeight


        Application.DoEvents()

        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0

        Dim pd As PrintPreviewDialog
        Dim prDoc As PrintDocument
        Dim myMargins As Margins

        pd = New PrintPreviewDialog()
        prDoc = New PrintDocument()

        myMargins = New Margins(100, 100, 100, 100)        'Setup the margins as close to zero as possible

        prDoc.DefaultPageSettings.Margins = myMargins

        prDoc.DefaultPageSettings.Landscape = False


        Dim StrDrawingNumbers As String


        ShowBusyCursor()


        MakeArrayOfAllCheckedNumbers(StrDrawingNumbers)


        If NoKeepersAreCheck(StrDrawingNumbers) = True Then
            'No need to print if all numbers are not selected for that game.
        Else


            Try

                ' The only difference from the Kentucky flow is that this job is drawn by the
                ' Louisiana handler and rectangles.
                AddHandler prDoc.PrintPage, AddressOf PrintDocumentPowerball_LA_PrintPage          'When the print statement is issued in the next line, this routine is called.
                PrintDialog1.Document = prDoc

                If PrintDialog1.ShowDialog() = DialogResult.OK Then
                    prDoc.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch Ex As Exception
                MessageBox.Show("An error occurred while printing..." & vbNewLine & "Check that the printer is on, and has play slips loaded in it." & _
                vbNewLine & vbNewLine & "Problem: " & Ex.ToString, "The Lottery Picker 2007")
            End Try

            ShowDefaultCursor()

        End If


    End Function


    '***************************************************************************************************************
    'Purpose: Here we draw the graphics and text to the slip
    '
    'Accepts: Standard
    '
    'Returns: Nothing
    '
    '***************************************************************************************************************
    Private Sub PrintDocumentPowerball_LA_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim intMultiPlay As Int32


        Common_PB_PrintingRoutine(ev)

        intMultiPlay = WhichMultiPlayIsSelected()

        ' Same last-page rule as Kentucky: the counter reaching ArrayCount ends the job, and this
        ' page carries the marks.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False          'We are finished printing
            ' Fills all six LA boxes and the Power Play box, and stamps "123" at the slip-number
            ' position.
            If gEnablePrinterTest = True Then       'Print out a bunch of rectangles so that you can accurately get the number positions.
                ev.Graphics.FillRectangle(myBrush, LA_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, LA_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, LA_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, LA_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, LA_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, LA_MultiDraw20)

                ev.Graphics.FillRectangle(myBrush, LA_RecPowerPlay)


                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)                                              'This line of code will print the draw number on the slip
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip

                ' Louisiana accepts 2, 3, 4, 5, 10 and 20. A value such as 6 or 26, which only
                ' Kentucky uses, marks nothing here.
                Select Case intMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw10)
                    Case 20
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw20)
                End Select

            End If

            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, LA_RecPowerPlay)
            End If


        Else

            ' With NumberOfRounds 5, every earlier Louisiana slip repeats the final slip's box and
            ' Power Play marks next to its slip number.
            If NumberOfRounds = 5 Then
                'Here we are printing multi draws


                'Figure out which checkbox is selected first.
                ev.HasMorePages = True      'Continue printing

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip

                Select Case intMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw10)
                    Case 20
                        ev.Graphics.FillRectangle(myBrush, LA_MultiDraw20)
                End Select

                If chkPowerPlay.Checked = True Then
                    ev.Graphics.FillRectangle(myBrush, LA_RecPowerPlay)
                End If

            Else
                ' Any other NumberOfRounds: earlier slips carry the slip number only.
                ev.HasMorePages = True      'Continue printing

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip

            End If

        End If


    End Sub

#End Region

#Region " Powerball 'Real' Maine printing "

    '***************************************************************************************************************
    'Purpose: 'Real' Maine Print Program
    '
    'Accepts: Nothing
    '
    'Returns: Printed play slips
    '
    '***************************************************************************************************************
    Public Function PrintPowerball_ME()


        intNumberOfPlaySlips = 1          'Keep the counter reset to 1

        ' Rectangle coordinates are Integer, so these half-unit sums are rounded on assignment,
        ' and VB rounds an exact .5 to the even neighbour. With whole-number globals at 0, 146.5
        ' becomes 146, 185.5 becomes 186 and 657.5 becomes 658.
        MEMultiDraw2.X = 146.5 + gMultiPlay_H_Align
        ' gMultiPlay_V_Align moves both Maine rows; gMultiPlay_V_Space moves only the 2 to 5
        ' row.
        MEMultiDraw2.Y = 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align
        MEMultiDraw2.Width = gWB_BlockWidth
        MEMultiDraw2.Height = gWB_BlockHeight

        MEMultiDraw3.X = (166 + (gMultiPlay_H_Space * 1)) + gMultiPlay_H_Align
        MEMultiDraw3.Y = 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align
        MEMultiDraw3.Width = gWB_BlockWidth
        MEMultiDraw3.Height = gWB_BlockHeight

        MEMultiDraw4.X = (185.5 + (gMultiPlay_H_Space * 2)) + gMultiPlay_H_Align
        MEMultiDraw4.Y = 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align
        MEMultiDraw4.Width = gWB_BlockWidth
        MEMultiDraw4.Height = gWB_BlockHeight

        MEMultiDraw5.X = (205 + (gMultiPlay_H_Space * 3)) + gMultiPlay_H_Align
        MEMultiDraw5.Y = 657.5 + gMultiPlay_V_Space + gMultiPlay_V_Align
        MEMultiDraw5.Width = gWB_BlockWidth
        MEMultiDraw5.Height = gWB_BlockHeight


        ' The second row restarts at base X 146.5 but continues the H_Space index at 4. With
        ' H_Space 3 and H_Align 0, MultiDraw6 lands at 146.5 + 12 = 158.5, which rounds to 158, to
        ' the right of MultiDraw2 at 146.
        MEMultiDraw6.X = 146.5 + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align
        MEMultiDraw6.Y = 643.5 + gMultiPlay_V_Align

        MEMultiDraw6.Width = gWB_BlockWidth
        MEMultiDraw6.Height = gWB_BlockHeight


        MEMultiDraw7.X = (166 + (gMultiPlay_H_Space * 5)) + gMultiPlay_H_Align
        MEMultiDraw7.Y = 643.5 + gMultiPlay_V_Align

        MEMultiDraw7.Width = gWB_BlockWidth
        MEMultiDraw7.Height = gWB_BlockHeight

        MEMultiDraw8.X = (185.5 + (gMultiPlay_H_Space * 6)) + gMultiPlay_H_Align
        MEMultiDraw8.Y = 643.5 + gMultiPlay_V_Align

        MEMultiDraw8.Width = gWB_BlockWidth
        MEMultiDraw8.Height = gWB_BlockHeight


        MEMultiDraw9.X = (205 + (gMultiPlay_H_Space * 7)) + gMultiPlay_H_Align
        MEMultiDraw9.Y = 643.5 + gMultiPlay_V_Align

        MEMultiDraw9.Width = gWB_BlockWidth
        MEMultiDraw9.Height = gWB_BlockHeight


        MEMultiDraw10.X = (224.5 + (gMultiPlay_H_Space * 8)) + gMultiPlay_H_Align
        MEMultiDraw10.Y = 643.5 + gMultiPlay_V_Align

        MEMultiDraw10.Width = gWB_BlockWidth
        MEMultiDraw10.Height = gWB_BlockHeight


        ' MultiDraw15 shares index 7 with MultiDraw9, and MultiDraw20 shares index 8 with
        ' MultiDraw10. Those pairs keep a fixed gap of 58.5 and 58 base units whatever H_Space is.
        MEMultiDraw15.X = (263.5 + (gMultiPlay_H_Space * 9)) + gMultiPlay_H_Align
        MEMultiDraw15.Y = 643.5 + gMultiPlay_V_Align

        MEMultiDraw15.Width = gWB_BlockWidth
        MEMultiDraw15.Height = gWB_BlockHeight


        MEMultiDraw20.X = (282.5 + (gMultiPlay_H_Space * 10)) + gMultiPlay_H_Align
        MEMultiDraw20.Y = 643.5 + gMultiPlay_V_Align

        MEMultiDraw20.Width = gWB_BlockWidth
        MEMultiDraw20.Height = gWB_BlockHeight


        ' Maine Power Play uses base 107, 658, a different starting point from the Kentucky and
        ' Louisiana Power Play boxes, and is moved only by the gPP_ adjustments.
        MERecPowerPlay.X = 107 + gPP_H_Adjustment                                             'The "107" is the horizontal starting point
        MERecPowerPlay.Y = 658 + gPP_V_Adjustment                               'This is the vertical starting point

        MERecPowerPlay.Width = gWB_BlockWidth
        MERecPowerPlay.Height = gWB_BlockHeight


        Application.DoEvents()

        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0

        Dim pd As PrintPreviewDialog
        Dim prDoc As PrintDocument
        Dim myMargins As Margins

        pd = New PrintPreviewDialog()
        prDoc = New PrintDocument()

        myMargins = New Margins(100, 100, 100, 100)        'Setup the margins as close to zero as possible

        prDoc.DefaultPageSettings.Margins = myMargins

        prDoc.DefaultPageSettings.Landscape = False

        Dim StrDrawingNumbers As String

        ShowBusyCursor()
        ' Same order as the other states: reset, zero the counter, build the array, then test it
        ' before any dialog is shown.
        MakeArrayOfAllCheckedNumbers(StrDrawingNumbers)

        If NoKeepersAreCheck(StrDrawingNumbers) = True Then
            'No need to print if all numbers are not selected for that game.
        Else

            Try

                ' Adds a handler.

                AddHandler prDoc.PrintPage, AddressOf PrintDocumentPowerball_ME_PrintPage          'When the print statement is issued in the next line, this routine is called.
                ' Handing prDoc to the dialog lets the printer chosen there be the one prDoc.Print
                ' uses for the Maine slips.
                PrintDialog1.Document = prDoc

                If PrintDialog1.ShowDialog() = DialogResult.OK Then
                    prDoc.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch Ex As Exception
                MessageBox.Show("An error occurred while printing..." & vbNewLine & "Check that the printer is on, and has play slips loaded in it." & _
                vbNewLine & vbNewLine & "Problem: " & Ex.ToString, "The Lottery Picker 2007")
            End Try

            ShowDefaultCursor()

        End If


    End Function

#End Region

#Region " Powerball Kansas printing "


    '***************************************************************************************************************
    'Purpose: Here we draw the graphics and text to the slip
    '
    'Accepts: Standard
    '
    'Returns: Nothing
    '
    '***************************************************************************************************************
    Private Sub PrintDocumentPowerball_KS_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Same page logic as Kentucky and Louisiana but with the Kansas rectangles; only the set
        ' of recognised draw counts differs.
        Dim intMultiPlay As Int32

        Common_PB_PrintingRoutine(ev)

        intMultiPlay = WhichMultiPlayIsSelected()


        ' Final Kansas slip: HasMorePages goes False here, and the boxes below are drawn on this
        ' last page.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False          'We are finished printing
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, KS_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, KS_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, KS_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, KS_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, KS_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, KS_MultiDraw15)

                ev.Graphics.FillRectangle(myBrush, KS_RecPowerPlay)


                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)                                              'This line of code will print the draw number on the slip
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip


                ' Kansas recognises 15 where Louisiana recognises 20, so a selection of 20 marks
                ' nothing on a Kansas slip.
                Select Case intMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw10)
                    Case 15
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw15)
                End Select
            End If

            ' Filled whenever Power Play is checked on the final slip, in test mode or not.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, KS_RecPowerPlay)
            End If


        Else

            ' With NumberOfRounds 5, each earlier Kansas slip gets its slip number plus the same
            ' box and Power Play marks as the final one.
            If NumberOfRounds = 5 Then
                'Here we are printing multi draws


                'Figure out which checkbox is selected first.
                ev.HasMorePages = True      'Continue printing

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip

                Select Case intMultiPlay
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw10)
                    Case 15
                        ev.Graphics.FillRectangle(myBrush, KS_MultiDraw15)
                End Select


                If chkPowerPlay.Checked = True Then
                    ev.Graphics.FillRectangle(myBrush, KS_RecPowerPlay)
                End If


            Else

                ' Any other NumberOfRounds: earlier Kansas slips carry the slip number only, and
                ' the job continues to the next page.
                ev.HasMorePages = True      'Continue printing

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)      'This line of code will print the draw number on the slip


            End If

        End If

    End Sub

#End Region


End Class
