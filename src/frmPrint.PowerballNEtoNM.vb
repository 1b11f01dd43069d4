Imports System
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region




#Region "POWERBALL"

    '
    'Multiplayer
    '

    ''' <summary>
    ''' This function starts a print run for the NE slip layout. It computes the box rectangles,
    ''' collects the checked numbers and prints through the dialog. If no numbers are selected, it
    ''' shows no dialog and prints nothing.
    ''' </summary>
    Public Function PrintPowerball_NE()


        intNumberOfPlaySlips = 1

        'MultiPlay
        'NE
        NE_MultiDraw2 = New Rectangle(5 + gMultiPlay_H_Align, 735 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Rectangle takes Integer coordinates, so fractional sums are rounded to whole units. For
        ' example, with gMultiPlay_H_Space 2 and zero align, this box starts at x 30 + 2 = 32.
        NE_MultiDraw4 = New Rectangle(30 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 735 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NE_MultiDraw6 = New Rectangle(55 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 735 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NE_MultiDraw8 = New Rectangle(80 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 735 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NE_MultiDraw10 = New Rectangle(105 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 735 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        NE_MultiDraw16 = New Rectangle(130 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 735 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NE_MultiDraw24 = New Rectangle(155 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 735 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        'PowerPlay
        NE_RecPowerPlay_YES = New Rectangle(229.5 + gPP_H_Adjustment, 735 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
        NE_RecPowerPlay_NO = New Rectangle(256 + gPP_H_Adjustment, 735 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        ' This lets pending window messages run before the busy cursor and the array work start.
        Application.DoEvents()

        ' The page handlers read AdvanceThruArray from 0, so each new run starts at the first
        ' entry.
        ResetVariableAndArrayIfNotReprinting()
        AdvanceThruArray = 0


        Dim aPreviewDialog As New PrintPreviewDialog()
        Dim aPrintDocument As New Drawing.Printing.PrintDocument()


        'Set the DefaultPageSettings.Margins Property on the Drawing.Printing.PrintDocument object instead.

        Dim marger As New Drawing.Printing.Margins(100, 100, 100, 100)
        ' Margins are in hundredths of an inch, so this is one inch on each side. The handlers
        ' draw at fixed coordinates on the page.
        aPrintDocument.DefaultPageSettings.Margins = marger
        aPrintDocument.DefaultPageSettings.Landscape = False


        'PRINT SLIP
        Dim strReadWheelingButtonString As String

        ShowBusyCursor()

        ' This fills the data the page handlers walk through. The If below uses the same string to
        ' decide whether anything is printed.
        MakeArrayOfAllCheckedNumbers(strReadWheelingButtonString)

        If Not NoKeepersAreCheck(strReadWheelingButtonString) Then

            Try
                ' The handler is attached to this new document only, so earlier runs' documents
                ' never fire it.
                AddHandler aPrintDocument.PrintPage, AddressOf PrintDocumentPowerball_NE_PrintPage

                PrintDialog1.Document = aPrintDocument

                ' If the user cancels, nothing prints and the reprint data is not made.
                If PrintDialog1.ShowDialog() = DialogResult.OK Then

                    ' Print raises PrintPage repeatedly, one slip per call, until a handler sets
                    ' HasMorePages to False.
                    aPrintDocument.Print()
                    ' This is reached only after Print returns without throwing, so the reprint
                    ' data reflects a completed run.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch ex As Exception
                ' Any exception from the dialog or printing ends up here. The full exception text
                ' is shown, and the cursor reset below still runs.
                MessageBox.Show("An error occurred while printing..." + vbCrLf + "Check that the printer is on, and has play slips loaded in it." + vbCrLf + vbCrLf + "Problem: " + ex.ToString, "The Lottery Picker 2007")
            End Try

            ShowDefaultCursor()

        End If

    End Function


    ''' <summary>
    ''' This prints one NE slip per call. The routine shared by all layouts runs first. Then the
    ''' page is treated as last, full or slip-number-only, depending on AdvanceThruArray and
    ''' NumberOfRounds.
    ''' </summary>
    Private Sub PrintDocumentPowerball_NE_PrintPage(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)



        Common_PB_PrintingRoutine(ev)


        ' This is read fresh on every page, so every slip in a run gets whatever multi-draw is
        ' selected at that moment.
        Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()




        ' This is the last slip. It gets the multi-draw and power play marks and ends the print
        ' job.
        If AdvanceThruArray >= ArrayCount Then

            ev.HasMorePages = False

            If gEnablePrinterTest = True Then

                ' In test mode every box is filled in place of the selected one, to check
                ' alignment.
                ev.Graphics.FillRectangle(myBrush, NE_MultiDraw2) 'just a test
                ev.Graphics.FillRectangle(myBrush, NE_MultiDraw4) 'just a test
                ev.Graphics.FillRectangle(myBrush, NE_MultiDraw6) 'just a test
                ev.Graphics.FillRectangle(myBrush, NE_MultiDraw8) 'just a test
                ev.Graphics.FillRectangle(myBrush, NE_MultiDraw10) 'just a test

                ev.Graphics.FillRectangle(myBrush, NE_MultiDraw16) 'just a test
                ev.Graphics.FillRectangle(myBrush, NE_MultiDraw24) 'just a test

                ev.Graphics.FillRectangle(myBrush, NE_RecPowerPlay_YES) 'just a test

                ev.Graphics.FillRectangle(myBrush, NE_RecPowerPlay_NO) 'just a test

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)

            Else

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


                ' Case 1 means a single draw, so no box is filled. A value with no Case here, such
                ' as 3, also leaves every NE box blank.
                Select Case intMultiPlay

                    Case 1
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, NE_MultiDraw2)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, NE_MultiDraw4)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, NE_MultiDraw6)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, NE_MultiDraw8)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, NE_MultiDraw10)
                    Case 16
                        ev.Graphics.FillRectangle(myBrush, NE_MultiDraw16)
                    Case 24
                        ev.Graphics.FillRectangle(myBrush, NE_MultiDraw24)


                End Select


            End If

            ' This runs in both test and normal mode. In test mode both boxes are already filled,
            ' so this fills one of them again.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NE_RecPowerPlay_YES)
            Else
                ev.Graphics.FillRectangle(myBrush, NE_RecPowerPlay_NO)
            End If

        ElseIf NumberOfRounds = 5 Then

            ' This asks the framework for another PrintPage call, so the next slip prints.
            ev.HasMorePages = True

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


            Select Case intMultiPlay

                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, NE_MultiDraw2)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, NE_MultiDraw4)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, NE_MultiDraw6)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, NE_MultiDraw8)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, NE_MultiDraw10)
                Case 16
                    ev.Graphics.FillRectangle(myBrush, NE_MultiDraw16)
                Case 24
                    ev.Graphics.FillRectangle(myBrush, NE_MultiDraw24)

            End Select


            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NE_RecPowerPlay_YES)
            Else
                ev.Graphics.FillRectangle(myBrush, NE_RecPowerPlay_NO)
            End If


        Else

            'PRINTING SPACE
            ev.HasMorePages = True

            ' These slips carry only the slip number, and no multi-draw or power play mark.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


        End If

    End Sub


    ''' <summary>
    ''' This runs the same print flow as PrintPowerball_NE, but with the NH two-row multi-draw
    ''' layout and its single power play box.
    ''' </summary>
    Public Function PrintPowerball_NH()


        intNumberOfPlaySlips = 1

        'MultiPlay

        NH_MultiDraw2 = New Rectangle(166 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Box 3 shares box 2's base x of 166, but adds four gMultiPlay_H_Space steps and uses the
        ' upper row. Boxes 5, 7 and 9 pair with 4, 6 and 8 the same way.
        NH_MultiDraw3 = New Rectangle(166 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        NH_MultiDraw4 = New Rectangle(185.5 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NH_MultiDraw5 = New Rectangle(185.5 + gMultiPlay_H_Space * 5 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        NH_MultiDraw6 = New Rectangle(205 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NH_MultiDraw7 = New Rectangle(205 + gMultiPlay_H_Space * 6 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        NH_MultiDraw8 = New Rectangle(224.5 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NH_MultiDraw9 = New Rectangle(224.5 + gMultiPlay_H_Space * 7 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        NH_MultiDraw10 = New Rectangle(244 + gMultiPlay_H_Space * 8 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        NH_MultiDraw15 = New Rectangle(263.5 + gMultiPlay_H_Space * 9 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NH_MultiDraw20 = New Rectangle(282.5 + gMultiPlay_H_Space * 10 + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        'PowerPlay
        NH_RecPowerPlay = New Rectangle(8 + gPP_H_Adjustment, 646 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)


        Application.DoEvents()

        ResetVariableAndArrayIfNotReprinting()
        ' The NH handler starts from the first entry.
        AdvanceThruArray = 0


        Dim aPreviewDialog As New PrintPreviewDialog()
        Dim aPrintDocument As New Drawing.Printing.PrintDocument()


        'Set the DefaultPageSettings.Margins Property on the Drawing.Printing.PrintDocument object instead.

        Dim marger As New Drawing.Printing.Margins(100, 100, 100, 100)
        aPrintDocument.DefaultPageSettings.Margins = marger
        aPrintDocument.DefaultPageSettings.Landscape = False


        'PRINT SLIP
        Dim strReadWheelingButtonString As String

        ShowBusyCursor()

        MakeArrayOfAllCheckedNumbers(strReadWheelingButtonString)

        If Not NoKeepersAreCheck(strReadWheelingButtonString) Then

            Try

                ' The NH handler is attached here. The print flow otherwise matches the NE
                ' function step for step.
                AddHandler aPrintDocument.PrintPage, AddressOf PrintDocumentPowerball_NH_PrintPage

                PrintDialog1.Document = aPrintDocument

                ' Cancel skips both printing and the reprint step.
                If PrintDialog1.ShowDialog() = DialogResult.OK Then

                    aPrintDocument.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch ex As Exception
                MessageBox.Show("An error occurred while printing..." + vbCrLf + "Check that the printer is on, and has play slips loaded in it." + vbCrLf + vbCrLf + "Problem: " + ex.ToString, "The Lottery Picker 2007")
            End Try

            ShowDefaultCursor()

        End If

    End Function


    ''' <summary>
    ''' This prints one NH slip per call, with the same last, full and slip-number-only branching as
    ''' the NE handler.
    ''' </summary>
    Private Sub PrintDocumentPowerball_NH_PrintPage(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)


        Common_PB_PrintingRoutine(ev)


        Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()




        ' This is the last NH slip: the job ends here, with the multi-draw and power play marks.
        If AdvanceThruArray >= ArrayCount Then

            ev.HasMorePages = False

            If gEnablePrinterTest = True Then

                ' Test mode fills all eleven multi-draw boxes across both rows.
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw2) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw3) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw4) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw5) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw6) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw7) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw8) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw9) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw10) 'just a test

                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw15) 'just a test
                ev.Graphics.FillRectangle(myBrush, NH_MultiDraw20) 'just a test

                ev.Graphics.FillRectangle(myBrush, NH_RecPowerPlay) 'just a test

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)

            Else

                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


                ' Case 1 and any unlisted value leave every NH multi-draw box blank.
                Select Case intMultiPlay

                    Case 1
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw10)
                    Case 15
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw15)
                    Case 20
                        ev.Graphics.FillRectangle(myBrush, NH_MultiDraw20)

                End Select

            End If

            ' NH has no NO box, so an unchecked power play leaves that area empty.
            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NH_RecPowerPlay)
            End If

        ElseIf NumberOfRounds = 5 Then

            ev.HasMorePages = True

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


            Select Case intMultiPlay

                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw8)
                Case 9
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw9)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw10)
                Case 15
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw15)
                Case 20
                    ev.Graphics.FillRectangle(myBrush, NH_MultiDraw20)

            End Select


            If chkPowerPlay.Checked = True Then
                ev.Graphics.FillRectangle(myBrush, NH_RecPowerPlay)
            End If


        Else

            'PRINTING SPACE
            ev.HasMorePages = True

            ' These slips carry only the slip number.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


        End If

    End Sub


    ''' <summary>
    ''' This runs the same print flow for the NM layout: five multi-draw boxes in one row at y 782,
    ''' and a YES/NO power play pair.
    ''' </summary>
    Public Function PrintPowerball_NM()


        intNumberOfPlaySlips = 1

        'MultiPlay
        NM_MultiDraw2 = New Rectangle(180.5 + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' Half values round to the nearest even integer. With zero spacing and align, 204.5
        ' becomes 204 and 230.5 becomes 230.
        NM_MultiDraw3 = New Rectangle(204.5 + gMultiPlay_H_Space * 1 + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NM_MultiDraw4 = New Rectangle(230.5 + gMultiPlay_H_Space * 2 + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NM_MultiDraw5 = New Rectangle(254.5 + gMultiPlay_H_Space * 3 + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        NM_MultiDraw10 = New Rectangle(280.5 + gMultiPlay_H_Space * 4 + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)


        'PowerPlay
        NM_RecPowerPlay_YES = New Rectangle(28 + gPP_H_Adjustment, 782 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
        NM_RecPowerPlay_NO = New Rectangle(55 + gPP_H_Adjustment, 782 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        Application.DoEvents()

        ResetVariableAndArrayIfNotReprinting()
        ' The NM handler starts from the first entry.
        AdvanceThruArray = 0


        Dim aPreviewDialog As New PrintPreviewDialog()
        Dim aPrintDocument As New Drawing.Printing.PrintDocument()


        'Set the DefaultPageSettings.Margins Property on the Drawing.Printing.PrintDocument object instead.

        Dim marger As New Drawing.Printing.Margins(100, 100, 100, 100)
        aPrintDocument.DefaultPageSettings.Margins = marger
        aPrintDocument.DefaultPageSettings.Landscape = False


        'PRINT SLIP
        Dim strReadWheelingButtonString As String

        ShowBusyCursor()

        MakeArrayOfAllCheckedNumbers(strReadWheelingButtonString)

        ' If this is True, the busy cursor is left as it is, and no dialog is shown.
        If Not NoKeepersAreCheck(strReadWheelingButtonString) Then

            Try
                ' The NM page handler is attached to this run's new document.
                AddHandler aPrintDocument.PrintPage, AddressOf PrintDocumentPowerball_NM_PrintPage

                PrintDialog1.Document = aPrintDocument

                If PrintDialog1.ShowDialog() = DialogResult.OK Then

                    aPrintDocument.Print()
                    ' Reprint data is made only after a confirmed, completed print.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If

            Catch ex As Exception
                MessageBox.Show("An error occurred while printing..." + vbCrLf + "Check that the printer is on, and has play slips loaded in it." + vbCrLf + vbCrLf + "Problem: " + ex.ToString, "The Lottery Picker 2007")
            End Try

            ' This runs after either success or a caught exception.
            ShowDefaultCursor()

        End If

    End Function


#End Region


End Class
