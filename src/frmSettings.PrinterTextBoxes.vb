Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form


    Function SetTextBoxesHighestNumbersFromGlobalVariables()

        ' The global values are turned into text by implicit conversion when assigned to Text.
        txtMaxPowerball.Text = HighestPossiblePowerBallNumber
        txtMaxi5LotteryNumbers.Text = HighestPossibleLotteryNumber

    End Function

    ''' <summary>
    ''' Marks both maximum-number boxes with white text on red; ColorTextBoxesWhite sets the
    ''' opposite state.
    ''' </summary>
    Function ColorTextBoxesRed()
        txtMaxPowerball.BackColor = Color.Red
        txtMaxPowerball.ForeColor = Color.White
        txtMaxi5LotteryNumbers.BackColor = Color.Red
        txtMaxi5LotteryNumbers.ForeColor = Color.White

    End Function

    ''' <summary>
    ''' Restores the black-on-white look for both maximum-number boxes, undoing ColorTextBoxesRed.
    ''' </summary>
    Function ColorTextBoxesWhite()
        txtMaxPowerball.BackColor = Color.White
        txtMaxPowerball.ForeColor = Color.Black
        txtMaxi5LotteryNumbers.BackColor = Color.White
        txtMaxi5LotteryNumbers.ForeColor = Color.Black

    End Function

    ''' <summary>
    ''' Returns True only when every box tied to the sender button holds a number from -999 to 999
    ''' written as an optional leading sign followed by digits. The checks run in two passes: first
    ''' each box gets the IsNumeric and range test, then each box's characters are scanned. The
    ''' first failure focuses that box, sets ErrorProvider2 on it, shows a warning and returns
    ''' False, so later boxes are not examined on that click.
    ''' </summary>
    Function UserEnteredPrinterSettingsAreGOOD(ByVal sender As System.Windows.Forms.Button) As Boolean

        'This function tests the global printer variables for valid entries before the user clicks "Save"
        '      Only +/- sign(s) in the 1st position and pos./neg. Numbers between 999 and -999 are allowed
        Dim SenderName As String = sender.Name
        ' NewValue1_hspace and NewValue1_vspace hold the first and second box's text whatever the
        ' button measures (heights, widths, counts or offsets); NewValue3_space stays Nothing
        ' unless a three-box button was clicked.
        Dim NewValue1_hspace As String = Nothing
        Dim NewValue1_vspace As String = Nothing
        Dim NewValue3_space As String = Nothing
        Dim CorrectEntryMSG As String = "Correct entry"
        Dim BadEntryMSG_signsAndDigitsOnly As String = "Only enter numbers 0-9, or the '-' and '+' signs.  Signs must be at the beginning"
        Dim TheCharacter As String = Nothing
        ' ContentsOfTextBox3 is assigned only for btnPrintMulityPlayAdjust and
        ' btnPrintPayoutChoices; its staying Nothing is what lets the third-box checks below be
        ' skipped.
        Dim ContentsOfTextBox1 As TextBox
        Dim ContentsOfTextBox2 As TextBox
        Dim ContentsOfTextBox3 As TextBox
        Dim cln As Integer
        Dim Tot As Integer

        ' Start from success so that passing every check falls through to True; each failure
        ' returns False early.
        UserEnteredPrinterSettingsAreGOOD = True
        ' The sender's Name, not its caption, selects which boxes to check, so the button passed
        ' in must be one of those listed here.
        If SenderName = "btnWB_Alignment" Then
            ContentsOfTextBox1 = txtWB_H_Align '10
            ContentsOfTextBox2 = txtWB_V_Align '11
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnWB_Spacing" Then
            ContentsOfTextBox1 = txtWB_H_Space
            ContentsOfTextBox2 = txtWB_V_Space '12
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnPrintMulityPlayAdjust" Then
            ContentsOfTextBox1 = txtMultiPlay_H_Adjust
            ContentsOfTextBox2 = txtMultiPlay_V_Adjust
            ContentsOfTextBox3 = txtMulityPlay_V_Space
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
            NewValue3_space = ContentsOfTextBox3.Text
        ElseIf SenderName = "btnPrintMulityPlaySpacing" Then
            ContentsOfTextBox1 = txtMulityPlay_H_Space
            ContentsOfTextBox2 = txtMulityPlay_V_Space
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnPrintPowerPlayAdjust" Then
            ContentsOfTextBox1 = txtPP_H_Adjust
            ContentsOfTextBox2 = txtPP_V_Adjust
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnSectionSpace" Then
            ContentsOfTextBox1 = txtSectionSpace '23
            ContentsOfTextBox2 = txtPP_V_Adjust '15
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnWB_BlockSize" Then
            ContentsOfTextBox1 = txtWB_BlockHeight
            ContentsOfTextBox2 = txtWB_BlockWidth
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnMB_BlockSize" Then
            ContentsOfTextBox1 = txtMB_BlockHeight
            ContentsOfTextBox2 = txtMB_BlockWidth
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnMB_Alignment" Then
            ContentsOfTextBox1 = txtMB_H_Align
            ContentsOfTextBox2 = txtMB_V_Align
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnMB_Spacing" Then
            ContentsOfTextBox1 = txtMB_H_Space
            ContentsOfTextBox2 = txtMB_V_Space
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnWB_Initial_H_Offset" Then
            ContentsOfTextBox1 = txtWB_Initial_H_Offset
            ContentsOfTextBox2 = txtMB_V_Space '3   <= in pixels
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnWB_Initial_V_Offset" Then
            ContentsOfTextBox1 = txtWB_Initial_V_Offset
            ContentsOfTextBox2 = txtMB_V_Space '4   <= in pixels
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnWB_No_H_Rows" Then
            ContentsOfTextBox1 = txtWB_No_H_Rows '                   <= integer
            ContentsOfTextBox2 = txtMB_V_Space '1   <= integer
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnWB_No_V_Columns" Then
            ContentsOfTextBox1 = txtWB_No_V_Columns '   <= integer
            ContentsOfTextBox2 = txtMB_V_Space '5   <= integer
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnMB_Initial_H_Offset" Then
            ContentsOfTextBox1 = txtMB_Initial_H_Offset
            ContentsOfTextBox2 = txtMB_V_Space '        <= in pixels
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnMB_Initial_V_Offset" Then
            ContentsOfTextBox1 = txtMB_Initial_V_Offset
            ContentsOfTextBox2 = txtMB_V_Space '        <= in pixels
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnMB_No_H_Rows" Then
            ContentsOfTextBox1 = txtMB_No_H_Rows
            ContentsOfTextBox2 = txtMB_V_Space '1   <= integer
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnMB_No_V_Columns" Then
            ContentsOfTextBox1 = txtMB_No_V_Columns
            ContentsOfTextBox2 = txtMB_V_Space '        <= integer
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnRowDifference" Then
            ContentsOfTextBox1 = txtRowDifference
            ContentsOfTextBox2 = txtMB_V_Space
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        ElseIf SenderName = "btnPrintPayoutChoices" Then
            ' The payout choice is the second three-box case: horizontal align, vertical align and
            ' horizontal space are all validated.
            ContentsOfTextBox1 = txtPayChoice_H_Align
            ContentsOfTextBox2 = txtPayChoice_V_Align
            ContentsOfTextBox3 = txtPayChoice_H_Space
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
            NewValue3_space = ContentsOfTextBox3.Text

            'New Slip Numbers  to put numbers on QP Slip
        ElseIf SenderName = "btntxtSlipNumbersAlign" Then
            ContentsOfTextBox1 = txtSlipNumbers_H_Align
            ContentsOfTextBox2 = txtSlipNumbers_V_Align
            NewValue1_hspace = ContentsOfTextBox1.Text
            NewValue1_vspace = ContentsOfTextBox2.Text
        End If

        'New code added to check for valid entry in textboxes
        Dim BadEntryMSG3 As String = "Only a Positive or Negative Numeric values in the range of (-999 to +999)"
        ' IsNumeric rejects an empty box, so a cleared field fails here before any range test; for
        ' example "" or "abc" shows BadEntryMSG3 and returns False.
        If Not IsNumeric(NewValue1_hspace) Then
            HighlightContentsOfTextBox(ContentsOfTextBox1)
            ErrorProvider2.SetError(ContentsOfTextBox1, CorrectEntryMSG)
            ' Style 48 shows the exclamation icon with an OK button.
            MsgBox(BadEntryMSG3, 48, "The Lottery Picker 2007")
            Return False

        ElseIf NewValue1_hspace > 999 OrElse NewValue1_hspace < -999 Then        'changed from 9 to 999

            ' Reached only when the text parsed as a number but lies outside -999 to 999; the
            ' comparison converts the text to a number, so "1000" or "-1000" lands here while
            ' "999" and "-999" pass.
            HighlightContentsOfTextBox(ContentsOfTextBox1)
            ErrorProvider2.SetError(ContentsOfTextBox1, CorrectEntryMSG)
            MsgBox(BadEntryMSG3, 48, "The Lottery Picker 2007")
            Return False
        End If

        ' Same numeric and range test for the second box, done only after the first box has
        ' passed, so at most one box is flagged per click.
        If Not IsNumeric(NewValue1_vspace) Then
            HighlightContentsOfTextBox(ContentsOfTextBox2)
            ErrorProvider2.SetError(ContentsOfTextBox2, CorrectEntryMSG)
            MsgBox(BadEntryMSG3, 48, "The Lottery Picker 2007")
            Return False

        ElseIf NewValue1_vspace > 999 OrElse NewValue1_vspace < -999 Then
            HighlightContentsOfTextBox(ContentsOfTextBox2)
            ErrorProvider2.SetError(ContentsOfTextBox2, CorrectEntryMSG)
            MsgBox(BadEntryMSG3, 48, "The Lottery Picker 2007")
            Return False
        End If

        ' The third box is tested only for the three-box buttons; for all others
        ' ContentsOfTextBox3 is Nothing and this block is skipped.
        If Not ContentsOfTextBox3 Is Nothing Then
            If Not IsNumeric(NewValue3_space) Then
                HighlightContentsOfTextBox(ContentsOfTextBox3)
                ErrorProvider2.SetError(ContentsOfTextBox3, CorrectEntryMSG)
                MsgBox(BadEntryMSG3, 48, "The Lottery Picker 2007")
                Return False

            ElseIf NewValue3_space > 999 OrElse NewValue3_space < -999 Then
                HighlightContentsOfTextBox(ContentsOfTextBox3)
                ErrorProvider2.SetError(ContentsOfTextBox3, CorrectEntryMSG)
                MsgBox(BadEntryMSG3, 48, "The Lottery Picker 2007")
                Return False
            End If
        End If


        '   ************** Make sure there are only pos./neg. digits in horizontal alignment textbox      ************** 
        Tot = Len(NewValue1_hspace)
        ' IsNumeric also accepts forms such as "1.5", so each character is passed to
        ' Digit_Is_A_Number as well; Mid is 1-based, so cln runs from 1 to the length.
        For cln = 1 To Tot
            TheCharacter = Mid(NewValue1_hspace, cln, 1)
            If Not Digit_Is_A_Number(TheCharacter) Then
                ContentsOfTextBox1.Focus()
                ' SelectionStart is 0-based while cln is 1-based, hence cln - 1; when the third
                ' character is bad, cln is 3 and SelectionStart is 2, so just that character is
                ' highlighted.
                ContentsOfTextBox1.SelectionStart = cln - 1
                ContentsOfTextBox1.SelectionLength = 1
                ErrorProvider2.SetError(ContentsOfTextBox1, CorrectEntryMSG)
                MsgBox(BadEntryMSG_signsAndDigitsOnly, 48, "The Lottery Picker 2007")
                Return False

                '      Make sure sign is in position 1
            ElseIf cln > 1 AndAlso (TheCharacter = "-" OrElse TheCharacter = "+") Then
                ' Catches a + or - in any position after the first; the cln > 1 test is what keeps
                ' a leading sign, as in "-12" or "+5", legal.
                ContentsOfTextBox1.Focus()
                ContentsOfTextBox1.SelectionStart = cln - 1
                ContentsOfTextBox1.SelectionLength = 1
                ErrorProvider2.SetError(ContentsOfTextBox1, CorrectEntryMSG)
                MsgBox(BadEntryMSG_signsAndDigitsOnly, 48, "The Lottery Picker 2007")
                Return False
            End If
        Next

        '   ************** Make sure there are only pos./neg. digits in vertical alignment textbox      ************** 
        Tot = Len(NewValue1_vspace)
        ' Same scan for the second box, run only after the whole first box has passed its scan.
        For cln = 1 To Tot
            TheCharacter = Mid(NewValue1_vspace, cln, 1)
            If Not Digit_Is_A_Number(TheCharacter) Then
                ContentsOfTextBox2.Focus()
                ' Select just the offending character, again shifting the 1-based cln to the
                ' 0-based index.
                ContentsOfTextBox2.SelectionStart = cln - 1
                ContentsOfTextBox2.SelectionLength = 1
                ErrorProvider2.SetError(ContentsOfTextBox2, CorrectEntryMSG)
                MsgBox(BadEntryMSG_signsAndDigitsOnly, 48, "The Lottery Picker 2007")
                Return False
                '      Make sure sign is in position 1
            ElseIf cln > 1 AndAlso (TheCharacter = "-" OrElse TheCharacter = "+") Then
                ContentsOfTextBox2.Focus()
                ContentsOfTextBox2.SelectionStart = cln - 1
                ContentsOfTextBox2.SelectionLength = 1
                ErrorProvider2.SetError(ContentsOfTextBox2, CorrectEntryMSG)
                MsgBox(BadEntryMSG_signsAndDigitsOnly, 48, "The Lottery Picker 2007")
                Return False
            End If
        Next

        ' Third-box scan for the two three-box buttons; leaving this block with no failure returns
        ' the True set at the start.
        If Not ContentsOfTextBox3 Is Nothing Then
            '   ************** Make sure there are only pos./neg. digits in 3rd alignment textbox      ************** 
            Tot = Len(NewValue3_space)
            For cln = 1 To Tot
                TheCharacter = Mid(NewValue3_space, cln, 1)
                If Not Digit_Is_A_Number(TheCharacter) Then
                    ContentsOfTextBox3.Focus()
                    ContentsOfTextBox3.SelectionStart = cln - 1
                    ContentsOfTextBox3.SelectionLength = 1
                    ErrorProvider2.SetError(ContentsOfTextBox3, CorrectEntryMSG)
                    MsgBox(BadEntryMSG_signsAndDigitsOnly, 48, "The Lottery Picker 2007")
                    Return False
                    '      Make sure sign is in position 1
                ElseIf cln > 1 AndAlso (TheCharacter = "-" OrElse TheCharacter = "+") Then
                    ContentsOfTextBox3.Focus()
                    ContentsOfTextBox3.SelectionStart = cln - 1
                    ContentsOfTextBox3.SelectionLength = 1
                    ErrorProvider2.SetError(ContentsOfTextBox3, CorrectEntryMSG)
                    MsgBox(BadEntryMSG_signsAndDigitsOnly, 48, "The Lottery Picker 2007")
                    Return False
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Focuses the box and selects its whole text so a rejected value can be retyped at once; it is
    ''' used when the value as a whole is wrong, whereas the character scans select just the bad
    ''' character.
    ''' </summary>
    Function HighlightContentsOfTextBox(ByVal BoxName As TextBox)
        'This function highlights
        BoxName.Focus()
        BoxName.SelectionStart = 0
        ' Len of the current Text covers the full entry; an empty box gives a zero-length
        ' selection.
        BoxName.SelectionLength = Len(BoxName.Text)
    End Function

    ''' <summary>
    ''' Returns True when no edit button shows the caption "Save", and False when one does, after
    ''' switching to the printer tab and asking the user to save first. ButtonName is ByVal, so the
    ''' caller's button field is left alone; the caller's own button also counts as open if its
    ''' caption already reads "Save".
    ''' </summary>
    Function OnlyOneEditButtonSelected(ByVal ButtonName As Button) As Boolean

        'This function returns false if another edit button is associated with Save already pressed on text box 
        OnlyOneEditButtonSelected = True
        Dim AnEditButtonIsOpen As Boolean = False
        ' Buttons are tested in this fixed order and the ElseIf chain stops at the first "Save",
        ' so if two were open only the earlier one is passed back through ButtonName.
        If btnWB_Alignment.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnWB_Alignment

        ElseIf btnWB_Spacing.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnWB_Spacing

        ElseIf btnPrintMulityPlayAdjust.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnPrintMulityPlayAdjust

        ElseIf btnPrintMulityPlaySpacing.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnPrintMulityPlaySpacing

        ElseIf btnSectionSpace.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnSectionSpace

        ElseIf btnWB_BlockSize.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnWB_BlockSize

        ElseIf btnPrintPowerPlayAdjust.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnPrintPowerPlayAdjust

        ElseIf btnMB_BlockSize.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnMB_BlockSize

        ElseIf btnMB_Alignment.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnMB_Alignment

        ElseIf btnMB_Spacing.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnMB_Spacing

        ElseIf btnWB_Initial_H_Offset.Text = "Save" Then    ' 3   <= in pixels
            AnEditButtonIsOpen = True
            ButtonName = btnWB_Initial_H_Offset

        ElseIf btnWB_Initial_V_Offset.Text = "Save" Then    ' 4   <= in pixels
            AnEditButtonIsOpen = True
            ButtonName = btnWB_Initial_V_Offset

        ElseIf btnWB_No_H_Rows.Text = "Save" Then    ' 1   <= integer
            AnEditButtonIsOpen = True
            ButtonName = btnWB_No_H_Rows

        ElseIf btnWB_No_V_Columns.Text = "Save" Then    ' 1   <= integer
            AnEditButtonIsOpen = True
            ButtonName = btnWB_No_V_Columns

        ElseIf btnMB_Initial_H_Offset.Text = "Save" Then    '        <= in pixels
            AnEditButtonIsOpen = True
            ButtonName = btnMB_Initial_H_Offset

        ElseIf btnMB_Initial_V_Offset.Text = "Save" Then    '        <= in pixels
            AnEditButtonIsOpen = True
            ButtonName = btnMB_Initial_V_Offset

        ElseIf btnMB_No_H_Rows.Text = "Save" Then    '1   <= integer
            AnEditButtonIsOpen = True
            ButtonName = btnMB_No_H_Rows

        ElseIf btnMB_No_V_Columns.Text = "Save" Then    '        <= integer
            AnEditButtonIsOpen = True
            ButtonName = btnMB_No_V_Columns

        ElseIf btnRowDifference.Text = "Save" Then    '        <= integer
            AnEditButtonIsOpen = True
            ButtonName = btnRowDifference

        ElseIf btnPrintPayoutChoices.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btnPrintPayoutChoices

        ElseIf btntxtSlipNumbersAlign.Text = "Save" Then
            AnEditButtonIsOpen = True
            ButtonName = btntxtSlipNumbersAlign
        End If

        ' With none open, ButtonName is left as the caller passed it and the True set at the start
        ' is returned.
        If AnEditButtonIsOpen = True Then
            ' The open button sits on the printer tab, so that tab is brought into view before the
            ' message.
            TabControl1.SelectedTab = TPagePrinterSettings
            MsgBox("Please save changes to other fields first.", 48, "The Lottery Picker 2007")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Copies each stored global print setting into its text box so that editing starts from saved
    ''' values, with each value turned into text by implicit conversion. The validation function
    ''' reads these same boxes, so it checks whatever text they hold at the time of the click.
    ''' </summary>
    Function LoadGlobalPrinterVariablesIntoTextBoxesOnPrintTab()

        ' ********** Print screen slip numbers to appear on Quick Pick slips
        txtSlipNumbers_H_Align.Text = gSlipNumber_H_Align
        ' The slip-number pair is validated together by btntxtSlipNumbersAlign.
        txtSlipNumbers_V_Align.Text = gSlipNumber_V_Align

        '  ********** Main Body Stuff     (text block for Jan/SuperLotto slips)
        txtMB_H_Align.Text = gMB_H_Align
        ' The four main-body boxes split across two edit buttons: align is saved with
        ' btnMB_Alignment and space with btnMB_Spacing.
        txtMB_V_Align.Text = gMB_V_Align
        txtMB_H_Space.Text = gMB_H_Space
        txtMB_V_Space.Text = gMB_V_Space

        '  ********** Win Box Boxes (Y & L and X slips)
        txtWB_BlockHeight.Text = gWB_BlockHeight
        ' Block height and width are validated together by btnWB_BlockSize, with height as the
        ' first value and width as the second.
        txtWB_BlockWidth.Text = gWB_BlockWidth

        ' Main-body block sizes sit on the same tab; btnMB_BlockSize validates height and width
        ' together.
        txtMB_BlockHeight.Text = gMB_BlockHeight
        txtMB_BlockWidth.Text = gMB_BlockWidth

        txtWB_H_Align.Text = gWB_H_Align
        txtWB_V_Align.Text = gWB_V_Align
        txtWB_H_Space.Text = gWB_H_Space
        txtWB_V_Space.Text = gWB_V_Space

        '  ********** Multiplay Multer (Y & L and X slips)
        txtMultiPlay_H_Adjust.Text = gMultiPlay_H_Align
        ' Both MultiPlay adjust boxes are filled from the _Align globals, while the two space
        ' boxes below take the _Space globals.
        txtMultiPlay_V_Adjust.Text = gMultiPlay_V_Align

        txtMulityPlay_H_Space.Text = gMultiPlay_H_Space
        txtMulityPlay_V_Space.Text = gMultiPlay_V_Space

        '  ********* PowerPayer placement factor IS ON Print tab
        txtPP_H_Adjust.Text = gPP_H_Adjustment
        ' The PowerPlay pair is validated together by btnPrintPowerPlayAdjust.
        txtPP_V_Adjust.Text = gPP_V_Adjustment

        '   ********* For Multiple Lines Multipler and section spacing
        txtSectionSpace.Text = gSectionSpace

        '--------  New Printer Setting  Add blank lines above rectangle
        txtWB_Initial_H_Offset.Text = gWB_Initial_H_Offset
        ' Offsets and row/column counts for the win-box and main-body areas each have their own
        ' edit button, so each is validated on its own.
        txtWB_Initial_V_Offset.Text = gWB_Initial_V_Offset
        txtWB_No_H_Rows.Text = gWB_No_H_Rows
        txtWB_No_V_Columns.Text = gWB_No_V_Columns
        txtMB_Initial_H_Offset.Text = gMB_Initial_H_Offset
        txtMB_Initial_V_Offset.Text = gMB_Initial_V_Offset
        txtMB_No_H_Rows.Text = gMB_No_H_Rows
        txtMB_No_V_Columns.Text = gMB_No_V_Columns

        '  ****************** Y & L  Replace dash with digit
        txtRowDifference.Text = gRowDifference

        '   ********* Y & L Payout Optionw Print
        txtPayChoice_H_Align.Text = gPayChoice_H_Align
        ' These three payout-choice boxes are the three values btnPrintPayoutChoices validates
        ' together.
        txtPayChoice_V_Align.Text = gPayChoice_V_Align
        txtPayChoice_H_Space.Text = gPayChoice_H_Space

    End Function
End Class
