Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    'NEW STYLE PLAY SLIPS USE THESE RECTANGLES TO CONTROL THE MULTI-DRAW MARKING HIGHLIGHTS.


    'MEGA MILLIONS SLIPS USE FOR THINGS LIKE THE MULTI-DRAW MARKING RECTANGLE HILIGHTS:
    'BEGIN WORKING  CA MEGA MILLIONS  Play Slips (NOT MULTI-STATE).
    '******************************************************************************************************************************************
    '******************************************************************************************************************************************


    Public Function PrintMegaMillions_CA()  'California Tri-State + Megaplier Combo ONLY.....
        intNumberOfPlaySlips = 1  '  Specifies which applied to just the number ON the slips all this very small font...
        ' Box positions are in the page's default drawing unit of hundredths of an inch. They are
        ' measured from the printable area's corner because OriginAtMargins stays False, so the
        ' 100-unit margins set below do not shift them. All nine boxes share Y = 94 +
        ' gMultiPlay_V_Space + gMultiPlay_V_Align.
        CA_MultiDraw2 = New Rectangle(36.2 + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        CA_MultiDraw3 = New Rectangle(61.2 + (gMultiPlay_H_Space * 1) + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        ' Each box's X is a literal base plus gMultiPlay_H_Space times its index plus
        ' gMultiPlay_H_Align. Rectangle takes Integers, and with Option Strict Off each Double is
        ' rounded: with H_Space 2 and H_Align 3, X here is 86.2 + 4 + 3 = 93.2, stored as 93.
        CA_MultiDraw4 = New Rectangle(86.2 + (gMultiPlay_H_Space * 2) + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        CA_MultiDraw5 = New Rectangle(111.2 + (gMultiPlay_H_Space * 3) + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        CA_MultiDraw6 = New Rectangle(136.2 + (gMultiPlay_H_Space * 4) + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        CA_MultiDraw7 = New Rectangle(161.2 + (gMultiPlay_H_Space * 5) + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        CA_MultiDraw8 = New Rectangle(186.2 + (gMultiPlay_H_Space * 6) + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        CA_MultiDraw16 = New Rectangle(211.2 + (gMultiPlay_H_Space * 7) + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        CA_MultiDraw20 = New Rectangle(236.2 + (gMultiPlay_H_Space * 8) + (gMultiPlay_H_Align), 94 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        ' Lets pending window messages, such as repainting after the click, run before the slow
        ' work starts.
        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        ' Restarts at the first play so a new job never continues from where the last one stopped.
        AdvanceThruArray = 0

        Dim strNumbers As String
        Dim pd As PrintPreviewDialog = New PrintPreviewDialog
        Dim prtDoc As New PrintDocument
        ' Margins are in hundredths of an inch, so 100 gives one inch on each side. With
        ' OriginAtMargins left False they do not move anything the handler draws.
        Dim margins As New Printing.Margins(100, 100, 100, 100)
        prtDoc.DefaultPageSettings.Margins = margins
        prtDoc.DefaultPageSettings.Landscape = False

        ShowBusyCursor()
        ' Gathers the checked numbers into strNumbers. Printing goes ahead only when
        ' NoKeepersAreCheck reports False for them.
        MakeArrayOfAllCheckedNumbers(strNumbers)
        If NoKeepersAreCheck(strNumbers) = False Then
            Try
                ' The handler is attached to a PrintDocument made in this call, so repeated prints
                ' never stack handlers on one document.
                AddHandler prtDoc.PrintPage, AddressOf PrintDocumentMegaMillion_CA_PrintPage
                PrintDialog1.Document = prtDoc
                ' Cancelling the dialog prints nothing and skips the reprint setup.
                If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' Print returns only after the PrintPage handler has run for every page. It
                    ' calls the handler again each time the handler leaves HasMorePages True.
                    prtDoc.Print()
                    ' This runs only after Print returned without an exception, so the reprint
                    ' data matches a job that was sent.
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If
            Catch ex As Exception
                ' ex.ToString adds the exception type and stack trace to the message shown.
                MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")
            End Try
            ShowDefaultCursor()
        End If

    End Function

    Private Sub PrintDocumentMegaMillion_CA_PrintPage(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        'This routine knows a "round" "drawing" is 8 plays + the keeper number, for California TriState and Megaplier printing..
        Dim WhichOneSelected As Integer

        ' This is called first on every page, before the end-of-job test. The comparison below
        ' therefore sees AdvanceThruArray as this shared routine left it.
        Common_MM_PrintingRoutine_NewStyleSlips(ev)
        ' The result is used only on the last page and on pages printed while NumberOfRounds is 5.
        ' On a CA slip it must be 1 to 8, 16 or 20 to fill a box; anything else leaves the row
        ' blank.
        WhichOneSelected = WhichMultiPlayIsSelected() 'This writes the selected plays, like 2-draw, 3-draw on the play slip itself.
        '*******************************************************************************************
        'This looks to see if there are MORE PAGES AVAILABLE TO PRINT.
        'ArrayCount, when incremented should reach the "end of incrementing, and have more pages set to false.
        If AdvanceThruArray >= ArrayCount Then
            ' The print system reads HasMorePages only after this handler returns, so everything
            ' drawn below still lands on this page.
            ev.HasMorePages = False 'Set to False since there are no more associated numbers to print...else loop would be infinant.
            '1/10/2004 MOVED THIS LINE OF CODE UP BEFORE PRINTNUMBERSONSLIP ROUTINE.
            If gEnablePrinterTest = True Then
                ' In the test pattern all nine multi-draw boxes are filled together and "123"
                ' replaces the real slip number, so one sheet shows whether every position lines
                ' up.
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw16)
                ev.Graphics.FillRectangle(myBrush, CA_MultiDraw20)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                ' On a normal last page the slip number is drawn first, then at most one
                ' multi-draw box chosen by WhichOneSelected.
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
                Select Case WhichOneSelected
                    Case 1
                        'Do nothing, there is no second set of numbers to fill in.  It was a one draw ONLY purchase.
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw8)
                    Case 16
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw16)
                    Case 20
                        ev.Graphics.FillRectangle(myBrush, CA_MultiDraw20)
                End Select
            End If
            '*******************************************************************************************
            'This looks to see if there is only ONE draw selected ..
        ElseIf NumberOfRounds = 5 Then  'Grab value from ComboBox Position of .Value ("All" = Position 10 in ComboBox SelectIndex 0)
            ' While NumberOfRounds is 5, earlier pages get the same slip number and box marking as
            ' a normal last page, but never the test pattern.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
            Select Case WhichOneSelected
                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw8)
                Case 16
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw16)
                Case 20
                    ev.Graphics.FillRectangle(myBrush, CA_MultiDraw20)

                ' Values 9 to 15 and 17 to 19 have no CA box, so they, like any value not listed,
                ' mark nothing.
                Case 9, 10, 11, 12, 13, 14, 15, 17, 18, 19
                Case Else
            End Select
        Else
            ' For any other NumberOfRounds, pages before the last carry only the slip number and
            ' no multi-draw box.
            ev.HasMorePages = True  'Set to True-DISABLED to print down ONE stub--since only Stub #1 down info was stored... So don't print stubs 2,3,4,5,6...
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
        End If
    End Sub


    'BEGIN WORKING  GA MEGA MILLIONS  Play Slips (NOT MULTI-STATE).
    '******************************************************************************************************************************************
    '******************************************************************************************************************************************

    Public Function PrintMegaMillions_GA()  'Georgia Megaplier + Mega Millions all in ONE...
        intNumberOfPlaySlips = 1  '  Specifies which applied to just the number ON the slips all this very small font...
        ' The Georgia boxes share Y = 747.35 + gMultiPlay_V_Space + gMultiPlay_V_Align. The base X
        ' values step by about 25 but not exactly (86, then 112.1), so each is its own literal.
        ' With all offsets 0, GA_MultiDraw6 becomes X 112, Y 747 after rounding to Integer.
        GA_MultiDraw2 = New Rectangle(11 + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        GA_MultiDraw3 = New Rectangle(36 + (gMultiPlay_H_Space * 1) + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        GA_MultiDraw4 = New Rectangle(61 + (gMultiPlay_H_Space * 2) + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        GA_MultiDraw5 = New Rectangle(86 + (gMultiPlay_H_Space * 3) + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        GA_MultiDraw6 = New Rectangle(112.1 + (gMultiPlay_H_Space * 4) + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        GA_MultiDraw7 = New Rectangle(137.1 + (gMultiPlay_H_Space * 5) + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        GA_MultiDraw8 = New Rectangle(161.8 + (gMultiPlay_H_Space * 6) + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        GA_MultiDraw9 = New Rectangle(186.8 + (gMultiPlay_H_Space * 7) + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        GA_MultiDraw10 = New Rectangle(211.9 + (gMultiPlay_H_Space * 8) + (gMultiPlay_H_Align), 747.35 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        ' With gPayChoice_H_Space 4 and gPayChoice_H_Align -2, X = 236.2 + 4 - 2 = 238.2, stored
        ' as 238. Y is 797 + gPayChoice_V_Align.
        GA_PayChoice_CashOption = New Rectangle(236.2 + (gPayChoice_H_Space) + (gPayChoice_H_Align), 797 + (gPayChoice_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        AdvanceThruArray = 0

        Dim strNumbers As String
        Dim pd As PrintPreviewDialog = New PrintPreviewDialog
        Dim prtDoc As New PrintDocument
        Dim margins As New Printing.Margins(100, 100, 100, 100)
        prtDoc.DefaultPageSettings.Margins = margins
        prtDoc.DefaultPageSettings.Landscape = False

        ShowBusyCursor()
        MakeArrayOfAllCheckedNumbers(strNumbers)
        If NoKeepersAreCheck(strNumbers) = False Then
            Try
                AddHandler prtDoc.PrintPage, AddressOf PrintDocumentMegaMillion_GA_PrintPage
                PrintDialog1.Document = prtDoc
                If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    prtDoc.Print()
                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If
            Catch ex As Exception
                MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")
            End Try
            ShowDefaultCursor()
        End If

    End Function

    Private Sub PrintDocumentMegaMillion_GA_PrintPage(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        'This routine knows a "round" "drawing" is 8 plays + the keeper number, for Georgia printing..
        Dim WhichOneSelected As Integer
        Dim strPayOpts As String

        ' Georgia uses a different shared routine from California, but the call order matches: it
        ' runs before the end-of-job test, so its effect on the counters decides this page.
        Common_MM_PrintingRoutine_NewStyleSlips_PrintsBackwards(ev)
        WhichOneSelected = WhichMultiPlayIsSelected() 'This writes the selected plays, like 2-draw, 3-draw on the play slip itself.
        '*******************************************************************************************
        'This looks to see if there are MORE PAGES AVAILABLE TO PRINT.
        'ArrayCount, when incremented should reach the "end of incrementing, and have more pages set to false.
        If AdvanceThruArray >= ArrayCount Then
            ev.HasMorePages = False 'Set to False since there are no more associated numbers to print...else loop would be infinant.
            '1/10/2004 MOVED THIS LINE OF CODE UP BEFORE PRINTNUMBERSONSLIP ROUTINE.
            If gEnablePrinterTest = True Then
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw2)
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw3)
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw4)
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw5)
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw6)
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw7)
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw8)
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw9)
                ev.Graphics.FillRectangle(myBrush, GA_MultiDraw10)
                ' The Georgia test pattern also fills the cash box, so all ten Georgia boxes are
                ' checked on one sheet.
                ev.Graphics.FillRectangle(myBrush, GA_PayChoice_CashOption)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            Else
                GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
                Select Case WhichOneSelected
                    Case 1
                        'Do nothing, there is no second set of numbers to fill in.  It was a one draw ONLY purchase.
                    Case 2
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw2)
                    Case 3
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw3)
                    Case 4
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw4)
                    Case 5
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw5)
                    Case 6
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw6)
                    Case 7
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw7)
                    Case 8
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw8)
                    Case 9
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw9)
                    Case 10
                        ev.Graphics.FillRectangle(myBrush, GA_MultiDraw10)
                End Select
                ' Because of UCase, "cash", "Cash" and "CASH" all fill the box. "ANNUAL" is listed
                ' but, like any other text, marks nothing.
                strPayOpts = UCase(gPayOutOption)
                Select Case strPayOpts
                    Case "CASH"
                        ev.Graphics.FillRectangle(myBrush, GA_PayChoice_CashOption)
                    Case "ANNUAL"
                End Select

            End If
            '*******************************************************************************************
            'This looks to see if there is only ONE draw selected ..
        ElseIf NumberOfRounds = 5 Then  'Grab value from ComboBox Position of .Value ("All" = Position 10 in ComboBox SelectIndex 0)
            ' While NumberOfRounds is 5, each earlier Georgia page gets the normal last-page
            ' marking, including the cash box.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
            Select Case WhichOneSelected
                Case 1
                Case 2
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw2)
                Case 3
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw3)
                Case 4
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw4)
                Case 5
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw5)
                Case 6
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw6)
                Case 7
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw7)
                Case 8
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw8)
                Case 9
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw9)
                Case 10
                    ev.Graphics.FillRectangle(myBrush, GA_MultiDraw10)
            End Select
            strPayOpts = UCase(gPayOutOption)
            Select Case strPayOpts
                Case "CASH"
                    ev.Graphics.FillRectangle(myBrush, GA_PayChoice_CashOption)
                Case "ANNUAL"
            End Select
        Else
            ' For other NumberOfRounds values, earlier Georgia pages carry only the slip number,
            ' with no multi-draw or cash mark.
            ev.HasMorePages = True  'Set to True-DISABLED to print down ONE stub--since only Stub #1 down info was stored... So don't print stubs 2,3,4,5,6...
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
        End If
    End Sub

    'BEGIN WORKING  IL MEGA MILLIONS  Play Slips (NOT MULTI-STATE).
    '******************************************************************************************************************************************
    '******************************************************************************************************************************************

    Public Function PrintMegaMillions_IL()  'Illinois Megaplier + Mega Millions all in ONE...
        intNumberOfPlaySlips = 1  'Specifies which applied to just the number ON the slips all this very small font...
        ' There is only one box: X = 284.3 + gMultiPlay_H_Align and Y = 75 + gMultiPlay_V_Space +
        ' gMultiPlay_V_Align. gMultiPlay_H_Space is left out because there is no row to space.
        IL_OptionalPlays = New Rectangle(284.3 + (gMultiPlay_H_Align), 75 + gMultiPlay_V_Space + (gMultiPlay_V_Align), gWB_BlockWidth, gWB_BlockHeight)
        Application.DoEvents()
        ResetVariableAndArrayIfNotReprinting()
        AdvanceThruArray = 0

        Dim strNumbers As String
        Dim pd As PrintPreviewDialog = New PrintPreviewDialog
        Dim prtDoc As New PrintDocument
        Dim margins As New Printing.Margins(100, 100, 100, 100)
        prtDoc.DefaultPageSettings.Margins = margins
        prtDoc.DefaultPageSettings.Landscape = False

        ShowBusyCursor()
        MakeArrayOfAllCheckedNumbers(strNumbers)
        If NoKeepersAreCheck(strNumbers) = False Then
            Try
                AddHandler prtDoc.PrintPage, AddressOf PrintDocumentMegaMillion_IL_PrintPage
                PrintDialog1.Document = prtDoc
                If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    prtDoc.Print()

                    MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
                End If
            Catch ex As Exception
                MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & "Problem: " & ex.ToString, "The Lottery Picker 2007")
            End Try
            ShowDefaultCursor()
        End If
        '*********************************************************************************************************

    End Function

    ''' <summary>
    ''' Unlike the CA and GA handlers, this one never calls WhichMultiPlayIsSelected and draws no
    ''' multi-draw boxes. Its only box mark is IL_OptionalPlays, driven by the test flag or
    ''' chkAdvancePlay.
    ''' </summary>
    Private Sub PrintDocumentMegaMillion_IL_PrintPage(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        'This routine knows a "round" "drawing" is 8 plays + the keeper number, for Illinois MEGA-PLIER/Mega-Millions printing..

        Common_MM_PrintingRoutine(ev)
        'IL slips use IL_OptionalPlays for the MEGA-PLIER X 2... selection.
        '*******************************************************************************************
        'This looks to see if there are MORE PAGES AVAILABLE TO PRINT.
        'ArrayCount, when incremented should reach the "end of incrementing, and have more pages set to false.
        If AdvanceThruArray >= ArrayCount Then
            '*************************************************************************************************************
            If gEnablePrinterTest = True Then
                ' In test mode the box and "123" are drawn, but the lines after the If still run.
                ' The real slip number and, if checked, the advance-play box are added to the same
                ' page.
                ev.Graphics.FillRectangle(myBrush, IL_OptionalPlays)
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            End If
            ' Clearing HasMorePages ends the job after this page, whatever is drawn below.
            ev.HasMorePages = False 'Set to False since there are no more associated numbers to print...else loop would be infinant.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
            'Added 9/10.. - CHECKS LIST OF DATE TARGETS; IF MATCHES ADVANCE SLIP ONE DRAW, FILL IN WHEED - LEAYE UNFILLED IF NO MATCH.
            If chkAdvancePlay.Checked = True Then ev.Graphics.FillRectangle(myBrush, IL_OptionalPlays)
            '*******************************************************************************************
            'This looks to see if there is only ONE draw selected ..
        ElseIf NumberOfRounds = 5 Then  'Grab value from ComboBox Position of .value("All" = Position 10 in ComboBox SelectIndex 0)
            ' While NumberOfRounds is 5, earlier Illinois pages get the slip number and, when
            ' chkAdvancePlay is checked, the advance-play box.
            ev.HasMorePages = True
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
            ' Unlike CA and GA, test mode here also draws "123" on these earlier pages, not only
            ' on the last one.
            If gEnablePrinterTest = True Then
                ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
            End If
            'Added 9/10.. - CHECKS LIST OF DATE TARGETS; IF MATCHES ADVANCE SLIP ONE DRAW, FILL IN WHEED - LEAYE UNFILLED IF NO MATCH.
            If chkAdvancePlay.Checked = True Then ev.Graphics.FillRectangle(myBrush, IL_OptionalPlays)
        Else
            ' Pages in any other case carry only the slip number.
            GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)  'Print the slip number onto the upper right radius of the slip
            ' HasMorePages is read only after the handler returns, so setting it after drawing has
            ' the same effect as setting it first.
            ev.HasMorePages = True  'Set to True-DISABLED to print down ONE stub--since only Stub #1 down info was stored... So don't print stubs 2,3,4,5,6...
        End If
    End Sub


End Class
