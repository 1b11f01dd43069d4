Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    'next two variables set up rectangles used to draw multiplay symbols

    'next two variables set up the font and brush for numbers on a play slip

    'following routine prints one play slip only 

    Function PrintPowerball_RI()

        ' Builds this layout's rectangles, collects the chosen numbers, shows the print dialog and
        ' prints. The rectangles must be set before Print is called, because the page handler
        ' reads them on every page.
        intNumberOfPlaySlips = 1

        'IMPORTANT!!  anytime you add or subtract 1/2 inch, make sure you add or
        'subtract 24 to the Y-axis value
        'ie 11 = 1/2 inch, 35 = 2 inches, etc.
        'using scaling program

        'MULTI-DRAW SYMBOLS

        Me.RI_MultiDraw2 = New Rectangle(10.5 + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' X is 10.5 + 25*n + gMultiPlay_H_Space*n + gMultiPlay_H_Align. For example, with H_Space
        ' 2 and H_Align 0 this box gets 10.5 + 25 + 2 = 37.5, which the Double-to-Integer
        ' conversion Rectangle needs rounds to the even value 38. All six boxes share Y = 782 +
        ' V_Space + V_Align.
        Me.RI_MultiDraw4 = New Rectangle(10.5 + (25 * 1) + (gMultiPlay_H_Space * 1) + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.RI_MultiDraw6 = New Rectangle(10.5 + (25 * 2) + (gMultiPlay_H_Space * 2) + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.RI_MultiDraw8 = New Rectangle(10.5 + (25 * 3) + (gMultiPlay_H_Space * 3) + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.RI_MultiDraw10 = New Rectangle(10.5 + (25 * 4) + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.RI_MultiDraw26 = New Rectangle(10.5 + (25 * 5) + (gMultiPlay_H_Space * 5) + gMultiPlay_H_Align, 782 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' For example, a gPP_H_Adjustment of -5 puts this box at X 205. Its Y base of 782 is the
        ' same as the multi-draw row, so with zero adjustments both sit on the same line.
        Me.RI_RecPowerPlay = New Rectangle(210 + gPP_H_Adjustment, 782 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        ' Lets pending window messages, such as repainting after the click, run before the busy
        ' cursor and dialog appear.
        Application.DoEvents()

        ' Runs before the page counter is reset and before the numbers are collected, so whatever
        ' it clears is already in place when the array is built.
        Call ResetVariableAndArrayIfNotReprinting()

        ' Without this reset, a second print in the same session would begin already at or past
        ' ArrayCount and produce only a final page.
        AdvanceThruArray = 0

        Dim MyPrintPreviewDialogInstance As New PrintPreviewDialog
        ' A new document on every call means the AddHandler below is the only PrintPage handler
        ' attached to it. Repeated calls therefore never stack handlers.
        Dim CustomPrintDocument As New Drawing.Printing.PrintDocument

        ' PrintDocument margins are in hundredths of an inch, so this is one inch on every side.
        Dim CustomVerticalMargin As New Drawing.Printing.Margins(100, 100, 100, 100) 'Initializes the margins of the printing page 

        CustomPrintDocument.DefaultPageSettings.Margins = CustomVerticalMargin 'Apply the customized margin in the print page

        CustomPrintDocument.DefaultPageSettings.Landscape = False  'Makes sure that printing page is in portrait mode

        Call ShowBusyCursor()

        Dim MyNumbers As String
        ' Fills MyNumbers with the checked numbers. NoKeepersAreCheck then tests that string, and
        ' when it returns True the function leaves before any dialog is shown.
        Call Me.MakeArrayOfAllCheckedNumbers(MyNumbers)



        If NoKeepersAreCheck(MyNumbers) Then Exit Function

        Try

            ' Print raises PrintPage once per page and keeps raising it while the handler sets
            ' HasMorePages to True.
            AddHandler CustomPrintDocument.PrintPage, AddressOf PrintDocumentPowerball_RI_PrintPage

            PrintDialog1.Document = CustomPrintDocument

            ' On Cancel nothing is printed and the reprint list is left as it was.
            If PrintDialog1.ShowDialog = DialogResult.OK Then


                CustomPrintDocument.Print()
                ' Reached only after Print returns without an exception, so the reprint list
                ' reflects slips that were actually sent to the printer.
                Call MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()

            End If

        Catch ex As Exception
            ' Exceptions from showing the dialog or from Print end up here, and the reprint step
            ' above is skipped. ex.ToString includes the stack trace in the message.
            MessageBox.Show("An error occurred while printing..." & vbCrLf & _
                                "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
                                "Problem: " & ex.ToString, "The Lottery Picker 2007")

        End Try

        ' Reached after both a normal print and a handled error, so the cursor is restored in both
        ' cases.
        Call ShowDefaultCursor()

    End Function

    ''' <summary>
    ''' Runs once per printed page. Every page gets the slip number. Which other marks a page gets
    ''' depends on whether it is the last page, on test mode and on NumberOfRounds.
    ''' </summary>
    Private Sub PrintDocumentPowerball_RI_PrintPage(ByVal sender As Object, _
                ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        ' Runs on every page before the last-page test, including pages that receive nothing else.
        Call Common_PB_PrintingRoutine(ev)

        Dim MyResults As Integer

        ' Read once per page. The values 2, 4, 6, 8, 10 and 26 each select one box. A value of 1,
        ' or any other value, leaves the multi-draw area untouched.
        MyResults = (WhichMultiPlayIsSelected())

        ' The last-page branch: it stops the loop and adds the marks that belong on the final
        ' slip.
        If AdvanceThruArray >= ArrayCount Then

            ev.HasMorePages = False

            ' Test mode fills every box of this layout and the power-play box so their alignment
            ' can be checked against a real slip.
            If gEnablePrinterTest Then

                ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw10)
                ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw26)
                ev.Graphics.FillRectangle(myBrush, Me.RI_RecPowerPlay)

                'works(numbers on play slip)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)

            Else

                'if checkbox checked then draw multiplay rectangles
                'for last (blank) page in array which effectively blanks
                'out multiplay blocks only

                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Fills exactly one box on the final page. For example, a MyResults of 8 fills
                ' RI_MultiDraw8 at X 10.5 + 75 + 3*H_Space + H_Align.
                Select Case MyResults

                    Case 1

                    Case 2

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw2)

                    Case 4

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw4)

                    Case 6

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw6)

                    Case 8

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw8)

                    Case 10

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw10)

                    Case 26

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw26)

                    Case Else

                End Select

            End If


            'this code blanks out PP block
            If Me.chkPowerPlay.Checked = True Then

                ' Applies on the final page in both test and normal mode. In test mode the box was
                ' already filled above, so nothing visible changes.
                ev.Graphics.FillRectangle(myBrush, Me.RI_RecPowerPlay)

            End If

        Else

            ' Only at exactly 5 rounds do the earlier pages carry the same marks as the final
            ' page.
            If NumberOfRounds = 5 Then


                ' Asks for another page, so Print raises PrintPage again.
                ev.HasMorePages = True                                  ' Causes automatic 2nd print

                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Same mapping as the final-page branch, except that there is no Case Else; an
                ' unmatched value likewise draws nothing.
                Select Case MyResults

                    Case 1

                    Case 2

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw2)

                    Case 4

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw4)

                    Case 6

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw6)

                    Case 8

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw8)

                    Case 10

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw10)

                    Case 26

                        ev.Graphics.FillRectangle(myBrush, Me.RI_MultiDraw26)

                End Select

                'this code blanks out PP block
                If Me.chkPowerPlay.Checked = True Then

                    ev.Graphics.FillRectangle(myBrush, Me.RI_RecPowerPlay)

                End If

            Else

                'work(numbers on play slip)
                ev.HasMorePages = True                                  ' Causes automatic 2nd print

                ' With any round count other than 5, earlier pages get only the slip number. For
                ' example, with 3 rounds and a multi-draw of 4, only the last page has
                ' RI_MultiDraw4 filled.
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)


            End If

        End If
    End Sub

    Function PrintPowerball_SC()

        ' Same sequence as PrintPowerball_RI, but it builds the south-coast rectangles and
        ' attaches the south-coast page handler.
        intNumberOfPlaySlips = 1

        'IMPORTANT!!  anytime you add or subtract 1/2 inch, make sure you add or
        'subtract 24 to the Y-axis value
        'ie 11 = 1/2 inch, 35 = 2 inches, etc.
        'using scaling program

        'MULTI-DRAW SYMBOLS FOR SO CAL
        'good the way it is
        Me.SCMultiDraw2 = New Rectangle(166 + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' With all offsets 0, the first-row X values 166, 185.5, 205 and 224.5 become 166, 186,
        ' 205 and 224 after rounding to even. The spacing between boxes is therefore not uniform.
        Me.SCMultiDraw3 = New Rectangle(185.5 + (gMultiPlay_H_Space * 1) + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SCMultiDraw4 = New Rectangle(205 + (gMultiPlay_H_Space * 2) + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SCMultiDraw5 = New Rectangle(224.5 + (gMultiPlay_H_Space * 3) + gMultiPlay_H_Align, 659 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        'good the way it is
        Me.SCMultiDraw6 = New Rectangle(166 + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' The second row uses Y 646 + gMultiPlay_V_Align and no V_Space, while the first row uses
        ' 659 + V_Space + V_Align. V_Align therefore moves both rows, V_Space only the first.
        Me.SCMultiDraw7 = New Rectangle(185.5 + (gMultiPlay_H_Space * 5) + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SCMultiDraw8 = New Rectangle(205 + (gMultiPlay_H_Space * 6) + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        'good the way it is
        Me.SCMultiDraw9 = New Rectangle(224.5 + (gMultiPlay_H_Space * 7) + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SCMultiDraw10 = New Rectangle(244 + (gMultiPlay_H_Space * 8) + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' Boxes 15 and 20 continue the second row from base X 263.5 and 282.5.
        Me.SCMultiDraw15 = New Rectangle(263.5 + (gMultiPlay_H_Space * 9) + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SCMultiDraw20 = New Rectangle(282.5 + (gMultiPlay_H_Space * 10) + gMultiPlay_H_Align, 646 + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        'good the way it is
        Me.SCRecPowerPlay = New Rectangle(107 + gPP_H_Adjustment, 659 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        Application.DoEvents()

        Call ResetVariableAndArrayIfNotReprinting()

        ' Same reason as in the other entry points: the page loop must start at the first entry.
        AdvanceThruArray = 0

        Dim MyPrintPreviewDialogInstance As New PrintPreviewDialog
        Dim CustomPrintDocument As New Drawing.Printing.PrintDocument

        Dim CustomVerticalMargin As New Drawing.Printing.Margins(100, 100, 100, 100) 'Initializes the margins of the printing page 

        CustomPrintDocument.DefaultPageSettings.Margins = CustomVerticalMargin 'Apply the customized margin in the print page

        CustomPrintDocument.DefaultPageSettings.Landscape = False  'Makes sure that printing page is in portrait mode

        Call ShowBusyCursor()

        Dim MyNumbers As String

        Call Me.MakeArrayOfAllCheckedNumbers(MyNumbers)

        ' Leaves before the Try block, so no dialog is shown and no handler is attached when this
        ' returns True.
        If NoKeepersAreCheck(MyNumbers) Then Exit Function

        Try


            AddHandler CustomPrintDocument.PrintPage, AddressOf PrintDocumentPowerball_SC_PrintPage

            PrintDialog1.Document = CustomPrintDocument

            ' The south-coast handler runs only after the user confirms here.
            If PrintDialog1.ShowDialog = DialogResult.OK Then

                CustomPrintDocument.Print()

                Call MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()

            End If

        Catch ex As Exception
            MessageBox.Show("An error occurred while printing..." & vbCrLf & _
                                "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
                                "Problem: " & ex.ToString, "The Lottery Picker 2007")

        End Try

        Call ShowDefaultCursor()

    End Function

    ''' <summary>
    ''' Same page logic as the RI handler, but it selects among eleven boxes (2 to 10, 15 and 20) on
    ''' this layout.
    ''' </summary>
    Private Sub PrintDocumentPowerball_SC_PrintPage(ByVal sender As Object, _
                ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Call Common_PB_PrintingRoutine(ev)

        Dim MyResults As Integer

        MyResults = (WhichMultiPlayIsSelected())

        ' Once the counter reaches ArrayCount this is the final page, and HasMorePages is set to
        ' False.
        If AdvanceThruArray >= ArrayCount Then

            ev.HasMorePages = False

            ' Test mode fills all eleven boxes plus the power-play box, and prints "123" instead
            ' of a slip number.
            If gEnablePrinterTest Then

                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw2)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw3)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw4)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw5)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw6)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw7)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw8)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw9)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw10)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw15)
                ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw20)
                ev.Graphics.FillRectangle(myBrush, Me.SCRecPowerPlay)

                'works(numbers on play slip)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else

                'if checkbox checked then draw multiplay rectangles
                'for last (blank) page in array which effectively blanks
                'out multiplay blocks only
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' Values 2 to 10, 15 and 20 each fill their own box. A value of 1 or anything else
                ' marks no multi-draw box.
                Select Case MyResults

                    Case 1

                    Case 2

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw2)

                    Case 3

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw3)

                    Case 4

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw4)

                    Case 5

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw5)

                    Case 6

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw6)

                    Case 7

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw7)

                    Case 8

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw8)

                    Case 9

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw9)

                    Case 10

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw10)

                    Case 15

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw15)

                    Case 20

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw20)

                    Case Else

                End Select

            End If

            'this code blanks out PP block
            If Me.chkPowerPlay.Checked = True Then

                ' The power-play box is filled on the final page whenever the box is checked,
                ' whatever MyResults holds.
                ev.Graphics.FillRectangle(myBrush, Me.SCRecPowerPlay)

            End If

        Else

            ' At exactly 5 rounds, each earlier page gets the slip number, the multi-draw box and
            ' the power-play box, so all pages match.
            If NumberOfRounds = 5 Then

                'second print in particular (third page for 5 prints)
                'this causes 5th page to print the numbers on the slip exactly(100%)
                'the same as it does for the first four pages

                ev.HasMorePages = True                                  ' Causes automatic 2nd print
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

                ' There is no Case Else here, so an unmatched value draws nothing, just as in the
                ' final-page branch.
                Select Case MyResults

                    Case 1

                    Case 2

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw2)

                    Case 3

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw3)

                    Case 4

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw4)

                    Case 5

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw5)

                    Case 6

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw6)

                    Case 7

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw7)

                    Case 8

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw8)

                    Case 9

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw9)

                    Case 10

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw10)

                    Case 15

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw15)

                    Case 20

                        ev.Graphics.FillRectangle(myBrush, Me.SCMultiDraw20)

                End Select

                'this code blanks out PP block
                If Me.chkPowerPlay.Checked = True Then

                    ev.Graphics.FillRectangle(myBrush, Me.SCRecPowerPlay)

                End If

            Else

                'works(numbers on play slip)
                'exact print(100%) of first page on ALL pages except 5th page
                ev.HasMorePages = True                                  ' Causes automatic 2nd print

                ' Any other round count prints only the slip number on earlier pages and leaves
                ' the marks to the final page.
                Call GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)

            End If

        End If
    End Sub


    Function PrintPowerball_SD()

        ' Same sequence as the other entry points, using the San Diego rectangles and the San
        ' Diego page handler.
        intNumberOfPlaySlips = 1

        'IMPORTANT!!  anytime you add or subtract 1/2 inch, make sure you add or
        'subtract 24 to the Y-axis value
        'ie 11 = 1/2 inch, 35 = 2 inches, etc.
        'using scaling program

        'MULTI-DRAW SYMBOLS FOR SAN DIEGO

        Me.SD_MultiDraw2 = New Rectangle(206.2 + (gMultiPlay_H_Space * 8) + gMultiPlay_H_Align, 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        ' These boxes run right to left: the base X drops by 25 from 206.2 for box 2 down to 31.2
        ' for box 9. All share Y = 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, which is 79
        ' when both are 0.
        Me.SD_MultiDraw3 = New Rectangle(181.2 + (gMultiPlay_H_Space * 7) + gMultiPlay_H_Align, 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SD_MultiDraw4 = New Rectangle(156.2 + (gMultiPlay_H_Space * 6) + gMultiPlay_H_Align, 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SD_MultiDraw5 = New Rectangle(131.2 + (gMultiPlay_H_Space * 5) + gMultiPlay_H_Align, 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SD_MultiDraw6 = New Rectangle(106.2 + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align, 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SD_MultiDraw7 = New Rectangle(81.2 + (gMultiPlay_H_Space * 3) + gMultiPlay_H_Align, 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SD_MultiDraw8 = New Rectangle(56.2 + (gMultiPlay_H_Space * 2) + gMultiPlay_H_Align, 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
        Me.SD_MultiDraw9 = New Rectangle(31.2 + (gMultiPlay_H_Space * 1) + gMultiPlay_H_Align, 80 - 1 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)

        ' Its Y base of 93 sits 14 units below the multi-draw row base of 79.
        Me.SD_RecPowerPlay = New Rectangle(256 + gPP_H_Adjustment, 93 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)

        Application.DoEvents()

        Call ResetVariableAndArrayIfNotReprinting()

        ' Reset here as in the other entry points, before the document and dialog are created.
        AdvanceThruArray = 0

        Dim MyPrintPreviewDialogInstance As New PrintPreviewDialog
        Dim CustomPrintDocument As New Drawing.Printing.PrintDocument

        Dim CustomVerticalMargin As New Drawing.Printing.Margins(100, 100, 100, 100) 'Initializes the margins of the printing page 

        CustomPrintDocument.DefaultPageSettings.Margins = CustomVerticalMargin 'Apply the customized margin in the print page

        CustomPrintDocument.DefaultPageSettings.Landscape = False  'Makes sure that printing page is in portrait mode

        Call ShowBusyCursor()

        Dim MyNumbers As String

        Call Me.MakeArrayOfAllCheckedNumbers(MyNumbers)

        If NoKeepersAreCheck(MyNumbers) Then Exit Function

        Try


            ' Attaches PrintDocumentPowerball_SD_PrintPage, which Print raises once per page.
            AddHandler CustomPrintDocument.PrintPage, AddressOf PrintDocumentPowerball_SD_PrintPage

            PrintDialog1.Document = CustomPrintDocument

            If PrintDialog1.ShowDialog = DialogResult.OK Then

                ' Blocks until the handler reports no more pages. Only then is the reprint list
                ' rebuilt.
                CustomPrintDocument.Print()

                Call MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()

            End If

        Catch ex As Exception
            MessageBox.Show("An error occurred while printing..." & vbCrLf & _
                                "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
                                "Problem: " & ex.ToString, "The Lottery Picker 2007")

        End Try

        Call ShowDefaultCursor()

    End Function

End Class
