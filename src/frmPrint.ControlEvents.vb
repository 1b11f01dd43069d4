Imports System.Data.OleDb
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports System.Windows.Forms


Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recounts the checked picks on every selection change, skipping items with empty text so
    ''' blank rows add nothing. Play slips hold five picks each (three in MA), so 12 checked picks give 12 / 5 =
    ''' 2.4, which Ceiling raises to 3 slips. WhatToCalculate then reprices using the new selection.
    ''' </summary>
    Private Sub ChkLstKeepers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkLstKeepers.SelectedIndexChanged
        'This Sub will highlight the list item that is checked.

        Dim intChoice As Integer        'Used to hold the index of the checked list box item.
        Dim intCounter As Integer '<-- used to hold the total number of checked items.
        Dim boolPowerPlay As Boolean    'Used to hold a value True or False if PowerPlay Box is checked
        Dim intWhichMultiPlay As Integer    'Used to hold a value what Mult-Play is selected


        boolPowerPlay = False
        intCounter = 0
        ' Any change to the selection hides the Re-Print button, so slips cannot be reprinted from
        ' a selection that no longer matches what was printed.
        btnRePrint.Visible = False

        For Each intChoice In ChkLstKeepers.CheckedIndices

            If ChkLstKeepers.Items(intChoice) <> "" Then
                intCounter = intCounter + 1
            End If
        Next
        intWhichMultiPlay = WhichMultiPlayIsSelected()
        If chkPowerPlay.Checked = True Then
            boolPowerPlay = True
        End If
        lblTotalSelected.Text = intCounter & " Selected"

        ' The count is rounded up so a partly filled last slip still counts as a whole slip, and
        ' an empty selection shows 0.
        lblPlaySlips.Text = System.Math.Ceiling(intCounter / RowsPerSlip())

        WhatToCalculate()

    End Sub

    ''' <summary>
    ''' Starts Internet Explorer with the print help page under ProgramPath. Process.Start throws if
    ''' the browser cannot be launched, and the Catch turns any such failure into a message box
    ''' instead of an unhandled exception. The F1 key in frmPrint_KeyDown opens the same page.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            'This will open your web browser if you have one installed.
            System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Print\Print_Home.htm")

        Catch ex As Exception
            MsgBox("Error opening help files..." & vbNewLine & vbNewLine _
                   & "This program uses your web browser to display the help files" & _
                    " and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & _
                    "Check your firewall settings, Restart this program, and try again." & vbNewLine _
                   & "ERROR NUMBER = H654RF6FV8VE5R7G", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & _
                    "Unable to open web browser")
        End Try


    End Sub


    ''' <summary>
    ''' Runs whenever the state combo changes. It stores the choice in gCurrentState, resets the
    ''' play options, prices the default play, loads that state's printer settings and saves the
    ''' state to the registry. The layout is rebuilt only when PrintFormLoading is False.
    ''' </summary>
    Private Sub cboStates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStates.SelectedIndexChanged
        'Changes Lottery states (KY, VA, CT, OH, etc)
        'Calls the sub to get the specific state settings from the database

        gCurrentState = cboStates.SelectedItem

            ' The options go back to the first radio button with Power Play off before any cost is
            ' worked out, so the price shown is always for the default play of the new state.
            RB1.Checked = True
            Call MakeAllRadioButtinsVisibleFalse()
            chkPowerPlay.Checked = False

            ' The title drops the first five characters of the state item and shows the text from
            ' the sixth character on. The first two characters of the same item are the state code
            ' tested just below.
            FormMain.Text = "The Lottery Picker 2007 - (" & Mid(gCurrentState, 6, Len(gCurrentState)) & ") - Press F2 to change State"
            Call MakeAllRadioButtinsVisibleFalse()
            chkPowerPlay.Checked = False
            RB1.Checked = True
            ' Items whose first two characters are "CT" use their own cost routine, which takes
            ' one argument. Every other state goes through CalculateCost(1, 1).
            If Strings.Left(gCurrentState, 2) = "CT" Then
                CalculateCost_ForConnecticut(1)
            Else
                CalculateCost(1, 1)
            End If

            ' Printer settings are loaded per state, so they must be read after gCurrentState has
            ' been updated above.
            Call GetUserPrinterSettingsFromRegistry(gCurrentState)

        'Write Chanages To Registry
        Call ChangeStateInRegistry(gCurrentState)

        'Check that the PrintForm is not loading
        If PrintFormLoading = False Then
            'If it is not loading then it happens only when State is changed.
            'So we Call CallSetUpState to change the Titles etc. on The ListBox and Radio Buttons etc.
            CallSetUpState(gCurrentState)
            ' The number of slips follows the state: MA slips hold three rows.
            ChkLstKeepers_SelectedIndexChanged(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Opens the settings form modally and sets gCallingFormIsPrintForm first, so the settings form
    ''' has the flag when it loads. FST is kept in a shared field so Topen_Tick can reach the same
    ''' instance.
    ''' </summary>
    Private Sub lblPrinterSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrinterSettings.Click
        'This will open the Settings form to change printer settings and other options.
        'and after loading it, it will set the timer to enable the timer function.

        CallingFormIsPrintForm = True
        FST = New frmSettings(FormMain)
        ' The timer is enabled before ShowDialog because ShowDialog blocks until the settings form
        ' closes. The tick still runs inside the modal message loop and sets the form's Opacity to
        ' 1 once it is on screen.
        Topen.Enabled = True
        FST.ShowDialog()
        ' From here on, any error raised while disposing the settings form is passed over instead
        ' of being reported.
        On Error Resume Next
        FST.Dispose()
    End Sub

    ''' <summary>
    ''' Closing the print form shows the main form again and brings it to the front, so the user is
    ''' never left without a visible window.
    ''' </summary>
    Private Sub frmPrint_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        FormMain.Show()
        FormMain.BringToFront()
    End Sub

    Private Sub lblPrinterSettings_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrinterSettings.MouseEnter
        ' Turns the settings label red while the mouse is over it, so it looks like a link.
        lblPrinterSettings.ForeColor = Color.Red
    End Sub

    Private Sub lblPrinterSettings_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrinterSettings.MouseLeave
        ' Restores the label's blue color when the mouse leaves.
        lblPrinterSettings.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' The timer turns itself off first so it fires only once per opening. It relies on FST having
    ''' been assigned in lblPrinterSettings_Click before the timer was enabled.
    ''' </summary>
    Private Sub Topen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Topen.Tick
        'This Timer will disable its self and set the Opacity so the user can see it open.

        Topen.Enabled = False
        FST.Opacity = 1.0
    End Sub

    ''' <summary>
    ''' gEnablePrinterTest is the shared flag that tells the print code to print a test layout
    ''' instead of the picks. While test mode is on, the controls that choose picks, options, payout
    ''' and state are locked, so the test cannot be mixed with a real order.
    ''' </summary>
    Private Sub chkTestPrint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTestPrint.CheckedChanged

        'This changes the Normal Print Function to a Test Print Format
        'It Disables some groupboxes so it is not confusing and makes it easy to use

        If chkTestPrint.Checked = True Then
            chkAdvancePlay.Enabled = False
            gEnablePrinterTest = True
            GroupBox1.Enabled = False
            ChkLstKeepers.Enabled = False
            chkPowerPlay.Enabled = False
            cboOptionalPlays.Enabled = False
            lblTestPrintLabel.Visible = True
            lblTestPrintLabel2.Visible = True
            lblOptionalPlays.Visible = False
            GroubBoxPayoutOption.Enabled = False
            ' Test mode also hides Re-Print. Unchecking test mode does not show it again in this
            ' branch.
            btnRePrint.Visible = False
            btnClearAll.Enabled = False
            cboStates.Enabled = False
        Else
            chkAdvancePlay.Enabled = True
            gEnablePrinterTest = False
            GroupBox1.Enabled = True
            ChkLstKeepers.Enabled = True
            chkPowerPlay.Enabled = True
            cboOptionalPlays.Enabled = True
            lblTestPrintLabel.Visible = False
            lblTestPrintLabel2.Visible = False
            lblOptionalPlays.Visible = True
            GroubBoxPayoutOption.Enabled = True
            btnClearAll.Enabled = True
            cboStates.Enabled = True


        End If


    End Sub

    ''' <summary>
    ''' Refresh repaints the form at once, so the label disappears before any further work runs on
    ''' the UI thread.
    ''' </summary>
    Private Sub lblAskForPlaySlps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAskForPlaySlps.Click
        'When the label is clicked it makes itself invisible

        lblAskForPlaySlps.Visible = False
        Me.Refresh()
    End Sub


    ''' <summary>
    ''' The payout choice is stored as a plain string in gPayOutOption. It is set on Click, so it
    ''' changes only when the user clicks the box, not when Checked is set from code.
    ''' </summary>
    Private Sub chkCashOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCashOption.Click
        gPayOutOption = "CASH"
    End Sub

    Private Sub chkAnnualOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAnnualOption.Click
        gPayOutOption = "ANNUAL"

    End Sub

    ''' <summary>
    ''' Opens the download page in Internet Explorer. A launch failure is caught and shown as a
    ''' message instead of stopping the program.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'If permission is granted this will launch the web browser to the InstantPowerBall program download page

        Try
            'This will open your web browser if you have one installed.
            System.Diagnostics.Process.Start("IExplore.exe", "http://freecopy-downloads.example/FreeCopy/")

        Catch ex As Exception
            MsgBox("Error opening web browser..." & vbNewLine & vbNewLine _
                   & "This program uses your web browser to connect you to the website" & _
                    " and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & _
                    "Check your firewall settings, Restart this program, and try again." & vbNewLine _
                   & "ERROR NUMBER = 5F4VF545", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & _
                    "Unable to open web browser")
        End Try

    End Sub


    ''' <summary>
    ''' Any change to Advance Play reprices the order, whether it comes from a click or from code.
    ''' </summary>
    Private Sub chkAdvancePlay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvancePlay.CheckedChanged
        Call WhatToCalculate()
    End Sub


    ''' <summary>
    ''' A CheckBox changes its Checked state before it raises Click, so the test below already sees
    ''' the new value. The optional-plays combo is usable only while Advance Play is on.
    ''' </summary>
    Private Sub chkAdvancePlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvancePlay.Click

        If chkAdvancePlay.Checked = True Then
            cboOptionalPlays.Enabled = True
        Else
            cboOptionalPlays.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Choosing a different number of optional plays reprices the order.
    ''' </summary>
    Private Sub cboOptionalPlays_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOptionalPlays.SelectedIndexChanged
        Call WhatToCalculate()
    End Sub



    Private Sub RB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Toggling Power Play reprices the order, since it changes the cost of each play.
    ''' </summary>
    Private Sub chkPowerPlay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPowerPlay.CheckedChanged
        Call WhatToCalculate()
    End Sub

    Private Sub RB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB2.CheckedChanged

    End Sub

    Private Sub RB26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB26.CheckedChanged

    End Sub

    Private Sub RB4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB4.CheckedChanged

    End Sub

    Private Sub RB24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB24.CheckedChanged

    End Sub

    ''' <summary>
    ''' The radio buttons reprice on Click rather than CheckedChanged. A user choice then triggers
    ''' one recalculation, while CheckedChanged fires for both the button losing the check and the
    ''' button gaining it.
    ''' </summary>
    Private Sub RB24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB24.Click
        Call WhatToCalculate()
    End Sub

    ''' <summary>
    ''' Same as RB24: a single recalculation when the user picks this option.
    ''' </summary>
    Private Sub RB12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB12.Click

        Call WhatToCalculate()
    End Sub

    ''' <summary>
    ''' Toggles between checking and unchecking every pick. The button caption holds the current
    ''' mode, so renaming the caption text breaks the toggle. SetItemChecked does not raise
    ''' SelectedIndexChanged, so this handler recounts and reprices the picks itself.
    ''' </summary>
    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        'Check all the checkboxes
        'Note: Listbox items are numbered starting with 0
        Dim intCounter As Integer
        Dim intChoice As Integer
        Dim intTotalSelected As Integer

        intTotalSelected = 0

        'If the Clear All button is checked then we want to uncheck all the options, no need 
        'for a separate button labled UnCheck All


        If btnClearAll.Text = "UnCheck All" Then
            For intCounter = 0 To ChkLstKeepers.Items.Count - 1
                ChkLstKeepers.SetItemChecked(intCounter, False)
            Next intCounter
            btnClearAll.Text = "Check All"
            lblPlaySlips.Text = 0
        Else
            For intCounter = 0 To ChkLstKeepers.Items.Count - 1
                ChkLstKeepers.SetItemChecked(intCounter, True)
            Next intCounter
            btnClearAll.Text = "UnCheck All"
        End If


        'This section is just to update the selected 
        For Each intChoice In ChkLstKeepers.CheckedIndices

            If ChkLstKeepers.Items(intChoice) <> "" Then
                intTotalSelected = intTotalSelected + 1
            End If
        Next intChoice

        lblTotalSelected.Text = intTotalSelected & " Selected"
        lblPlaySlips.Text = System.Math.Ceiling(intTotalSelected / RowsPerSlip())
        Call WhatToCalculate()
    End Sub


    Private Sub RB3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB3.CheckedChanged

    End Sub

    ''' <summary>
    ''' Switches the form into reprint mode. It lists the last printed picks grouped by slip and
    ''' builds one numbered check box per slip. lblPlaySlips is zeroed here and later counts only
    ''' the boxes the user checks, so the original slip total is kept in gMasterNumberOfSlips.
    ''' btnDoneRePrinting_Click later puts that total back.
    ''' </summary>
    Private Sub btnRePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRePrint.Click
        'WOW... this was a lot of work and well worth the time it took to get it correct,,, Works like it is suppose to!
        'to start with we put the number of play slips into the master variable to hold onto the original # of total slips ordered
        'The master variable is only used to check this number against
        gMasterNumberOfSlips = CInt(lblPlaySlips.Text)
        lblPlaySlips.Text = "0"

        'Initialize and declare VARs
        Dim lblPlaySlipNum, i, intStartTop, intReturnedValue, intSlipsCount, intMod, intTotalSlips, intPlaySlipNumber As Integer
        Dim intBoxTop, intTotalNumbersOrdered, intValueOfControlIndex, intRowOffset As Integer
        Dim intSlipsToReprint, x As Integer
        Dim intFontStyleBold, intFontStyleRed As FontStyle
        Dim dblTopMargin As Double

        'Make the panel holder visible and made visible at start of program or InitializeFormPrint Sub
        pnlRePrintCheckBoxHolder.Location = New Point(144, 160)
        pnlRePrintCheckBoxHolder.Height = 170
        pnlRePrintCheckBoxHolder.Width = 288
        lblTellHowToRePrint.Text = "Click on the check boxes beside the numbers of the Slips you want to  Re-Print, then click:" & vbNewLine & """Re-Print My Selections"""
        pnlRePrintButtons.Location = New Point(pnlRePrintCheckBoxHolder.Left, RTB_RePrintList.Top)
        pnlRePrintButtons.Visible = True
        lblTotalSelected.Visible = False
        Label2.Visible = False
        lblAmount.Visible = False
        LinkLabel1.Visible = False
        chkTestPrint.Visible = False
        lblPrinterSettings.Visible = False
        Label5.Visible = False
        lblOptionalPlays.Visible = False
        btnPrint.Enabled = False
        btnRePrint.Visible = False

        pnlRePrintCheckBoxHolder.Visible = True

        'The button, label and Variable are all updated on the FrmPrint and the PrintForm
        btnRePrintCheck_UnCheckAll.Text = "Check All"

        Me.Refresh()  ' Refreshes Form so you can see the changes just made

        'Assign values to VARs
        intSlipsToReprint = gMasterNumberOfSlips
        lblPlaySlipNum = 1
        intTotalNumbersOrdered = 0
        RTB_RePrintList.Text = "" ' this clears the textbox listing the play slips
        ' aNumbersToReprint holds the picks in print order, five per slip (three in MA), so pick k (from 0)
        ' belongs to slip k \ 5 + 1.
        intValueOfControlIndex = aNumbersToReprint.GetUpperBound(0)
        intTotalNumbersOrdered = Math.Ceiling(intValueOfControlIndex / 5)
        ' As a FontStyle, 5 is the Bold and Underline flags combined. It is used for the "Slip n"
        ' headings.
        intFontStyleBold = 5
        intFontStyleRed = 4
        RTB_RePrintList.Visible = True
        RTB_RePrintList.Location = New Point(14, 72)
        RTB_RePrintList.Size = New Size(130, 280) ' Makes the TextBox for Airing the number of the Slips to Reprint

        ProgressBarRePrintProgress.Value = 0
        ProgressBarRePrintProgress.Minimum = 0
        ' The bar's range covers both passes below: the listing pass sets Value to the pick index,
        ' and the check-box pass adds one per slip.
        ProgressBarRePrintProgress.Maximum = intValueOfControlIndex + intSlipsToReprint
        ProgressBarRePrintProgress.Step = 10
        ProgressBarRePrintProgress.Visible = True

        ' Each pass writes a "Slip n" heading and then up to five picks. The inner loop advances i
        ' after each of the first four picks, and the outer Next adds the fifth step. For example,
        ' the first pass writes picks 0 to 4 and leaves i at 4, and Next moves it to 5 for slip 2.
        For i = 0 To intValueOfControlIndex
            RTB_RePrintList.SelectionColor = Color.Red 'Sets values for the TextBox Display
            RTB_RePrintList.SelectionFont = New Font("Courier New", 9, intFontStyleBold)
            RTB_RePrintList.AppendText("Slip " & lblPlaySlipNum & vbNewLine)
            lblPlaySlipNum = lblPlaySlipNum + 1
            RTB_RePrintList.SelectionColor = Color.Black
            For x = 1 To RowsPerSlip()
                If x = RowsPerSlip() Then
                    RTB_RePrintList.AppendText(aNumbersToReprint(i) & vbNewLine & vbNewLine)
                Else
                    RTB_RePrintList.AppendText(aNumbersToReprint(i) & vbNewLine)
                    i = i + 1
                    ' This leaves the inner loop when a last slip has fewer than five picks, so no
                    ' index past the upper bound is read.
                    If i > intValueOfControlIndex Then
                        Exit For
                    End If
                End If
            Next x
            If i >= intValueOfControlIndex Then
                Exit For
            End If
            ProgressBarRePrintProgress.Value = i

        Next i
        Me.Refresh()

        'VARs
        intTotalSlips = 6 'This value dictates the number of check boxes per Row
        intSlipsCount = 0
        dblTopMargin = 5.0 'Space above the first row of check boxes
        intStartTop = 49
        intMod = 18 'amount of space to draw the next row of Play Slips...Check box Height
        intBoxTop = 5 'Left most location of a row of check boxes
        'Start Loop for CheckBoxes to ReDraw
        For intPlaySlipNumber = 1 To intSlipsToReprint ' start add checkboxes & Slip Numbers: One for each group of 5 tickets

            ' ChkBox grows by one slot per slip, and ReDim Preserve keeps the boxes already made.
            ' Index 0 is never filled, so each box's index equals its slip number.
            ReDim Preserve ChkBox(intPlaySlipNumber)
            ChkBox(intPlaySlipNumber) = New System.Windows.Forms.CheckBox()

            ChkBox(intPlaySlipNumber).TabIndex = intPlaySlipNumber
            ChkBox(intPlaySlipNumber).Enabled = True
            ' Every box gets the same Name. The slip number is carried in Text, which
            ' btnRePrintMySelections_Click reads back with CInt, so Text must stay a plain number.
            ChkBox(intPlaySlipNumber).Name = "chkSlipToRePrint"

            ChkBox(intPlaySlipNumber).Size = New Size(44, 16)
            ChkBox(intPlaySlipNumber).Text = intPlaySlipNumber


            ' The first box starts at the left edge. Every later box is placed at its
            ' predecessor's Left plus Width, which is why the predecessor must already be
            ' positioned.
            If intSlipsCount = 0 Then
                intReturnedValue = intBoxTop
            Else ' Else not 1st check box intSlipsCount>1
                ' send the Left value over to the left of the NEXT check box
                intReturnedValue = ChkBox((intPlaySlipNumber - 1)).Left + ChkBox((intPlaySlipNumber - 1)).Width
            End If
            ' After six boxes the counter resets, x returns to the left edge and the row offset
            ' grows by intMod. intRowOffset is a local that starts at 0 on each call.
            If intSlipsCount = intTotalSlips Then
                intSlipsCount = 0
                intReturnedValue = intBoxTop
                intRowOffset = intRowOffset + intMod
            End If

            'Add control to the panel
            pnlRePrintCheckBoxHolder.Controls.Add(ChkBox(intPlaySlipNumber))

            ChkBox(intPlaySlipNumber).Location = New Point(intReturnedValue, CInt(dblTopMargin + intRowOffset))

            intSlipsCount = intSlipsCount + 1
            ProgressBarRePrintProgress.Value += 1
            ProgressBarRePrintProgress.Refresh()
            ' Every box shares CheckBoxArray_Click, which keeps the Re-Print My Selections button
            ' and the slip count in step with the boxes.
            AddHandler ChkBox(intPlaySlipNumber).Click, AddressOf CheckBoxArray_Click


        Next 'intPlaySlipNumber
        ProgressBarRePrintProgress.Value = 0
        ProgressBarRePrintProgress.Visible = False
        Me.Refresh() ' Refresh the Form so you can see the new check boxes on screen


    End Sub

    ''' <summary>
    ''' Leaves reprint mode by restoring the controls hidden in btnRePrint_Click. It also clears
    ''' booRePrintingSlips, removes the generated check boxes and puts the original slip total back
    ''' into lblPlaySlips.
    ''' </summary>
    Private Sub btnDoneRePrinting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoneRePrinting.Click
        ' This sub will erease the preprint screen and reset the form so you can continue marking selections and printing

        Dim z, numControls As Integer
        Dim ctl As Control

        'Make the Re-Print Check box holder invisible
        numControls = pnlRePrintCheckBoxHolder.Controls.Count
        pnlRePrintCheckBoxHolder.Visible = False
        pnlRePrintButtons.Visible = False
        RTB_RePrintList.Visible = False
        btnPrint.Enabled = True
        btnRePrint.Visible = True
        chkTestPrint.Visible = True
        lblPrinterSettings.Visible = True
        Label5.Visible = True
        lblOptionalPlays.Visible = True
        lblTotalSelected.Visible = True
        Label2.Visible = True
        lblAmount.Visible = True
        LinkLabel1.Visible = True
        Me.Refresh()

        'release Re-Print Slips remember button checked
        booRePrintingSlips = False

        'Now we remove ALL checkboxes made for Re-Printing from the hoder panel and from memory

        For z = (pnlRePrintCheckBoxHolder.Controls.Count - 1) To 0 Step -1
            ctl = pnlRePrintCheckBoxHolder.Controls(z)
            If TypeOf ctl Is CheckBox Then
                pnlRePrintCheckBoxHolder.Controls.Remove(ctl)
                RemoveHandler CType(ctl, CheckBox).Click, AddressOf CheckBoxArray_Click
                ctl.Dispose()
            End If

        Next z

        lblPlaySlips.Text = gMasterNumberOfSlips 'we put the value from gMasterNumberOfSlips into the PlaySlips Label
    End Sub

    ''' <summary>
    ''' Copies the picks of the checked slips into aAllKeeperNumbers, sets ArrayCount to how many
    ''' there are and prints them through SelectStateToPrint. booRePrintingSlips stays True for the
    ''' whole copy and print, and is cleared at the end.
    ''' </summary>
    Private Sub btnRePrintMySelections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRePrintMySelections.Click
        'Declare & Initialize VARs
        Dim ctl As Control

        Dim z As Integer
        Dim arrLength As Integer
        Dim arrLocation As Integer
        Dim remainder As Integer
        Dim emptyArrCounter As Integer = 0
        Dim intTotal As Integer
        Dim i As Integer

        'First set the flag so we can remove items from the array
        booRePrintingSlips = True

        ' The target array is first sized to hold every pick, the most that any selection can
        ' copy. It is trimmed to the real count after the copy.
        ReDim Preserve aAllKeeperNumbers(aNumbersToReprint.GetLength(0) - 1)

        ' The panel is walked from the end, so slip numbers are gathered in reverse of the order
        ' the boxes were added. Array.Reverse below puts them back in ascending order, which the
        ' copy loop depends on.
        For z = (pnlRePrintCheckBoxHolder.Controls.Count - 1) To 0 Step -1
            ctl = pnlRePrintCheckBoxHolder.Controls(z)
            If TypeOf ctl Is CheckBox Then


                If CType(ctl, CheckBox).Checked = True Then

                    ' The array is resized to the count gathered in this pass, because arrLocation
                    ' is a local that starts at 0.
                    ReDim Preserve aArrayOfCheckedCheckBoxes(arrLocation)
                    aArrayOfCheckedCheckBoxes(arrLocation) = CInt(ctl.Text)
                    arrLocation = arrLocation + 1
                End If

            End If

        Next

        Array.Reverse(aArrayOfCheckedCheckBoxes)

        'Assign Values to VARs
        arrLength = gMasterNumberOfSlips



        remainder = 0
        ' arrLocation walks forward through slip numbers and is not reset between checked slips.
        ' This works only because the checked slip numbers arrive in ascending order.
        arrLocation = 1
        For z = 0 To aArrayOfCheckedCheckBoxes.GetUpperBound(0)
            arrLength = aArrayOfCheckedCheckBoxes(z)

            ' The Do loop steps arrLocation up to the current checked slip number and then copies
            ' that slip. For checked slips 2 and 4 out of 18 picks, slip 2 copies picks 5 to 9.
            ' Slip 4 starts at (4 * 5) - 5 = 15 and copies picks 15 to 17, stopping when i reaches
            ' 18, which leaves 8 picks copied.
            Do

                If arrLength = arrLocation Then

                    If arrLength = 1 Then
                        remainder = 0
                    Else
                        remainder = (arrLength * RowsPerSlip()) - RowsPerSlip()
                    End If
                    For i = remainder To remainder + RowsPerSlip() - 1
                        intTotal = aNumbersToReprint.GetLength(0)
                        ' A last slip with fewer than five picks stops the copy at the end of
                        ' aNumbersToReprint.
                        If i = aNumbersToReprint.GetLength(0) Then Exit For
                        aAllKeeperNumbers(emptyArrCounter) = aNumbersToReprint(i)
                        emptyArrCounter = emptyArrCounter + 1
                    Next
                    arrLocation = arrLocation + 1
                Else
                    arrLocation = arrLocation + 1
                End If
            Loop Until ((arrLength > gMasterNumberOfSlips) Or (arrLocation > arrLength))
        Next z

        ' Trims the array to the picks actually copied, and ArrayCount tells the print routine how
        ' many there are.
        ReDim Preserve aAllKeeperNumbers(emptyArrCounter - 1)

        ArrayCount = emptyArrCounter

        Call SelectStateToPrint()

        'This flag releases the list box so we can select numbers again
        booRePrintingSlips = False


    End Sub

    ''' <summary>
    ''' Called by every generated reprint check box. Walking backwards, each unchecked box disables
    ''' the button and the first checked box found enables it and stops the loop. The net effect is
    ''' that the button is enabled only when at least one box is checked.
    ''' </summary>
    Sub CheckBoxArray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'This tells the button to be enabled or not
        'and gathers the number of checked boxes
        Dim ctl As Control ' declare VAR named ctl
        Dim intCheckedCheckBoxTotal As Integer
        For x As Short = pnlRePrintCheckBoxHolder.Controls.Count - 1 To 0 Step -1
            ctl = pnlRePrintCheckBoxHolder.Controls(x)
            If TypeOf ctl Is CheckBox Then
                If CType(ctl, CheckBox).Checked Then
                    btnRePrintMySelections.Enabled = True
                    btnRePrintMySelections.BackColor = Color.Green
                    Exit For
                Else
                    btnRePrintMySelections.Enabled = False
                    btnRePrintMySelections.BackColor = Color.PaleGoldenrod
                End If
            End If
        Next
        ' Each box stands for one slip, so the number of checked boxes is the slip count. Ceiling
        ' of a whole number leaves it unchanged.
        For z As Short = 0 To pnlRePrintCheckBoxHolder.Controls.Count - 1
            ctl = pnlRePrintCheckBoxHolder.Controls(z)
            If TypeOf ctl Is CheckBox Then
                If CType(ctl, CheckBox).Checked Then intCheckedCheckBoxTotal = intCheckedCheckBoxTotal + 1
            End If
        Next z

        lblPlaySlips.Text = Math.Ceiling(intCheckedCheckBoxTotal)
    End Sub

    ''' <summary>
    ''' Reprices once for this option, for the same reason as the other radio Click handlers.
    ''' </summary>
    Private Sub RB52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB52.Click

        Call WhatToCalculate()
    End Sub


    ''' <summary>
    ''' The caption decides the action, as in btnClearAll_Click. Only boxes whose state actually
    ''' flips touch the Re-Print My Selections button. If every box is already in the target state,
    ''' the button keeps its current look and Enabled value.
    ''' </summary>
    Private Sub btnRePrintCheck_UnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRePrintCheck_UnCheckAll.Click
        'Declare And Initialize VARs
        Dim ctl As Control

        Dim z, intCheckedCheckBoxTotal As Integer
        Dim remainder As Integer = 0
        Dim empty As Integer = 0
        ' aAllKeeperNumbers is resized to the full pick count here, the same size
        ' btnRePrintMySelections_Click starts from.
        ReDim Preserve aAllKeeperNumbers(aNumbersToReprint.GetLength(0) - 1)

        For z = pnlRePrintCheckBoxHolder.Controls.Count - 1 To 0 Step -1
            ctl = pnlRePrintCheckBoxHolder.Controls(z)
            If TypeOf ctl Is CheckBox Then
                With ctl
                    If btnRePrintCheck_UnCheckAll.Text = "UnCheck All" Then
                        If CType(ctl, CheckBox).Checked = True Then
                            CType(ctl, CheckBox).Checked = False
                            btnRePrintMySelections.BackColor = Color.PaleGoldenrod
                            btnRePrintMySelections.Enabled = False
                            empty = empty + 1
                        End If
                    ElseIf btnRePrintCheck_UnCheckAll.Text = "Check All" Then
                        If CType(ctl, CheckBox).Checked = False Then
                            CType(ctl, CheckBox).Checked = True
                            btnRePrintMySelections.Enabled = True
                            btnRePrintMySelections.BackColor = Color.Green
                            empty = empty + 1
                        End If
                    End If
                End With

            End If

        Next z

        ' The caption is flipped after the loop, so every box in the loop was judged against the
        ' same mode.
        If btnRePrintCheck_UnCheckAll.Text = "UnCheck All" Then
            btnRePrintCheck_UnCheckAll.Text = "Check All"
        ElseIf btnRePrintCheck_UnCheckAll.Text = "Check All" Then
            btnRePrintCheck_UnCheckAll.Text = "UnCheck All"
        End If


        'Get Total of Slips Selected
        For z = 0 To pnlRePrintCheckBoxHolder.Controls.Count - 1
            ctl = pnlRePrintCheckBoxHolder.Controls(z)
            If TypeOf ctl Is CheckBox Then
                If CType(ctl, CheckBox).Checked Then intCheckedCheckBoxTotal = intCheckedCheckBoxTotal + 1
            End If
        Next z

        lblPlaySlips.Text = Math.Ceiling(intCheckedCheckBoxTotal)

    End Sub


    ''' <summary>
    ''' Only the F1 key is handled. It opens the same help page as btnHelp_Click and reports a
    ''' launch failure the same way.
    ''' </summary>
    Private Sub frmPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'This handles the key stroke F1 and brings up the help documentation about the current form 

        Select Case e.KeyValue

            Case 112 '<--- Declares the key stroke value for F1
                Try
                    'This will open your web browser if you have one installed.
                    System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Pages_Print\Print_Home.htm")

                Catch ex As Exception
                    MsgBox("Error opening help files..." & vbNewLine & vbNewLine _
                           & "This program uses your web browser to display the help files" & _
                            " and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & _
                            "Check your firewall settings, Restart this program, and try again." & vbNewLine _
                           & "ERROR NUMBER = HOONVCLS5456", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & _
                            "Unable to open web browser")
                End Try

        End Select

    End Sub

    Private Sub LinkLabel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel1.MouseEnter
        ' Turns the link red while the mouse is over it.
        LinkLabel1.LinkColor = Color.Red
    End Sub

    Private Sub LinkLabel1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel1.MouseLeave
        ' Restores the link's blue color when the mouse leaves.
        LinkLabel1.LinkColor = Color.Blue
    End Sub

End Class
