Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    'Powerball Idaho

    'Powerball Kansas

    'Powerball Indiana


    ''' <summary>
    ''' PrintDocument calls this once per page. It keeps asking for pages while AdvanceThruArray is
    ''' below ArrayCount, and marks the multi-draw box only on the last page or when NumberOfRounds
    ''' is 5.
    ''' </summary>
    Private Sub PrintDocumentPowerball_IA_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ' The shared routine runs on every page before the last-page test, so the page counters
        ' are compared after it has run.
        Common_PB_PrintingRoutine(ev)

        ' CInt converts whatever the selection returns. A value that matches no Case below leaves
        ' every multi-draw box empty.
        Dim MultiPlay As Integer = CInt(WhichMultiPlayIsSelected())

        ' This is the last page. Setting HasMorePages to False ends the print job after this page
        ' is drawn.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False
            If gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, IAMultiDraw2)
                ev.Graphics.FillRectangle(myBrush, IAMultiDraw3)
                ev.Graphics.FillRectangle(myBrush, IAMultiDraw4)
                ev.Graphics.FillRectangle(myBrush, IAMultiDraw5)
                ev.Graphics.FillRectangle(myBrush, IAMultiDraw10)
                ' Test mode fills every box and prints the fixed "123" in place of the real slip
                ' number, so the alignment of all positions can be checked on one slip.
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                ' Normal last page: the real slip number is printed first, then the box for the
                ' chosen number of draws.
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                Select Case MultiPlay

                    'Puts an X in appropriate multidraw box for Powerball
                    Case 1

                    ' A selection of 1 falls into the empty Case 1 above and marks nothing,
                    ' because a single draw needs no box.
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, IAMultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, IAMultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, IAMultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, IAMultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, IAMultiDraw10)

                End Select
            End If
        ElseIf NumberOfRounds = 5 Then
            ' This page is not the last but NumberOfRounds is 5. The handler asks for another page
            ' and still marks the slip number and the multi-draw box.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            Select Case MultiPlay

                'Puts an X in appropriate multidraw box for Powerball
                Case 1

                Case 2
                    ev.Graphics.FillRectangle(myBrush, IAMultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, IAMultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, IAMultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, IAMultiDraw5)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, IAMultiDraw10)

            End Select
        Else
            ' All other pages before the last get only the slip number, with no multi-draw box.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If


    End Sub

    ''' <summary>
    ''' This sets up the Idaho slip and prints it. It computes the box positions, resets the
    ''' counters, collects the checked numbers and prints only if some are selected. It then stores
    ''' the selection for reprinting after a successful Print.
    ''' </summary>
    Function PrintPowerball_ID()

        intNumberOfPlaySlips = 1

        ' The boxes are 25 units apart before spacing and alignment. With zero spacing and
        ' alignment, CInt rounds half to even, so 10.5, 35.5, 60.5, 85.5 and 110.5 become 10, 36,
        ' 60, 86 and 110.
        ID_MultiDraw2 = New Rectangle(CInt(10.5 + gMultiPlay_H_Align), CInt(782 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        ID_MultiDraw3 = New Rectangle(CInt(35.5 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align), CInt(782 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        ID_MultiDraw4 = New Rectangle(CInt(60.5 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align), CInt(782 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        ID_MultiDraw5 = New Rectangle(CInt(85.5 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align), CInt(782 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        ID_MultiDraw10 = New Rectangle(CInt(110.5 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align), CInt(782 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        ID_RecPowerPlay = New Rectangle(CInt(210 + gPP_H_Adjustment), CInt(782 + gPP_V_Adjustment), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))

        ' Pending window messages are handled before the busy cursor is shown and the print dialog
        ' opens.
        Application.DoEvents()

        ' This must run before the checked numbers are collected below, so that a fresh print does
        ' not start from leftover state.
        ResetVariableAndArrayIfNotReprinting()

        ' The page loop starts from the beginning of the array. Without this reset, a second print
        ' in the same session would stop on its first page.
        AdvanceThruArray = 0

        Dim pd As New PrintPreviewDialog
        Dim objDoc As New PrintDocument

        ' PrintDocument margins are in hundredths of an inch, so this is a one-inch margin on
        ' every side, in portrait.
        Dim W_Margins As New Margins(100, 100, 100, 100)
        objDoc.DefaultPageSettings.Margins = W_Margins
        objDoc.DefaultPageSettings.Landscape = False

        ' ShowDefaultCursor restores the cursor only inside the If below.
        ShowBusyCursor()

        Dim PlayKind As String
        ' This fills the array that the page handlers walk through, and NoKeepersAreCheck then
        ' tests PlayKind to see whether anything was selected.
        Me.MakeArrayOfAllCheckedNumbers(PlayKind)

        ''''''''''''''''''''''' at least one number must be selected for printing
        If Not NoKeepersAreCheck(PlayKind) Then
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Try...Catch added on 4/16/2007. If no printer available, message box displays error
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Try

                ' A new PrintDocument is made on each call, so this handler is attached exactly
                ' once per print job.
                AddHandler objDoc.PrintPage, AddressOf PrintDocumentPowerball_ID_PrintPage

                ' The document is attached before ShowDialog so the printer settings chosen in the
                ' dialog apply to it.
                PrintDialog1.Document = objDoc

                Dim result As DialogResult = PrintDialog1.ShowDialog()
                If (result = DialogResult.OK) Then
                    ' Print runs synchronously and calls the page handler once for each page until
                    ' HasMorePages is False. It runs only when the user presses OK; Cancel prints
                    ' nothing.
                    objDoc.Print()
                    ' This runs only after Print returns without an exception, so a failed job
                    ' does not enable reprinting.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch ex As Exception

                ' Any exception from the dialog or from Print ends up here. The full exception
                ' text is shown along with the printer hint.
                MessageBox.Show("An error occurred while printing..." & vbCrLf & _
                                "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
                                "Problem: " & ex.ToString, "The Lottery Picker 2007")

            End Try
            ' This sits after End Try, so the cursor is restored whether printing worked, failed
            ' or was cancelled.
            ShowDefaultCursor()
        End If
    End Function


    ''' <summary>
    ''' This works like the IA handler but also fills the Power Play box. It does so on the last
    ''' page and on NumberOfRounds = 5 pages whenever chkPowerPlay is checked.
    ''' </summary>
    Private Sub PrintDocumentPowerball_ID_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        ' The shared routine draws the common part of every page before the last-page test.
        Common_PB_PrintingRoutine(ev)

        Dim MultiPlay As Integer = CInt(WhichMultiPlayIsSelected())

        ' This is the last page, so no further PrintPage calls follow.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False
            If gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, ID_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, ID_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, ID_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, ID_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, ID_MultiDraw10)
                ' Test mode fills the Power Play box here regardless of chkPowerPlay.
                ev.Graphics.FillRectangle(myBrush, ID_RecPowerPlay)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                Select Case MultiPlay
                    'Puts an X in appropriate multidraw box for Powerball
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, ID_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, ID_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, ID_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, ID_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, ID_MultiDraw10)
                End Select
            End If

            ' This runs after the If, so on the last page a checked Power Play box is filled in
            ' normal mode and filled again in test mode.
            Select Case chkPowerPlay.Checked
                Case True
                    ev.Graphics.FillRectangle(myBrush, ID_RecPowerPlay)
                Case False

            End Select
        ElseIf NumberOfRounds = 5 Then
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            Select Case MultiPlay
                'Puts an X in appropriate multidraw box for Powerball
                Case 2
                    ev.Graphics.FillRectangle(myBrush, ID_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, ID_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, ID_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, ID_MultiDraw5)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, ID_MultiDraw10)
            End Select

            ' Intermediate pages printed when NumberOfRounds is 5 get the Power Play box too.
            Select Case chkPowerPlay.Checked
                Case True
                    ev.Graphics.FillRectangle(myBrush, ID_RecPowerPlay)
                Case False

            End Select
        Else
            ' Other intermediate pages carry only the slip number, with no multi-draw or Power
            ' Play box.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If

    End Sub

    ''' <summary>
    ''' This follows the same sequence as PrintPowerball_ID for the Indiana slip, which offers nine
    ''' multi-draw choices from 2 to 10 and no Power Play box.
    ''' </summary>
    Function PrintPowerball_IN()

        intNumberOfPlaySlips = 1

        ' Offsets fall by 25 as the draw count rises. With zero spacing and alignment, 2 draws
        ' sits at CInt(236.2) = 236 and 10 draws at CInt(36.2) = 36.
        IN_MultiDraw2 = New Rectangle(CInt(236.2 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        IN_MultiDraw3 = New Rectangle(CInt(211.2 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        IN_MultiDraw4 = New Rectangle(CInt(186.2 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        IN_MultiDraw5 = New Rectangle(CInt(161.2 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        IN_MultiDraw6 = New Rectangle(CInt(136.2 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        IN_MultiDraw7 = New Rectangle(CInt(111.2 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        IN_MultiDraw8 = New Rectangle(CInt(86.2 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        IN_MultiDraw9 = New Rectangle(CInt(61.2 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        ' This box gets no gMultiPlay_H_Space term, so it stays fixed while the other boxes spread
        ' rightward as the spacing grows.
        IN_MultiDraw10 = New Rectangle(CInt(36.2 + gMultiPlay_H_Align), CInt(94 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))

        Application.DoEvents()

        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0

        Dim pd As New PrintPreviewDialog
        Dim objDoc As New PrintDocument

        Dim W_Margins As New Margins(100, 100, 100, 100)
        objDoc.DefaultPageSettings.Margins = W_Margins
        objDoc.DefaultPageSettings.Landscape = False

        ShowBusyCursor()

        Dim PlayKind As String
        Me.MakeArrayOfAllCheckedNumbers(PlayKind)

        ''''''''''''''''''''''' at least one number must be selected for printing
        If Not NoKeepersAreCheck(PlayKind) Then
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Try...Catch added on 4/16/2007. If no printer available, message box displays error
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Try

                AddHandler objDoc.PrintPage, AddressOf PrintDocumentPowerball_IN_PrintPage

                PrintDialog1.Document = objDoc

                Dim result As DialogResult = PrintDialog1.ShowDialog()
                If (result = DialogResult.OK) Then
                    objDoc.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch ex As Exception

                MessageBox.Show("An error occurred while printing..." & vbCrLf & _
                                "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
                                "Problem: " & ex.ToString, "The Lottery Picker 2007")

            End Try
            ShowDefaultCursor()
        End If

    End Function

    Private Sub PrintDocumentPowerball_IN_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        ' This slip uses a different shared routine from the IA and ID handlers, so changes to the
        ' common page layout must be made there as well.
        Common_MM_PrintingRoutine_NewStyleSlips_IN(ev)

        Dim MultiPlay As Integer = CInt(WhichMultiPlayIsSelected())

        ' This uses the same last-page test as the other handlers. A selection of 1, or any value
        ' outside 2 to 10, marks no multi-draw box.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False
            If gEnablePrinterTest Then
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw9)
                ev.Graphics.FillRectangle(myBrush, IN_MultiDraw10)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
                ' Each draw count from 2 to 10 maps to its own box. For example, a selection of 7
                ' fills IN_MultiDraw7 at 111.2 + 3 × gMultiPlay_H_Space before alignment.
                Select Case MultiPlay
                    'Puts an X in appropriate multidraw box for Powerball
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, IN_MultiDraw10)
                End Select
            End If
        ElseIf NumberOfRounds = 5 Then
            ' As with the other slips, only NumberOfRounds = 5 pages get the multi-draw box before
            ' the last page.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
            Select Case MultiPlay
                'Puts an X in appropriate multidraw box for Powerball
                Case 2
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw8)
                Case 9
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw9)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, IN_MultiDraw10)
            End Select
        Else
            ' Any other page before the last gets only the slip number.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If



    End Sub

    ''' <summary>
    ''' This sets up and prints the Kansas slip, which adds a 15-draw box and a Power Play box to
    ''' the left of the multi-draw row. It follows the same reset, collect, dialog and print
    ''' sequence as the other Print functions.
    ''' </summary>
    Public Function PrintPowerball_KS()
        intNumberOfPlaySlips = 1

        ' Boxes start at 135 and step by 25 plus gMultiPlay_H_Space for each position. With zero
        ' spacing, the 15-draw box lands at 260.
        KS_MultiDraw2 = New Rectangle(CInt(135 + gMultiPlay_H_Align), CInt(793 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        KS_MultiDraw3 = New Rectangle(CInt(160 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align), CInt(793 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        KS_MultiDraw4 = New Rectangle(CInt(185 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align), CInt(793 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        KS_MultiDraw5 = New Rectangle(CInt(210 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align), CInt(793 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        KS_MultiDraw10 = New Rectangle(CInt(235 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align), CInt(793 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))
        KS_MultiDraw15 = New Rectangle(CInt(260 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align), CInt(793 + gMultiPlay_V_Space + gMultiPlay_V_Align), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))

        ' At 60 before adjustment, this box sits left of the first multi-draw box at 135 and moves
        ' only with the gPP adjustments.
        KS_RecPowerPlay = New Rectangle(CInt(60 + gPP_H_Adjustment), CInt(793 + gPP_V_Adjustment), CInt(gWB_BlockWidth), CInt(gWB_BlockHeight))


        Application.DoEvents()

        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0

        Dim pd As New PrintPreviewDialog
        Dim objDoc As New PrintDocument

        Dim W_Margins As New Margins(100, 100, 100, 100)
        objDoc.DefaultPageSettings.Margins = W_Margins
        objDoc.DefaultPageSettings.Landscape = False

        ShowBusyCursor()

        Dim PlayKind As String
        Me.MakeArrayOfAllCheckedNumbers(PlayKind)

        ''''''''''''''''''''''' at least one number must be selected for printing
        If Not NoKeepersAreCheck(PlayKind) Then
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Try...Catch added on 4/16/2007. If no printer available, message box displays error
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Try

                ' PrintDocumentPowerball_KS_PrintPage is the handler that draws these KS
                ' rectangles.
                AddHandler objDoc.PrintPage, AddressOf PrintDocumentPowerball_KS_PrintPage

                PrintDialog1.Document = objDoc

                Dim result As DialogResult = PrintDialog1.ShowDialog()
                If (result = DialogResult.OK) Then
                    ' The reprint array is built only after this Print returns without an
                    ' exception.
                    objDoc.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch ex As Exception

                MessageBox.Show("An error occurred while printing..." & vbCrLf & _
                                "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
                                "Problem: " & ex.ToString, "The Lottery Picker 2007")

            End Try
            ShowDefaultCursor()
        End If
    End Function


End Class
