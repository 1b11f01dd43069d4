Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports Microsoft.Win32
Imports System.text.RegularExpressions
Imports System.Data.OleDb
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the Print tab for NY. PayOutOptions takes the y = 352 slot, which
    ''' HideMostControlsOnPrinterSettingsTab gives to the PowerPlay box, and slip numbers drop below
    ''' it to 440. These per-state methods only show and move controls and never hide any. Controls
    ''' left visible by an earlier layout stay on screen unless HideMostControlsOnPrinterSettingsTab
    ''' has reset the tab first.
    ''' </summary>
    Public Function ChangeLayOutFor_NY()
        Me.GroupBoxSlipNumbers.Location = New Point(48, 440)

        Me.pnlArrorBox.Visible = True
        Me.GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        Me.GroupBoxMultiPlay.Visible = True
        Me.GroupBoxPayOutOptions.Location = New Point(48, 352)
        Me.GroupBoxPayOutOptions.Visible = True
        Me.lbl_V_Bottom.Text = "V adjust:"
        Me.lbl_V_Bottom.Visible = True
        Me.lbl_MP_Spacing.Visible = True
        Me.lbl_H_Space.Visible = True
        Me.lbl_H_Adjust.Visible = True
        Me.txtMultiPlay_H_Adjust.Visible = True
        Me.txtMulityPlay_H_Space.Visible = True
        Me.btnPrintMulityPlaySpacing.Visible = True
        Me.lbl_MP_Spacing.Visible = True

    End Function
    ''' <summary>
    ''' OH shows the multi-play spacing and adjust controls, with no payout box and no arrow panel.
    ''' Slip numbers move up into the 352 slot that NY gives to payout options.
    ''' </summary>
    Public Function ChangeLayOutFor_OH()
        Me.GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)

        Me.GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        Me.GroupBoxMultiPlay.Visible = True

        Me.lbl_V_Bottom.Text = "V adjust:"
        Me.lbl_V_Bottom.Visible = True

        Me.lbl_H_Space.Visible = True
        Me.lbl_H_Adjust.Visible = True
        Me.txtMultiPlay_H_Adjust.Visible = True
        Me.txtMulityPlay_H_Space.Visible = True
        Me.btnPrintMulityPlaySpacing.Visible = True
        Me.lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' TX keeps the positions set by HideMostControlsOnPrinterSettingsTab: multi-play at 224, the
    ''' power box at 352 and payout at 440. It is the only layout that shows the power box. The box
    ''' is retitled here, and that reset restores "PowerPlay Box:".
    ''' </summary>
    Public Function ChangeLayOutFor_TX()
        Me.GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        Me.GroupBoxMultiPlay.Visible = True

        Me.GroupBoxPayOutOptions.Visible = True

        Me.GroupBoxPowerplay.Visible = True
        Me.GroupBoxPowerplay.Text = "Megaplier Box:"

        Me.lbl_V_Bottom.Text = "V adjust:"
        Me.lbl_V_Bottom.Visible = True

        Me.lbl_MP_Spacing.Visible = True
        Me.lbl_H_Space.Visible = True
        Me.lbl_H_Adjust.Visible = True
        Me.txtMultiPlay_H_Adjust.Visible = True
        Me.txtMulityPlay_H_Space.Visible = True
        Me.btnPrintMulityPlaySpacing.Visible = True
        Me.lbl_MP_Spacing.Visible = True
        Me.pnlArrorBox.Visible = True


    End Function
    ''' <summary>
    ''' VA shows only the horizontal adjust pair. The H spacing label, its text box and
    ''' btnPrintMulityPlaySpacing stay hidden, so that spacing cannot be edited for this state.
    ''' </summary>
    Public Function ChangeLayOutFor_VA()
        Me.GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)
        Me.GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        Me.GroupBoxMultiPlay.Visible = True
        Me.lbl_V_Bottom.Text = "V adjust:"
        Me.lbl_V_Bottom.Visible = True

        Me.lbl_H_Adjust.Visible = True
        Me.txtMultiPlay_H_Adjust.Visible = True
    End Function
    ''' <summary>
    ''' WA turns on the same controls at the same positions as the OH layout.
    ''' </summary>
    Public Function ChangeLayOutFor_WA()
        Me.GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)


        Me.GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        Me.GroupBoxMultiPlay.Visible = True

        Me.lbl_V_Bottom.Text = "V adjust:"
        Me.lbl_V_Bottom.Visible = True
        Me.lbl_MP_Spacing.Visible = True
        Me.lbl_H_Space.Visible = True
        Me.lbl_H_Adjust.Visible = True
        Me.txtMultiPlay_H_Adjust.Visible = True
        Me.txtMulityPlay_H_Space.Visible = True
        Me.btnPrintMulityPlaySpacing.Visible = True
        Me.lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' The label and Timer1 are switched on together, and HideYellowConfirmationLable switches both
    ''' off, so the pair stays in step. Calling this again while a message shows replaces its text.
    ''' </summary>
    Public Function ShowYellowConfirmationLabel(ByVal strMessage As String)
        Me.lblDeleteNumberMessage.Text = strMessage
        Me.lblDeleteNumberMessage.Visible = True
        Me.Timer1.Enabled = True
    End Function
    ''' <summary>
    ''' Stopping Timer1 here as well as hiding the label means a hidden note leaves no timer
    ''' running.
    ''' </summary>
    Public Function HideYellowConfirmationLable()
        Me.lblDeleteNumberMessage.Visible = False
        Me.Timer1.Enabled = False
    End Function
    ''' <summary>
    ''' Puts one Print-tab setting into edit mode. The button caption "Save" is the marker that
    ''' NeedToSaveUnsavedChangesBecoreClosing reads as an unsaved change, so the caption is state
    ''' and not just display. A setting with a single box passes the same text box three times.
    ''' Names are compared, so for (txtA, txtA, txtA) only txtA is enabled.
    ''' </summary>
    Public Function EnableButtonAndTextboxes(ByVal ctrButton As Button, ByVal ctrTextbox1 As TextBox, _
ByVal ctrTextbox2 As TextBox, ByVal ctrTextbox3 As TextBox)
        ctrButton.Text = "Save"
        ctrButton.BackColor = Color.Red

        If ctrTextbox1.Name = ctrTextbox2.Name AndAlso ctrTextbox1.Name = ctrTextbox3.Name Then
            ctrTextbox1.Enabled = True
        Else
            ctrTextbox1.Enabled = True
            ctrTextbox2.Enabled = True
            ctrTextbox3.Enabled = True
        End If

    End Function
    ''' <summary>
    ''' Reverses EnableButtonAndTextboxes. Restoring the "Edit" caption and system colour is what
    ''' stops this button counting as unsaved in NeedToSaveUnsavedChangesBecoreClosing.
    ''' </summary>
    Public Function DisableButtonAndTextboxes(ByVal ctrButton As Button, ByVal ctrTextbox1 As TextBox, _
ByVal ctrTextbox2 As TextBox, ByVal ctrTextbox3 As TextBox)
        ctrButton.Text = "Edit"
        ctrButton.BackColor = SystemColors.Control


        If ctrTextbox1.Name = ctrTextbox2.Name AndAlso ctrTextbox1.Name = ctrTextbox3.Name Then
            ctrTextbox1.Enabled = False

        Else
            ctrTextbox1.Enabled = False
            ctrTextbox2.Enabled = False
            ctrTextbox3.Enabled = False
        End If


    End Function
    ''' <summary>
    ''' Mid starting at character 6 drops the first five characters. Passing Len(State) as the
    ''' length always reaches the end, so "ABCDEFGH" shows "FGH". A value of five characters or
    ''' fewer shows an empty label.
    ''' </summary>
    Public Function DisplayStateToUser(ByVal State)
        Dim StateInForm As String = Mid(CStr(State), 6, Len(State))
        Me.lblStateForSettings.Text = StateInForm
    End Function
    ''' <summary>
    ''' Searches exactly two levels: each direct child of TPagePrinterSettings, then that child's
    ''' own controls. Buttons and text boxes at that depth have their ErrorProvider2 message
    ''' cleared. Controls placed directly on the tab page, or nested deeper, keep any error icon.
    ''' </summary>
    Public Function ClearAllErrorMessagesOnPrintSettingTab()
        Dim tPage As Control
        Dim tGroupBox As Control
        Dim sGroupBoxControl As Control
        Dim sTextBox As Control

        For Each tGroupBox In Me.TPagePrinterSettings.Controls
            For Each sGroupBoxControl In tGroupBox.Controls
                If TypeOf sGroupBoxControl Is Button Then

                    ErrorProvider2.SetError(sGroupBoxControl, "")

                End If
            Next
            For Each sTextBox In tGroupBox.Controls
                If TypeOf sTextBox Is TextBox Then
                    ErrorProvider2.SetError(sTextBox, "")
                End If
            Next
        Next
    End Function
    ''' <summary>
    ''' Resets the Print tab to its base stack: multi-play at y 224, GroupBox2 at 304, PowerPlay at
    ''' 352, payout at 440 (x = 46) and slip numbers at 496. It also restores the "PowerPlay Box:"
    ''' title that the TX layout overwrites. The per-state ChangeLayOutFor methods then move only
    ''' what differs from this base.
    ''' </summary>
    Public Function HideMostControlsOnPrinterSettingsTab()
        Me.GroupBoxPayOutOptions.Visible = False

        Me.btnPrintMulityPlaySpacing.Visible = False

        Me.GroupBoxPowerplay.Visible = False

        Me.GroupBoxMultiPlay.Visible = False
        Me.GroupBoxPayOutOptions.Location = New System.Drawing.Point(46, 440)
        Me.GroupBoxPowerplay.Location = New System.Drawing.Point(48, 352)
        Me.GroupBoxMultiPlay.Location = New System.Drawing.Point(48, 224)
        Me.GroupBox2.Location = New System.Drawing.Point(48, 304)
        Me.GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 496)
        Me.GroupBoxPowerplay.Text = "PowerPlay Box:"
        Me.lbl_MP_Spacing.Visible = False
        Me.lbl_V_Bottom.Visible = False
        Me.lbl_H_Adjust.Visible = False
        Me.lbl_V_TOP.Visible = False
        Me.lbl_H_Space.Visible = False
        Me.txtMultiPlay_H_Adjust.Visible = False
        Me.txtMulityPlay_V_Space.Visible = False
        Me.txtMulityPlay_H_Space.Visible = False
        Me.pnlArrorBox.Visible = False
    End Function
    ''' <summary>
    ''' TB must hold at least nine entries, indexes 0 through 8, or the loop throws on a missing
    ''' index.
    ''' </summary>
    Public Function DisableTextBoxesOnTabThree()
        Dim X As Integer
        For X = 0 To 8
            Me.TB(X).Enabled = False
        Next
    End Function
    ''' <summary>
    ''' Same range as DisableTextBoxesOnTabThree, so the two calls always toggle the same nine
    ''' boxes.
    ''' </summary>
    Public Function EnableTextBoxesOnTabThree()
        Dim X As Integer
        For X = 0 To 8
            Me.TB(X).Enabled = True
        Next
    End Function
    ''' <summary>
    ''' Save, Cancel and Defaults appear as a group while Edit is hidden, so the payoff area shows
    ''' either edit mode or view mode, never both.
    ''' </summary>
    Public Function MakeVisible_Save_Cancel_Defaults()
        Me.btnSavePayoffs.Visible = True
        Me.btnCancelPayoffs.Visible = True
        Me.btnDefaults.Visible = True
        Me.btnEditPayoffs.Visible = False
    End Function
    ''' <summary>
    ''' Exact inverse of MakeVisible_Save_Cancel_Defaults.
    ''' </summary>
    Public Function Hide_Save_Cancel_Defaults()
        Me.btnSavePayoffs.Visible = False
        Me.btnCancelPayoffs.Visible = False
        Me.btnDefaults.Visible = False
        Me.btnEditPayoffs.Visible = True
    End Function
    ''' <summary>
    ''' CInt rounds a fractional Index to the nearest even integer, so 2.5 clears the error on
    ''' TB(2).
    ''' </summary>
    Public Function TurnOffErrorFlasherForTab3(ByVal Index)
        ErrorProvider2.SetError(TB(CInt(Index)), "")
    End Function
    ''' <summary>
    ''' Only "PB" and "MM" relabel the lottery tab. Any other gGAME value leaves the labels as they
    ''' were.
    ''' </summary>
    Public Function LoadGame()
        Select Case gGAME
            Case "PB"
                SwitchToPowerball()

            Case "MM"
                SwitchToMegaMillions()
        End Select
    End Function
    ''' <summary>
    ''' Label3 inserts GameInPlay into its text and Label4 shows gMoneyBall. Both are read at call
    ''' time, so they must be set before this runs.
    ''' </summary>
    Public Function SwitchToPowerball()
        Me.Label3.Text = "The numbers below should only be changed if the matrix of numbers changes in the " & _
        GameInPlay & " game.  That is to say, if they add more numbers to of balls due to adding more states."
        Me.lblMaxLotteryBalls.Text = "Enter the Maximum number of the first 5 lottery balls (Default = 55)"
        Me.lblMaxMoneyBall.Text = "Enter the Maximum number of Powerball numbers (Default = 42))"
        Me.lbl1AndMoneyBall.Text = "1 Ball + Powerball"
        Me.lbl2AndMoneyBall.Text = "2 Ball + Powerball"
        Me.lbl3AndMoneyBall.Text = "3 Ball + Powerball"
        Me.lbl4AndMoneyBall.Text = "4 Ball + Powerball"
        Me.lbl5AndMoneyBall.Text = "5 Ball + Powerball"
        Me.Label4.Text = gMoneyBall
    End Function
    ''' <summary>
    ''' Mirrors SwitchToPowerball with the Mega Millions defaults and ball name.
    ''' </summary>
    Public Function SwitchToMegaMillions()
        Me.Label3.Text = "The numbers below should only be changed if the matrix of numbers changes in the " & _
        GameInPlay & " game.  That is to say, if they add more numbers to of balls due to adding more states."
        Me.lblMaxLotteryBalls.Text = "Enter the Maximum number of the first 5 lottery balls (Default = 56)"
        Me.lblMaxMoneyBall.Text = "Enter the Maximum number of Mega Ball numbers (Default = 46)"
        Me.lbl1AndMoneyBall.Text = "1 Ball + Mega Ball"
        Me.lbl2AndMoneyBall.Text = "2 Ball + Mega Ball"
        Me.lbl3AndMoneyBall.Text = "3 Ball + Mega Ball"
        Me.lbl4AndMoneyBall.Text = "4 Ball + Mega Ball"
        Me.lbl5AndMoneyBall.Text = "5 Ball + Mega Ball"
        Me.Label4.Text = gMoneyBall
    End Function

    ''' <summary>
    ''' Widens the form to 624 x 505 and shows GroupBox4 to GroupBox6. The main column shifts from x
    ''' = 48 to x = 8 to make room. The button caption and text box use the first two characters of
    ''' gCurrentState, so "ABCD" gives "AB".
    ''' </summary>
    Public Function ShowSecretSettings()
        txtStateToAddToInI_FileForPrinterSettings.Visible = True
        btnInI.Visible = True


        Dim CurrentState As String = Strings.Left(gCurrentState, 2)
        Dim IniState As String = "--"
        btnInI.Text = "OverWrite the setting for """ & IniState & """ with the current settings for """ & CurrentState & """."
        txtStateToAddToInI_FileForPrinterSettings.Text = CurrentState

        Me.Size = New System.Drawing.Size(624, 505)
        Me.GroupBox4.Visible = True

        Me.GroupBox5.Visible = True


        Me.GroupBox6.Visible = True

        Me.lblStateForSettings.Location = New Point(8, 1)
        Me.GroupBoxAllBlocks.Location = New Point(8, 16)

        Me.lblDeleteNumberMessage.Location = New Point(8, 112)

        Me.GroupBox3.Location = New Point(8, 120)

        Me.GroupBoxMultiPlay.Location = New Point(8, 224)

        Me.GroupBox2.Location = New Point(8, 304)

        Me.GroupBoxPowerplay.Location = New Point(8, 352)

        Me.GroupBoxButtons.Location = New Point(8, 397)

    End Function
    ''' <summary>
    ''' Undoes ShowSecretSettings' size and positions. It puts the column back at x = 48 with the
    ''' same y values, including GroupBoxMultiPlay at 224 and GroupBoxPowerplay at 352, which match
    ''' HideMostControlsOnPrinterSettingsTab.
    ''' </summary>
    Public Function HideSecretSettings()
        Me.Size = New System.Drawing.Size(432, 488)
        Me.GroupBox4.Visible = False

        Me.GroupBox5.Visible = False


        Me.GroupBox6.Visible = False

        Me.lblStateForSettings.Location = New Point(48, 1)
        Me.GroupBoxAllBlocks.Location = New Point(48, 16)

        Me.lblDeleteNumberMessage.Location = New Point(48, 112)

        Me.GroupBox3.Location = New Point(48, 120)

        Me.GroupBoxMultiPlay.Location = New Point(48, 224)

        Me.GroupBox2.Location = New Point(48, 304)

        Me.GroupBoxPowerplay.Location = New Point(48, 352)


        Me.GroupBoxButtons.Location = New Point(48, 397)
    End Function

    ''' <summary>
    ''' Focus comes first so the whole-text selection is visible at once and the next keystroke
    ''' replaces the date.
    ''' </summary>
    Public Function SelectTextInStartingDateTextBox()
        Me.txtDateToSave.Focus()
        Me.txtDateToSave.SelectionStart = 0
        Me.txtDateToSave.SelectionLength = Len(Me.txtDateToSave.Text)
    End Function
    ''' <summary>
    ''' Checks four areas in fixed order: Print-tab buttons, the URL, the ball matrix and the
    ''' database load date. It returns True at the first area with pending edits, so only one
    ''' warning is shown per call. Each branch switches to the matching tab and points the user at
    ''' the control to act on.
    ''' </summary>
    Public Function NeedToSaveUnsavedChangesBecoreClosing() As Boolean
        Dim tPage As Control
        Dim tGroupBox As Control
        Dim sGroupBoxControl As Control

        Dim sControlName As String
        Dim bReturnValue As Boolean = False

        If Me.btnWB_Alignment.Text = "Save" _
        OrElse Me.btnWB_Spacing.Text = "Save" _
        OrElse Me.btnPrintMulityPlayAdjust.Text = "Save" _
        OrElse Me.btnPrintMulityPlaySpacing.Text = "Save" _
        OrElse Me.btnSectionSpace.Text = "Save" _
        OrElse Me.btnPrintPowerPlayAdjust.Text = "Save" _
        OrElse Me.btnWB_BlockSize.Text = "Save" _
        OrElse Me.btnMB_BlockSize.Text = "Save" _
        OrElse Me.btnMB_Alignment.Text = "Save" _
        OrElse Me.btnMB_Spacing.Text = "Save" _
        OrElse Me.btnWB_Initial_H_Offset.Text = "Save" _
        OrElse Me.btnWB_Initial_V_Offset.Text = "Save" _
        OrElse Me.btnWB_No_H_Rows.Text = "Save" _
        OrElse Me.btnWB_No_V_Columns.Text = "Save" _
        OrElse Me.btnMB_Initial_H_Offset.Text = "Save" _
        OrElse Me.btnMB_Initial_V_Offset.Text = "Save" _
        OrElse Me.btnMB_No_H_Rows.Text = "Save" _
        OrElse Me.btnMB_No_V_Columns.Text = "Save" _
        OrElse Me.btnRowDifference.Text = "Save" _
        OrElse Me.btntxtSlipNumbersAlign.Text = "Save" _
        OrElse Me.btnPrintPayoutChoices.Text = "Save" Then
            ' The tab is selected before flagging so the ErrorProvider2 icon is visible. Only
            ' buttons directly inside a group box on this tab are reached by the loop. The first
            ' one captioned "Save" gets the icon, and the method returns immediately.
            TabControl1.SelectedTab = TPagePrinterSettings
            For Each tGroupBox In TPagePrinterSettings.Controls
                For Each sGroupBoxControl In tGroupBox.Controls
                    If TypeOf sGroupBoxControl Is Button Then
                        sControlName = sGroupBoxControl.Name
                        If sGroupBoxControl.Text = "Save" Then
                            ErrorProvider2.SetError(sGroupBoxControl, "Save Changes!")
                            MsgBox("You have one or more unsaved changes for the Printer Settings", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
                            bReturnValue = True
                            Return bReturnValue
                        End If
                    End If
                Next
            Next

        End If

        ' The URL box is enabled only while its value is being edited, so an enabled box is the
        ' sign of unsaved changes.
        If Me.txtURL.Enabled = True Then
            Me.TabControl1.SelectedTab = Me.TabPage1
            Me.btnSaveURL.Focus()
            Me.btnSaveURL.BackColor = Color.Red
            MsgBox("You have unsaved changes for the Default Lottery URL" & vbCrLf & vbCrLf & _
            "You must click the (Save URL) Button,", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Return True
        End If

        ' Either matrix box counts. Focus and selection always go to the five-ball box, even when
        ' only the money-ball box is enabled.
        If Me.txtMaxi5LotteryNumbers.Enabled = True OrElse _
        Me.txtMaxPowerball.Enabled = True Then
            Me.TabControl1.SelectedTab = Me.TabLotterySettings
            Me.txtMaxi5LotteryNumbers.Focus()
            Me.txtMaxi5LotteryNumbers.SelectionStart = 0
            Me.txtMaxi5LotteryNumbers.SelectionLength = Len(Me.txtMaxi5LotteryNumbers.Text)
            MsgBox("You have unsaved changes for number of balls in the lottery Matrix." & vbCrLf & vbCrLf & _
            "You must click the (Save) or (Cancel) Button,", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")

            Return True
        End If

        ' UCase makes the test ignore case. Any caption other than "Edit", for example "Save", is
        ' treated as pending changes.
        If UCase(Me.btnEditDatabaseLoadDate.Text) <> "EDIT" Then
            Me.TabControl1.SelectedTab = Me.TabLotterySettings
            SelectTextInStartingDateTextBox()
            MsgBox("You have unsaved changes in the Database Loading Preferences." & vbCrLf & vbCrLf & _
            "You must click the (Save, Cancel, or Default) Button before you can close this window.,", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Return True
        End If

        ' Reached only when every check passed, so the result here is False.
        Return bReturnValue
    End Function
    ''' <summary>
    ''' Print-tab values are loaded into their text boxes before ChangeLayOutForEachState decides
    ''' which boxes are shown and where.
    ''' </summary>
    Public Function GetPrinterAlignment()
        Call LoadGlobalPrinterVariablesIntoTextBoxesOnPrintTab()

        Call ChangeLayOutForEachState()


    End Function
    ''' <summary>
    ''' The icon is read from the application's startup folder on every call. The Icon constructor
    ''' throws if the file is missing there.
    ''' </summary>
    Public Function SetErrorIconToFace()
        Dim myIcon As System.Drawing.Icon
        myIcon = New System.Drawing.Icon(Application.StartupPath & "\FACE01.ICO")
        ErrorProvider2.Icon = myIcon

    End Function
    ''' <summary>
    ''' Same loading as SetErrorIconToFace. Whichever of the two runs last decides the icon for
    ''' every error ErrorProvider2 shows afterwards.
    ''' </summary>
    Public Function SetErrorIconToArrow()
        Dim myIcon As System.Drawing.Icon
        myIcon = New System.Drawing.Icon(Application.StartupPath & "\ARW05RT.ICO")
        ErrorProvider2.Icon = myIcon
    End Function
End Class
