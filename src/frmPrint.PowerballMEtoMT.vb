Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmPrint
	Inherits System.Windows.Forms.Form
	
#Region "Draw numbers for all multiplays"

#End Region
	
#Region "Printing Code"
	
#Region "Printing Code - Maine"
	
	''' <summary>
	''' PrintDocument raises this once per page. A page is final when the position has reached
	''' ArrayCount, and then it gets multi-draw and Power Play marks (or the full test pattern). A
	''' non-final page in round 5 gets the same marks. Any other page gets only a slip number.
	''' </summary>
	Private Sub PrintDocumentPowerball_ME_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
		
		' Runs before any mark below, so the boxes and slip number are drawn on top of whatever it
		' puts on the page.
		Common_PB_PrintingRoutine(ev)
		
		' Read once per page, so every Select below uses the same value.
		Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()
		
		If AdvanceThruArray >= ArrayCount Then
			
			ev.HasMorePages = False
			
			' Test mode replaces the real slip number and multi-draw mark on the final page. The
			' Power Play check after this block can then refill an already filled box.
			If gEnablePrinterTest Then
				
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw2)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw3)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw4)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw5)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw6)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw7)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw8)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw9)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw10)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw15)
				ev.Graphics.FillRectangle(myBrush, MEMultiDraw20)
				ev.Graphics.FillRectangle(myBrush, MERecPowerPlay)
				' The literal "123" sits where GetPlaySlipNumberAndPrintNumberOnSlip would print
				' the real number.
				ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
				
			Else
				
				GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
				
				' Maps the selected draw count to its box. Any value without a matching Case
				' leaves every multi-draw box blank.
				Select Case intMultiPlay
					
					' A single draw needs no mark, so Case 1 does nothing and falls out of the
					' Select.
					Case 1
					Case 2
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw2)
						
						'#######################################
					Case 3
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw3)
						
						'#######################################
					Case 4
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw4)
						
						'#######################################
					Case 5
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw5)
						
						'#######################################
					Case 6
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw6)
						
						'#######################################
					Case 7
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw7)
						
						'#######################################
					Case 8
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw8)
						
						'#######################################
					Case 9
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw9)
						
						'#######################################
					Case 10
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw10)
						
						'#######################################
					Case 15
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw15)
						
						'#######################################
					Case 20
						
						ev.Graphics.FillRectangle(myBrush, MEMultiDraw20)
						
						'#######################################
					Case Else
						
						
				End Select
				
			End If
			
			' Checked after the test/normal split, so Power Play follows the check box in both
			' modes.
			If (chkPowerPlay.Checked = True) Then
				ev.Graphics.FillRectangle(myBrush, MERecPowerPlay)
			End If
			
		ElseIf NumberOfRounds = 5 Then
			
			' This page is not the last, so another PrintPage call is requested. Round 5 still
			' gets its multi-draw and Power Play marks.
			ev.HasMorePages = True
			
			GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
			
			' Same count-to-box mapping as the final-page branch. It has no Case Else, and
			' unmatched values mark nothing.
			Select Case intMultiPlay
				
				Case 1
				Case 2
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw2)
					
					'#######################################
				Case 3
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw3)
					
					'#######################################
				Case 4
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw4)
					
					'#######################################
				Case 5
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw5)
					
					'#######################################
				Case 6
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw6)
					
					'#######################################
				Case 7
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw7)
					
					'#######################################
				Case 8
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw8)
					
					'#######################################
				Case 9
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw9)
					
					'#######################################
				Case 10
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw10)
					
					'#######################################
				Case 15
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw15)
					
					'#######################################
				Case 20
					
					ev.Graphics.FillRectangle(myBrush, MEMultiDraw20)
					
			End Select
			
			If (chkPowerPlay.Checked = True) Then
				ev.Graphics.FillRectangle(myBrush, MERecPowerPlay)
			End If
			
		Else
			
			' Every other non-final page carries only the slip number and no box marks.
			ev.HasMorePages = True
			
			GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
			
		End If
		
	End Sub
	
#End Region
	
#Region "Printing Code - Minnesota"
	
	''' <summary>
	''' Builds the Minnesota box positions first, because the page handler reads these fields. It
	''' then resets state, checks that numbers are chosen, asks for a printer and prints. Reprint
	''' data is stored only after Print returns without an exception.
	''' </summary>
	Public Function PrintPowerball_MN()
		
		intNumberOfPlaySlips = 1
		
		' Each box's x is its base plus gMultiPlay_H_Space times its index, plus
		' gMultiPlay_H_Align. With Option Strict Off, the Double sums are rounded to the Integer
		' the Rectangle constructor takes. For example, with an H_Space of 2 and an H_Align of 0,
		' MultiDraw3 is 149.7 + 2 = 151.7, which becomes 152. MultiDraw4 is 167.7 + 4 = 171.7,
		' which becomes 172. The boxes therefore sit 20 units apart: 18 base plus the spacing.
		Me.MN_MultiDraw2 = New Rectangle(131.7 + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MN_MultiDraw3 = New Rectangle(149.7 + (gMultiPlay_H_Space * 1) + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MN_MultiDraw4 = New Rectangle(167.7 + (gMultiPlay_H_Space * 2) + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MN_MultiDraw5 = New Rectangle(185.7 + (gMultiPlay_H_Space * 3) + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MN_MultiDraw6 = New Rectangle(203.7 + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MN_MultiDraw7 = New Rectangle(221.7 + (gMultiPlay_H_Space * 5) + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MN_MultiDraw8 = New Rectangle(239.7 + (gMultiPlay_H_Space * 6) + gMultiPlay_H_Align, 152.6 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		' The YES and NO boxes sit 18 units apart on their own row at 135. They move only with the
		' gPP adjustments, not with the multi-draw alignment.
		Me.MN_RecPowerPlay_YES = New Rectangle(131.7 + gPP_H_Adjustment, 135 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
		Me.MN_RecPowerPlay_NO = New Rectangle(149.7 + gPP_H_Adjustment, 135 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
		
		' Lets the form handle pending messages before the busy cursor and the print dialog
		' appear.
		System.Windows.Forms.Application.DoEvents()
		
		ResetVariableAndArrayIfNotReprinting()
		
		' Starts the page loop at the first entry. A leftover value from an earlier job would end
		' the new job at once.
		AdvanceThruArray = 0
		
		Dim PPPrintPreview_ME As New PrintPreviewDialog
		' A new document per call means the AddHandler below attaches exactly one PrintPage
		' handler. Reusing one document would stack handlers and draw each page more than once.
		Dim myDoc2 As New Drawing.Printing.PrintDocument
		
		' PrintDocument margins are in hundredths of an inch, so each side is one inch.
		Dim myMargin As New Printing.Margins(100, 100, 100, 100)
		myDoc2.DefaultPageSettings.Margins = myMargin
		myDoc2.DefaultPageSettings.Landscape = False
		
		
		
		ShowBusyCursor()
		Dim strNumberMatrix As String
		MakeArrayOfAllCheckedNumbers(strNumberMatrix)
		' When this reports no chosen numbers, nothing is printed and the dialog is never shown.
		If NoKeepersAreCheck(strNumberMatrix) Then
			
			
		Else
			Try
				
				' Attached only on the path that actually prints.
				AddHandler myDoc2.PrintPage, AddressOf Me.PrintDocumentPowerball_MN_PrintPage
				
				PrintDialog1.Document = myDoc2
				
				' Print raises PrintPage synchronously, so an exception thrown while drawing any
				' page reaches the Catch below.
				If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
					myDoc2.Print()
					
					' Skipped when the dialog is cancelled or printing throws, so reprint data
					' reflects only jobs that reached the printer.
					MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
					
				End If
				
			Catch PrintException As System.Exception
				
				' The message includes the full exception text, stack trace included, after the
				' printer advice.
				MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
				"Problem: " & PrintException.ToString, "The Lottery Picker 2007")
				
			End Try
			
			ShowDefaultCursor()
			
		End If
		
	End Function
	
	
	''' <summary>
	''' Differs from the Maine and Missouri handlers in two ways: it uses the Minnesota common
	''' routine, and it always fills either the Power Play YES box or the NO box on pages that get
	''' marks.
	''' </summary>
	Private Sub PrintDocumentPowerball_MN_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
		
		' Minnesota's slip layout has its own common routine, run before the marks are drawn over
		' it.
		Common_PB_PrintingRoutine_For_Minnesota(ev)
		
		Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()
		
		If AdvanceThruArray >= ArrayCount Then
			
			ev.HasMorePages = False
			
			If gEnablePrinterTest Then
				
				ev.Graphics.FillRectangle(myBrush, MN_MultiDraw2)
				ev.Graphics.FillRectangle(myBrush, MN_MultiDraw3)
				ev.Graphics.FillRectangle(myBrush, MN_MultiDraw4)
				ev.Graphics.FillRectangle(myBrush, MN_MultiDraw5)
				ev.Graphics.FillRectangle(myBrush, MN_MultiDraw6)
				ev.Graphics.FillRectangle(myBrush, MN_MultiDraw7)
				ev.Graphics.FillRectangle(myBrush, MN_MultiDraw8)
				ev.Graphics.FillRectangle(myBrush, MN_RecPowerPlay_YES)
				ev.Graphics.FillRectangle(myBrush, MN_RecPowerPlay_NO)
				ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
				
			Else
				
				GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
				
				' Only counts 2 to 8 exist on this slip. Any other value, including 1, leaves
				' every multi-draw box blank.
				Select Case intMultiPlay
					
					Case 2
						
						ev.Graphics.FillRectangle(myBrush, MN_MultiDraw2)
						
						'#######################################
					Case 3
						
						ev.Graphics.FillRectangle(myBrush, MN_MultiDraw3)
						
						'#######################################
					Case 4
						
						ev.Graphics.FillRectangle(myBrush, MN_MultiDraw4)
						
						'#######################################
					Case 5
						
						ev.Graphics.FillRectangle(myBrush, MN_MultiDraw5)
						
						'#######################################
					Case 6
						
						ev.Graphics.FillRectangle(myBrush, MN_MultiDraw6)
						
						'#######################################
					Case 7
						
						ev.Graphics.FillRectangle(myBrush, MN_MultiDraw7)
						
						'#######################################
					Case 8
						
						ev.Graphics.FillRectangle(myBrush, MN_MultiDraw8)
						
				End Select
				
			End If
			
			' On a marked page one of the two boxes is always filled, so an unchecked Power Play
			' is printed as a NO mark rather than left blank.
			If (chkPowerPlay.Checked = True) Then
				ev.Graphics.FillRectangle(myBrush, MN_RecPowerPlay_YES)
			Else
				ev.Graphics.FillRectangle(myBrush, MN_RecPowerPlay_NO)
			End If
			
		ElseIf NumberOfRounds = 5 Then
			
			' Round 5 on a non-final page gets the full set of marks, including the YES or NO
			' choice.
			ev.HasMorePages = True
			
			GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
			
			Select Case intMultiPlay
				
				Case 2
					
					ev.Graphics.FillRectangle(myBrush, MN_MultiDraw2)
					
					'#######################################
				Case 3
					
					ev.Graphics.FillRectangle(myBrush, MN_MultiDraw3)
					
					'#######################################
				Case 4
					
					ev.Graphics.FillRectangle(myBrush, MN_MultiDraw4)
					
					'#######################################
				Case 5
					
					ev.Graphics.FillRectangle(myBrush, MN_MultiDraw5)
					
					'#######################################
				Case 6
					
					ev.Graphics.FillRectangle(myBrush, MN_MultiDraw6)
					
					'#######################################
				Case 7
					
					ev.Graphics.FillRectangle(myBrush, MN_MultiDraw7)
					
					'#######################################
				Case 8
					
					ev.Graphics.FillRectangle(myBrush, MN_MultiDraw8)
					
			End Select
			
			If (chkPowerPlay.Checked = True) Then
				ev.Graphics.FillRectangle(myBrush, MN_RecPowerPlay_YES)
			Else
				ev.Graphics.FillRectangle(myBrush, MN_RecPowerPlay_NO)
			End If
			
		Else
			
			' Other non-final pages get only the slip number.
			ev.HasMorePages = True
			
			GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
			
		End If
		
	End Sub
	
#End Region
	
#Region "Printing Code - Missouri"
	
	''' <summary>
	''' Follows the same order as PrintPowerball_MN: box positions, reset, check for chosen numbers,
	''' dialog, print, then reprint data. Only the Missouri coordinates and handler differ.
	''' </summary>
	Public Function PrintPowerball_MO()
		
		intNumberOfPlaySlips = 1
		
		' The Missouri row sits at base y 784, and box bases step by 25. With an H_Space of 2,
		' MultiDraw3 is at x 187 and MultiDraw4 at x 214, which is 27 apart.
		Me.MO_MultiDraw2 = New Rectangle(160 + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MO_MultiDraw3 = New Rectangle(185 + (gMultiPlay_H_Space * 1) + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MO_MultiDraw4 = New Rectangle(210 + (gMultiPlay_H_Space * 2) + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MO_MultiDraw5 = New Rectangle(235 + (gMultiPlay_H_Space * 3) + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MO_MultiDraw10 = New Rectangle(260 + (gMultiPlay_H_Space * 4) + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		Me.MO_MultiDraw15 = New Rectangle(285 + (gMultiPlay_H_Space * 5) + gMultiPlay_H_Align, 784 + gMultiPlay_V_Space + gMultiPlay_V_Align, gWB_BlockWidth, gWB_BlockHeight)
		' Shares the 784 base row with the multi-draw boxes but uses the gPP adjustments, so it
		' can be aligned independently at x 35.
		Me.MO_RecPowerPlay = New Rectangle(35 + gPP_H_Adjustment, 784 + gPP_V_Adjustment, gWB_BlockWidth, gWB_BlockHeight)
		
		System.Windows.Forms.Application.DoEvents()
		
		ResetVariableAndArrayIfNotReprinting()
		
		' Resets the page position so the new job starts at the first entry.
		AdvanceThruArray = 0
		
		Dim PPPrintPreview_MO As New PrintPreviewDialog
		Dim myDoc2 As New Drawing.Printing.PrintDocument
		
		' One-inch margins on every side, the same as the Minnesota job.
		Dim myMargin As New Printing.Margins(100, 100, 100, 100)
		myDoc2.DefaultPageSettings.Margins = myMargin
		myDoc2.DefaultPageSettings.Landscape = False
		
		
		
		ShowBusyCursor()
		Dim strNumberMatrix As String
		MakeArrayOfAllCheckedNumbers(strNumberMatrix)
		If NoKeepersAreCheck(strNumberMatrix) Then
			
			
		Else
			Try
				
				' Wires the Missouri page handler to this job's own document only.
				AddHandler myDoc2.PrintPage, AddressOf Me.PrintDocumentPowerball_MO_PrintPage
				
				PrintDialog1.Document = myDoc2
				
				If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
					myDoc2.Print()
					
					MakeArayOfSelectedNumberForRePrintingAndEnableRePrintButton()
					
				End If
				
			Catch PrintException As System.Exception
				
				MessageBox.Show("An error occurred while printing..." & vbCrLf & "Check that the printer is on, and has play slips loaded in it." & vbCrLf & vbCrLf & _
				"Problem: " & PrintException.ToString, "The Lottery Picker 2007")
				
			End Try
			
			ShowDefaultCursor()
			
		End If
		
	End Function
	
	
	''' <summary>
	''' Same three-way page logic as Maine, using the shared common routine and the Missouri box
	''' fields.
	''' </summary>
	Private Sub PrintDocumentPowerball_MO_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
		
		Common_PB_PrintingRoutine(ev)
		
		Dim intMultiPlay As Integer = WhichMultiPlayIsSelected()
		
		If AdvanceThruArray >= ArrayCount Then
			
			ev.HasMorePages = False
			
			If gEnablePrinterTest Then
				
				ev.Graphics.FillRectangle(myBrush, MO_MultiDraw2)
				ev.Graphics.FillRectangle(myBrush, MO_MultiDraw3)
				ev.Graphics.FillRectangle(myBrush, MO_MultiDraw4)
				ev.Graphics.FillRectangle(myBrush, MO_MultiDraw5)
				ev.Graphics.FillRectangle(myBrush, MO_MultiDraw10)
				ev.Graphics.FillRectangle(myBrush, MO_MultiDraw15)
				ev.Graphics.FillRectangle(myBrush, MO_RecPowerPlay)
				ev.Graphics.DrawString("123", SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align)
				
			Else
				
				GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
				
				' Counts 10 and 15 map to their own boxes. Values such as 6 to 9 leave every box
				' blank.
				Select Case intMultiPlay
					
					Case 2
						
						ev.Graphics.FillRectangle(myBrush, MO_MultiDraw2)
						
						'#######################################
					Case 3
						
						ev.Graphics.FillRectangle(myBrush, MO_MultiDraw3)
						
						'#######################################
					Case 4
						
						ev.Graphics.FillRectangle(myBrush, MO_MultiDraw4)
						
						'#######################################
					Case 5
						
						ev.Graphics.FillRectangle(myBrush, MO_MultiDraw5)
						
						'#######################################
					Case 10
						
						ev.Graphics.FillRectangle(myBrush, MO_MultiDraw10)
						
						'#######################################
					Case 15
						
						ev.Graphics.FillRectangle(myBrush, MO_MultiDraw15)
						
						'#######################################
					Case Else
						
						
				End Select
				
			End If
			
			' Power Play is marked only when checked, with no NO box on this slip.
			If (chkPowerPlay.Checked = True) Then
				ev.Graphics.FillRectangle(myBrush, MO_RecPowerPlay)
			End If
			
		ElseIf NumberOfRounds = 5 Then
			
			' A non-final round-5 page still gets its multi-draw and Power Play marks.
			ev.HasMorePages = True
			
			GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
			
			Select Case intMultiPlay
				
				Case 2
					
					ev.Graphics.FillRectangle(myBrush, MO_MultiDraw2)
					
					'#######################################
				Case 3
					
					ev.Graphics.FillRectangle(myBrush, MO_MultiDraw3)
					
					'#######################################
				Case 4
					
					ev.Graphics.FillRectangle(myBrush, MO_MultiDraw4)
					
					'#######################################
				Case 5
					
					ev.Graphics.FillRectangle(myBrush, MO_MultiDraw5)
					
					'#######################################
				Case 10
					
					ev.Graphics.FillRectangle(myBrush, MO_MultiDraw10)
					
					'#######################################
				Case 15
					
					ev.Graphics.FillRectangle(myBrush, MO_MultiDraw15)
					
			End Select
			
			If (chkPowerPlay.Checked = True) Then
				ev.Graphics.FillRectangle(myBrush, MO_RecPowerPlay)
			End If
			
		Else
			
			' Other non-final pages print only the slip number.
			ev.HasMorePages = True
			
			GetPlaySlipNumberAndPrintNumberOnSlip(SlipNumberdrawFont, SlipNumberdrawBrush, gSlipNumber_H_Align, gSlipNumber_V_Align, ev)
			
		End If
		
	End Sub
	
#End Region
	
#Region "Printing Code - Montana"
	
	Public Function PrintPowerball_MT()
		
		
		
	End Function
	
#End Region
	
#End Region
	
End Class
