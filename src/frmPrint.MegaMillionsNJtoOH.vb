Imports System.Drawing.Printing


Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

#Region " Variable "
#End Region

#Region " Variable "
#End Region

#Region " Variables "
#End Region

#Region " NJ Print Mega Millions Routine, slips print backwards Sub "
    ''' <summary>
    ''' PrintDocument raises this handler once per page and keeps raising it while HasMorePages is
    ''' left True.
    ''' </summary>
    Private Sub PrintDocumentMegaMillion_NJ_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ' This runs first on every page, including the last page and the alignment test, so the
        ' marks below are drawn after whatever it puts on the page.
        Common_MM_PrintingRoutine_NewStyleSlips_PrintsBackwards(ev)
        Dim gTotalNumberOfPlayOnSheet As Integer
        ' The count picks a single box. For example, 6 fills NJ_MultiDraw6, while 1, or a count
        ' with no box such as 10, fills nothing.
        gTotalNumberOfPlayOnSheet = WhichMultiPlayIsSelected()


        ' This is the last page: setting HasMorePages to False below ends the job after this page
        ' is drawn.
        If (AdvanceThruArray >= ArrayCount) Then

            ev.HasMorePages = False

            ' In test mode every box is filled at once, including both payout boxes, so the whole
            ' layout can be checked against a blank slip.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, NJ_PayChoice_CashOption)
                ev.Graphics.FillRectangle(myBrush, NJ_PayChoice_AnnualOption)

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                ' A normal last page gets the real slip number, then one multi-draw box and at
                ' most one payout box.
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                Select Case gTotalNumberOfPlayOnSheet
                    ' Case 1 draws nothing, so a single-draw play leaves every multi-draw box
                    ' blank.
                    Case 1
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw8)
                End Select

                Select Case UCase(gPayOutOption)
                    Case "CASH"
                        ev.Graphics.FillRectangle(myBrush, NJ_PayChoice_CashOption)
                    Case "ANNUAL"
                        ev.Graphics.FillRectangle(myBrush, NJ_PayChoice_AnnualOption)
                End Select
            End If

        ElseIf NumberOfRounds = 5 Then
            ' An earlier page gets the same marks as a normal last page when NumberOfRounds is 5,
            ' and asks for another page.
            ev.HasMorePages = True


            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            Select Case gTotalNumberOfPlayOnSheet
                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, NJ_MultiDraw8)
            End Select

            Select Case UCase(gPayOutOption)
                Case "CASH"
                    ev.Graphics.FillRectangle(myBrush, NJ_PayChoice_CashOption)
                Case "ANNUAL"
                    ev.Graphics.FillRectangle(myBrush, NJ_PayChoice_AnnualOption)
            End Select

        Else
            ' Any other earlier page gets only its slip number; no multi-draw or payout box is
            ' filled.
            ev.HasMorePages = True

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If
    End Sub

#End Region

#Region " NY this is the NEW MegaMillions slip printing.    01/22/2013 "
    ''' <summary>
    ''' Builds the New York box rectangles from fixed offsets plus the alignment settings, collects
    ''' the checked numbers, and shows the printer dialog. It then prints and, once printing
    ''' succeeds, keeps the numbers for reprinting.
    ''' </summary>
    Public Function PrintMegaMillions_NY() As Object
        intNumberOfPlaySlips = 1         'initialize to 1 play slip so that GetPlaySlipNumberAndPrintNumberOnSlip function will be aware of it

#Region " define the play slip multiplay rectangles "
        ' With all alignment and spacing values at 0, this box sits at x 161.2, which the Integer
        ' arguments of Rectangle round to 161, and y 94. Each later box's base drops by 25 while
        ' gMultiPlay_H_Space is added once more, so boxes step by H_Space minus 25. With H_Space
        ' at 0, the 26-draw box ends at x 11.
        NY_MultiDraw2 = New Rectangle(161.2 + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NY_MultiDraw3 = New Rectangle(136.2 + (gMultiPlay_H_Space * 1) + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NY_MultiDraw4 = New Rectangle(111.2 + (gMultiPlay_H_Space * 2) + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NY_MultiDraw5 = New Rectangle(86.2 + (gMultiPlay_H_Space * 3) + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NY_MultiDraw10 = New Rectangle(61.2 + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NY_MultiDraw15 = New Rectangle(36.2 + (gMultiPlay_H_Space * 5) + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NY_MultiDraw26 = New Rectangle(11.2 + (gMultiPlay_H_Space * 6) + gMultiPlay_H_Align, 94 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
#End Region

#Region " define the pay choice option "
        ' Cash sits at x 135 and annual at 260 plus gPayChoice_H_Space, so the spacing setting
        ' moves only the annual box. Both share y 119 plus gPayChoice_V_Align.
        NY_PayChoice_CashOption = New Rectangle(135 + gPayChoice_H_Align, 119 + gPayChoice_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        NY_PayChoice_AnnualOption = New Rectangle(260 + gPayChoice_H_Space + gPayChoice_H_Align, 119 + gPayChoice_V_Align, gWB_BlockWidth, gWB_BlockHeight)
#End Region

        ' Application.DoEvents handles pending window messages so the form can repaint before the
        ' busy cursor and the modal print dialog.
        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()

        ' Starting at 0 means the handler's last-page test begins fresh, even after an earlier job
        ' moved it.
        AdvanceThruArray = 0

        Dim PrintPreviewDialog1 As New PrintPreviewDialog()
        Dim PrintDocument1 As New PrintDocument
        ' Margins are in hundredths of an inch, so 100 on each side is one inch; portrait
        ' orientation is set on the next line.
        Dim p As New Printing.Margins(100, 100, 100, 100)
        PrintDocument1.DefaultPageSettings.Margins = p
        PrintDocument1.DefaultPageSettings.Landscape = False

        ShowBusyCursor()

        Dim TempPlaySlip As String
        ' TempPlaySlip is passed to both helpers, and printing goes ahead only when
        ' NoKeepersAreCheck returns False for it.
        MakeArrayOfAllCheckedNumbers(TempPlaySlip)


        If Not NoKeepersAreCheck(TempPlaySlip) Then

            Try
                ' The handler is attached to a PrintDocument created on each call, so repeated
                ' prints never stack handlers on one document.
                AddHandler PrintDocument1.PrintPage, AddressOf PrintDocumentMegaMillion_NY_PrintPage
                PrintDialog1.Document = PrintDocument1

                ' Cancelling the dialog skips both the printing and the reprint copy.
                If PrintDialog1.ShowDialog = DialogResult.OK Then
                    ' Print returns only after PrintPage has run for every page, that is, until a
                    ' handler leaves HasMorePages False.
                    PrintDocument1.Print()
                    ' This is reached only when Print finishes without throwing, so a failed job
                    ' never enables reprinting.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If


            Catch ex As Exception
                ' An exception from attaching the handler, showing the dialog or printing lands
                ' here, and the full ex.ToString text, stack trace included, is shown to the user.
                MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
                 "Problem: " & ex.ToString, "The Lottery Picker 2007")
            End Try


            ShowDefaultCursor()

        End If

    End Function

    ''' <summary>
    ''' This handler follows the same three-way page logic as the NJ one, but it starts with
    ''' Common_MM_PrintingRoutine and uses New York's 2, 3, 4, 5, 10, 15 and 26 boxes.
    ''' </summary>
    Private Sub PrintDocumentMegaMillion_NY_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Common_MM_PrintingRoutine(ev)

        Dim gTotalNumberOfPlayOnSheet As Integer
        ' For example, 15 fills NY_MultiDraw15, while counts outside that list, such as 6 or 8,
        ' fill no box.
        gTotalNumberOfPlayOnSheet = WhichMultiPlayIsSelected()


        ' This is the last page; no further PrintPage call follows once HasMorePages is False.
        If (AdvanceThruArray >= ArrayCount) Then

            ev.HasMorePages = False

            ' The New York alignment test fills all seven multi-draw boxes and both payout boxes.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, NY_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, NY_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, NY_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, NY_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, NY_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, NY_MultiDraw15)
                ev.Graphics.FillRectangle(myBrush, NY_MultiDraw26)
                ev.Graphics.FillRectangle(myBrush, NY_PayChoice_CashOption)
                ev.Graphics.FillRectangle(myBrush, NY_PayChoice_AnnualOption)

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Case 1 and any count that has no New York box leave the multi-draw area blank;
                ' only the payout check below still runs.
                Select Case gTotalNumberOfPlayOnSheet
                    Case 1
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, NY_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, NY_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, NY_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, NY_MultiDraw5)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, NY_MultiDraw10)
                    Case 15
                        ev.Graphics.FillRectangle(myBrush, NY_MultiDraw15)
                    Case 26
                        ev.Graphics.FillRectangle(myBrush, NY_MultiDraw26)
                End Select

                Select Case UCase(gPayOutOption)
                    Case "CASH"
                        ev.Graphics.FillRectangle(myBrush, NY_PayChoice_CashOption)
                    Case "ANNUAL"
                        ev.Graphics.FillRectangle(myBrush, NY_PayChoice_AnnualOption)
                End Select
            End If


        ElseIf NumberOfRounds = 5 Then
            ' An earlier page with NumberOfRounds at 5 gets the New York multi-draw and payout
            ' marks, and another page is requested.
            ev.HasMorePages = True


            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            Select Case gTotalNumberOfPlayOnSheet
                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, NY_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, NY_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, NY_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, NY_MultiDraw5)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, NY_MultiDraw10)
                Case 15
                    ev.Graphics.FillRectangle(myBrush, NY_MultiDraw15)
                Case 26
                    ev.Graphics.FillRectangle(myBrush, NY_MultiDraw26)
            End Select

            Select Case UCase(gPayOutOption)
                Case "CASH"
                    ev.Graphics.FillRectangle(myBrush, NY_PayChoice_CashOption)
                Case "ANNUAL"
                    ev.Graphics.FillRectangle(myBrush, NY_PayChoice_AnnualOption)
            End Select

        Else
            ' Other earlier pages carry just the slip number.
            ev.HasMorePages = True

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
        End If
    End Sub

#End Region

#Region " OH this is the NEW MegaMillions slip printing.    03/26/2008 "
    ''' <summary>
    ''' This follows the same flow as PrintMegaMillions_NY, but it defines only the nine Ohio
    ''' multi-draw boxes and no payout boxes.
    ''' </summary>
    Public Function PrintMegaMillions_OH() As Object
        intNumberOfPlaySlips = 1         'initialize to 1 play slip so that GetPlaySlipNumberAndPrintNumberOnSlip function will be aware of it

#Region " define the play slip multiplay rectangles "
        ' All Ohio boxes share y 747.35, which rounds to 747 when the added offsets are 0. Box k
        ' after the first also gets gMultiPlay_H_Space times k. For example, with H_Space at 2,
        ' OH_MultiDraw3 sits at 36 + 2 = 38, and OH_MultiDraw10 at 215.9 + 16, which rounds to
        ' 232.
        OH_MultiDraw2 = New Rectangle(10 + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OH_MultiDraw3 = New Rectangle(36 + (gMultiPlay_H_Space * 1) + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OH_MultiDraw4 = New Rectangle(61 + (gMultiPlay_H_Space * 2) + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OH_MultiDraw5 = New Rectangle(86 + (gMultiPlay_H_Space * 3) + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OH_MultiDraw6 = New Rectangle(114.1 + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OH_MultiDraw7 = New Rectangle(139.1 + (gMultiPlay_H_Space * 5) + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OH_MultiDraw8 = New Rectangle(163.8 + (gMultiPlay_H_Space * 6) + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OH_MultiDraw9 = New Rectangle(188.8 + (gMultiPlay_H_Space * 7) + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        OH_MultiDraw10 = New Rectangle(215.9 + (gMultiPlay_H_Space * 8) + gMultiPlay_H_Align, 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
#End Region

        Application.DoEvents()
        ' Shared state is reset and the array position set back to 0 before any page is drawn,
        ' exactly as in the New York job.
        ResetVariableAndArrayIfNotReprinting()

        AdvanceThruArray = 0

        Dim PrintPreviewDialog1 As New PrintPreviewDialog()
        Dim PrintDocument1 As New PrintDocument
        Dim p As New Printing.Margins(100, 100, 100, 100)
        PrintDocument1.DefaultPageSettings.Margins = p
        PrintDocument1.DefaultPageSettings.Landscape = False

        ShowBusyCursor()

        Dim TempPlaySlip As String
        MakeArrayOfAllCheckedNumbers(TempPlaySlip)


        If Not NoKeepersAreCheck(TempPlaySlip) Then

            Try
                ' PrintDocumentPowerball_OH_PrintPage is the Ohio handler defined below, and it
                ' uses the OH rectangles built above.
                AddHandler PrintDocument1.PrintPage, AddressOf PrintDocumentPowerball_OH_PrintPage
                PrintDialog1.Document = PrintDocument1

                If PrintDialog1.ShowDialog = DialogResult.OK Then
                    PrintDocument1.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If


            Catch ex As Exception
                MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
                 "Problem: " & ex.ToString, "The Lottery Picker 2007")
            End Try


            ShowDefaultCursor()
        End If

    End Function

    ''' <summary>
    ''' Common_PB_PrintingRoutine_For_Minnesota runs first on every page. Unlike the NJ and NY
    ''' handlers, this one has no Case 1 and no payout marks, and its alignment test fills only the
    ''' nine multi-draw boxes plus "123".
    ''' </summary>
    Private Sub PrintDocumentPowerball_OH_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Common_PB_PrintingRoutine_For_Minnesota(ev)

        Dim gTotalNumberOfPlayOnSheet As Integer
        gTotalNumberOfPlayOnSheet = WhichMultiPlayIsSelected()


        ' This is the last page; setting HasMorePages to False ends the Ohio job here.
        If (AdvanceThruArray >= ArrayCount) Then

            ev.HasMorePages = False

            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw9)
                ev.Graphics.FillRectangle(myBrush, OH_MultiDraw10)

                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' A count of 1, or one above 10, matches no case and leaves every Ohio box blank.
                Select Case gTotalNumberOfPlayOnSheet
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, OH_MultiDraw10)
                End Select

            End If


        ElseIf NumberOfRounds = 5 Then
            ' An earlier page with NumberOfRounds at 5 gets its Ohio multi-draw mark, and another
            ' page is requested.
            ev.HasMorePages = True


            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            Select Case gTotalNumberOfPlayOnSheet
                Case 2
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw8)
                Case 9
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw9)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, OH_MultiDraw10)
            End Select

        Else
            ' Other earlier pages get only the slip number, and printing continues to the next
            ' page.
            ev.HasMorePages = True

            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

        End If
    End Sub

#End Region

End Class
