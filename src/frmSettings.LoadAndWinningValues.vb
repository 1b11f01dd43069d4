Option Strict Off
Option Explicit On
Partial Public Class frmSettings
	Inherits System.Windows.Forms.Form
	
	'This is the actual code that assigns the tooltip to the slected control
    Public Function ToolTip2Tips()
    ' The game's ball name is read once here and placed in the tips for the two maximum-number
    ' boxes and the Edit button, so those tips name the current game's extra ball.
    Dim MoneyBallName As String = gMoneyBall
    'This controls the length of time the tooltip form is showing..
    ToolTip2.InitialDelay = 100
    ' Delays are in milliseconds. ShowAlways lets a tip appear even when this form is not the
    ' active window.
    ToolTip2.ReshowDelay = 100
    ToolTip2.AutoPopDelay = 1005000
    ToolTip2.ShowAlways = True
    'Following are the tooltips for the various controls on this form
    Dim gToolTip2 As String = "UnCheck this to stop those little pop up help tips" & vbCrLf & vbCrLf & "For more information, click help"
    ToolTip2.SetToolTip(chkToolTip, gToolTip2)

    Dim gToolTip3 As String = "Use this to change the maximum number of balls for the first 5 of the lottery drawing." & vbCrLf & "NOTE: this should not be changed unless the matrix is changed by " & MoneyBallName & "." & vbCrLf & vbCrLf & "For more information, click help"
    ToolTip2.SetToolTip(txtMaxi5LotteryNumbers, gToolTip3)

    Dim gToolTip4 As String = "Use this to change the maximum number of balls for the " & MoneyBallName & " lottery drawing." & vbCrLf & "NOTE: this should not be changed unless the matrix is changed by " & MoneyBallName & "." & vbCrLf & vbCrLf & "For more information, click help"
    ToolTip2.SetToolTip(txtMaxPowerball, gToolTip4)

    Dim gToolTip6 As String = "To edit the boxes above you must first click this button." & vbCrLf & "NOTE: this should not be changed unless the matrix is changed by " & MoneyBallName & "." & vbCrLf & vbCrLf & "For more information, click help"
    ToolTip2.SetToolTip(btnEdit, gToolTip6)

    Dim gToolTip7 As String = "Clicking this button will cancel and undo any changes you have made." & vbCrLf & "NOTE: If unsure what to do, click this button to undo all." & vbCrLf & vbCrLf & "For more information, click help"
    ToolTip2.SetToolTip(btnCancelSettings, gToolTip7)

    Dim gToolTip8 As String = "Clicking this button will will save ALL changes you have made." & vbCrLf & "NOTE: Changes CAN NOT be undone after clicking this SAVE button unless you re-Edit the information." & vbCrLf & vbCrLf & "For more information, click help"
    ToolTip2.SetToolTip(btnSave, gToolTip8)

End Function
	
	
	''' <summary>
	''' WhoCalling picks the mode. "FormLoad" only reads the saved preference into this form's check
	''' box and tooltip. "TickBox" applies the user's choice to this form and the main form, then
	''' saves it.
	''' </summary>
	Public Function ToggleToolTips(ByVal WhoCalling As Object)
		
		Select Case WhoCalling
			
			Case "FormLoad"
				' Any stored value other than "Yes", including a missing setting that GetSetting
				' returns as empty, turns the tips off. The main form's tooltip is not touched in
				' this branch.
				If GetSetting("The Lottery Picker", "Preferences", "ToolTip") = "Yes" Then
					' Setting Checked in code does not raise the check box's Click event, so
					' loading here does not re-enter the "TickBox" branch or save the setting
					' again.
					chkToolTip.Checked = True
					ToolTip2.Active = True
				Else
					chkToolTip.Checked = False
					ToolTip2.Active = False
				End If
				
			Case "TickBox" ' meaning they just changed it and checked it
				' Both tooltips are kept in step and the choice is written as "Yes" or "No", which
				' is what the "FormLoad" branch compares against.
				If chkToolTip.Checked = True Then
					ToolTip2.Active = True
					FormMain.ToolTip1.Active = True
					SaveSetting("The Lottery Picker", "Preferences", "ToolTip", "Yes")
				Else
					SaveSetting("The Lottery Picker", "Preferences", "ToolTip", "No")
					ToolTip2.Active = False
					FormMain.ToolTip1.Active = False
				End If
		End Select
		
	End Function
	
	
	''' <summary>
	''' BoxNumber 1 targets the white-ball maximum box and 2 targets the extra-ball box. The message
	''' is shown as a dialog and also left as an error icon on that box, and the view is switched to
	''' the lottery settings tab so the marked box is visible.
	''' </summary>
	Public Function RejectDataEnteredForLotteryNumbers(ByVal BoxNumber, ByVal ErrorMessage, ByVal ErrorTitle)
		Dim tempTextBoxName As System.Windows.Forms.TextBox
		If BoxNumber = 1 Then
			tempTextBoxName = txtMaxi5LotteryNumbers
		ElseIf BoxNumber = 2 Then
			tempTextBoxName = txtMaxPowerball
		End If
		
		Dim tempLength As Integer
		tempLength = Len(tempTextBoxName.Text)
		
		MsgBox(ErrorMessage, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, ErrorTitle)
		ErrorProvider2.SetError(tempTextBoxName, CStr(ErrorMessage))
		
		TabControl1.SelectedTab = TabLotterySettings
		TabControl1.TabPages(2).Refresh()
		
	End Function
	
	''' <summary>
	''' "CheckBox" applies the choice to the main form at once and saves "True" or "False".
	''' "FormLoad" only sets the check box from the saved value and does not change the main form's
	''' TopMost.
	''' </summary>
	Public Function SetFrmMainTopMost(ByVal WhoCalling As Object)
		Select Case WhoCalling
			
			Case "CheckBox"
				If chkKeepOnTop.Checked = True Then
					SaveSetting("The Lottery Picker", "Program Settings", "MainFormOnTop", "True")
					FormMain.TopMost = True
				Else
					SaveSetting("The Lottery Picker", "Program Settings", "MainFormOnTop", "False")
					FormMain.TopMost = False
				End If
				
			Case "FormLoad"
				If GetSetting("The Lottery Picker", "Program Settings", "MainFormOnTop") = "True" Then
					chkKeepOnTop.Checked = True
				Else
					chkKeepOnTop.Checked = False
				End If
				
		End Select
		
	End Function
	
	''' <summary>
	''' Fills the nine payout boxes from the globals for the current game. Index 0 is the extra ball
	''' alone, 1 and 2 are one or two numbers plus the ball, and 3 to 8 alternate plain and
	''' plus-ball prizes for three, four and five numbers. Any other game code leaves the boxes
	''' empty.
	''' </summary>
	Public Function LoadWinningValuesFromGlobalVariablesIntoTextBoxesForTabThree()
		
		Select Case gGAME
			Case "PB"
				TB(0).Text = PowerballPayment
				TB(1).Text = OneAndPowerballPayment
				TB(2).Text = TwoAndPowerballPayment
				TB(3).Text = ThreePayment
				TB(4).Text = ThreeAndPowerballPayment
				TB(5).Text = FourPayment
				TB(6).Text = FourAndPowerballPayment
				TB(7).Text = FivePayment
				TB(8).Text = FiveAndPowerballPayment
				
			Case "MM"
				TB(0).Text = MegaBallPayment
				TB(1).Text = OneAndMegaBallPayment
				TB(2).Text = TwoAndMegaBallPayment
				TB(3).Text = ThreePaymentMM
				TB(4).Text = ThreeAndMegaBallPayment
				TB(5).Text = FourPaymentMM
				TB(6).Text = FourAndMegaBallPayment
				TB(7).Text = FivePaymentMM
				TB(8).Text = FiveAndMegaBallPayment
		End Select
		
	End Function
	
	''' <summary>
	''' Does the reverse of the loading method with the same index mapping: box text goes into the
	''' game's globals, and then each value is stored as a per-user setting.
	''' </summary>
	Public Function SaveNewWinningDefaultsToRegistryAndGlobalVariablesForTabThree()
		
		Select Case gGAME
			Case "PB"
				PowerballPayment = TB(0).Text
				OneAndPowerballPayment = TB(1).Text
				TwoAndPowerballPayment = TB(2).Text
				ThreePayment = TB(3).Text
				ThreeAndPowerballPayment = TB(4).Text
				FourPayment = TB(5).Text
				FourAndPowerballPayment = TB(6).Text
				FivePayment = TB(7).Text
				FiveAndPowerballPayment = TB(8).Text
				
				SaveSetting("The Lottery Picker", "Program Settings", "PowerballPayment", PowerballPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "OneAndPowerballPayment", OneAndPowerballPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "TwoAndPowerballPayment", TwoAndPowerballPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "ThreePayment", ThreePayment)
				SaveSetting("The Lottery Picker", "Program Settings", "ThreeAndPowerballPayment", ThreeAndPowerballPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "FourPayment", FourPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "FourAndPowerballPayment", FourAndPowerballPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "FivePayment", FivePayment)
				SaveSetting("The Lottery Picker", "Program Settings", "FiveAndPowerballPayment", FiveAndPowerballPayment)
				
			Case "MM"
				MegaBallPayment = TB(0).Text
				OneAndMegaBallPayment = TB(1).Text
				TwoAndMegaBallPayment = TB(2).Text
				ThreePaymentMM = TB(3).Text
				ThreeAndMegaBallPayment = TB(4).Text
				FourPaymentMM = TB(5).Text
				FourAndMegaBallPayment = TB(6).Text
				FivePaymentMM = TB(7).Text
				FiveAndMegaBallPayment = TB(8).Text
				
				' The Mega Ball values are written under the Mega Millions key names that
				' SetGlobalVariablesForDefaultMoneyPaymentsForLottery reads back.
				SaveSetting("The Lottery Picker", "Program Settings", "MegaBallPayment", MegaBallPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "OneAndMegaBallPayment", OneAndMegaBallPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "TwoAndMegaBallPayment", TwoAndMegaBallPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "ThreePaymentMM", ThreePaymentMM)
				SaveSetting("The Lottery Picker", "Program Settings", "ThreeAndMegaBallPayment", ThreeAndMegaBallPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "FourPaymentMM", FourPaymentMM)
				SaveSetting("The Lottery Picker", "Program Settings", "FourAndMegaBallPayment", FourAndMegaBallPayment)
				SaveSetting("The Lottery Picker", "Program Settings", "FivePaymentMM", FivePaymentMM)
				SaveSetting("The Lottery Picker", "Program Settings", "FiveAndMegaBallPayment", FiveAndMegaBallPayment)
				
		End Select
		
	End Function
	
	
	''' <summary>
	''' An empty value from the INI lookup for this game selects full database loading. Any other
	''' value selects partial loading and is shown as the start date.
	''' </summary>
	Public Function SetDataBaseLoadingPreferences()
		Dim DataBasePreference As String
		
		DataBasePreference = INIRead(Printer_INI_File, "StartingDateToLoadDatabaseFrom", gGAME)
		
		If DataBasePreference = "" Then
			optLoadFullDatabase.Checked = True
		Else
			optLoadPartialDatabase.Checked = True
			txtDateToSave.Text = DataBasePreference
		End If
		
	End Function
	
	
	''' <summary>
	''' The label is sized to nearly fill the group box (10 pixels shorter and 1 narrower) so it
	''' covers the loading options while visible, and Timer2 is started at the same moment it is
	''' shown.
	''' </summary>
	Public Function ShowYellowLoadingDatabaseLable(ByVal Message)
		
		lblLoadingDayabaseMessage.Text = Message
		lblLoadingDayabaseMessage.Height = grpboxLoadDataBaseSettings.Height - 10
		lblLoadingDayabaseMessage.Width = grpboxLoadDataBaseSettings.Width - 1
		lblLoadingDayabaseMessage.Visible = True
		Timer2.Enabled = True
		
        End Function
	
	''' <summary>
	''' Builds the nine payout boxes in code, then fills every tab from saved settings and globals.
	''' It picks the starting tab and shows the form only after all of this is done.
	''' </summary>
	Private Sub Settings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Raised for the whole load sequence below and lowered just before the form is shown.
		SettingsFormLoading = True
		
		Dim i As Integer
		Dim TBTopEntryBox As Double = 168
		Dim TBTopEntryVertical As Double = 272
		Dim CalculatedTopEntryVertical As Double
		' Each box sits 24 pixels above the previous one. TB(0) is at y=272 and TB(8) at
		' 272-8*24=80, so the five-plus-ball prize is at the top and 20-pixel-high boxes leave a
		' 4-pixel gap.
		For i = 0 To 8
			CalculatedTopEntryVertical = TBTopEntryVertical - (i * 24)
			TB(i) = New System.Windows.Forms.TextBox
			TB(i).AutoSize = False
			TB(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
			' The boxes start disabled and are limited to 10 characters. TabIndex follows the
			' array index, so Tab moves upward through the column.
			TB(i).Enabled = False
			TB(i).Location = New System.Drawing.Point(TBTopEntryBox, CalculatedTopEntryVertical)
			TB(i).MaxLength = 10
			TB(i).Multiline = False
			TB(i).Name = "txtEnter"
			TB(i).Size = New System.Drawing.Size(64, 20)
			TB(i).TabIndex = i
			TB(i).Text = ""
			TPagePayoffs.Controls.Add(TB(i))
			' The error icon is pulled 10 pixels inward at the top right so it stays on the tab
			' page next to the narrow box.
			ErrorProvider2.SetIconAlignment(TB(i), ErrorIconAlignment.TopRight)
			ErrorProvider2.SetIconPadding(TB(i), -10)
			' All nine boxes share three handlers. The shared TextChanged handler finds which box
			' fired by its position in the array.
			AddHandler TB(i).Click, AddressOf TextBoxArray_Click
			AddHandler TB(i).TextChanged, AddressOf TextBoxArray_TextChanged
			AddHandler TB(i).GotFocus, AddressOf TextBoxArray_GotFocus
		Next 
		
		ToolTip2Tips()
        SetFrmMainTopMost("FormLoad")
		
		LoadGame()
		
		' Must follow the loop above, since it writes into the TB boxes that the loop just
		' created.
		LoadWinningValuesFromGlobalVariablesIntoTextBoxesForTabThree()
		
		' Runs after ToolTip2Tips so that the texts are already assigned when the saved on/off
		' state is applied.
		ToggleToolTips("FormLoad")
      
        SetTextBoxesHighestNumbersFromGlobalVariables()
		
		'This part loads the auto Browser Check Box to whatever was saved in the regsistry
		If AutoLaunchBrowser = True Then
			ChkAutolaunch.Checked = True
		Else
			ChkAutolaunch.Checked = False
		End If
		
		' Each check box simply mirrors its global flag. Because these handlers are not Click
		' handlers, setting Checked here saves nothing.
		If gAutoCheckForUpdates = True Then
			chkUpdates.Checked = True
		Else
			chkUpdates.Checked = False
		End If
		
		If gAutoGetPBDrawings = True Then
			chkPBNewDrawingsUpdate.Checked = True
		Else
			chkPBNewDrawingsUpdate.Checked = False
		End If
		
		If gAutoGetMMDrawings = True Then
			chkMMNewDrawingsUpdate.Checked = True
		Else
			chkMMNewDrawingsUpdate.Checked = False
		End If
		
		' The URL box shows the default address for the current game. Other game codes leave it as
		' designed.
		Select Case gGAME
			Case "PB"
				txtURL.Text = DefaultURL
			Case "MM"
				txtURL.Text = DefaultURLMM
		End Select
		
		cboSoundForMatch.Text = MatchingFormDefaultSound
		
		'This lets the program see what state was last selected for checks
		GetStateFromRegistry()
		
		'This lets the program figure out the alignment of pages on a selected printer
		GetPrinterAlignment()
		
        DisplayStateToUser(gCurrentState)
		
		' An empty download address leaves the check box in its designer state rather than
		' clearing it.
		If gDefaultAutoNumberDownloadURL <> "" Then chkUsePowerfallURLToGetDrawings.Checked = True
		
		If SecretSettingWindowOpen = True Then
			Dim SelectedState As String
			Dim CurrentState As String
			
			' Only the first two characters of the current state are used, and the target is
			' always "--". For example, a state beginning "TX" gives the button text: OverWrite
			' the setting for "--" with the current settings for "TX".
			SelectedState = Microsoft.VisualBasic.Left(gCurrentState, 2)
			CurrentState = "--"
			
			Me.btnInI.Text = "OverWrite the setting for " & Chr(34) & CurrentState & Chr(34) & " with the current settings for " & Chr(34) & SelectedState & Chr(34) & "."
			
			txtStateToAddToInI_FileForPrinterSettings.Text = SelectedState
			
		End If
		
		'This part shows the PrinterSetting tab if you just clicked the Print button or
		If CallingFormIsPrintForm = True Then
			'This loads the Printer Settings whn you come in from the Checks Form
			If SecretSettingWindowOpen = True Then ShowSecretSettings()
			TabControl1.SelectedTab = TPagePrinterSettings
		Else
			TabControl1.SelectedTab = TabPage1
		End If
		
		' Runs last among the fill steps so the database option buttons reflect the current game's
		' INI entry.
		SetDataBaseLoadingPreferences()
		
		SettingsFormLoading = False
		Me.Show()
		
    End Sub
    ''' <summary>
    ''' Shows the message box first, then puts the caret in the offending payout box with all its
    ''' text selected so retyping replaces it, and finally leaves the error icon with its own
    ''' shorter message.
    ''' </summary>
    Public Function ShowErrorAndReset(ByVal Index, ByVal ErrorProviderMessage, ByVal MessageBoxMessage)
        
        MsgBox(MessageBoxMessage, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
        
        TB(Index).Focus()
        TB(Index).SelectionStart = 0
        If TB(Index).Text <> "" Then
            TB(Index).SelectionLength = Len(TB(Index).Text)
        End If
        
        ErrorProvider2.SetError(TB(Index), CStr(ErrorProviderMessage))
        
    End Function
	
	''' <summary>
	''' Selects all text on click so a new value overwrites the old one. The members of sender are
	''' resolved late-bound, which works because Option Strict is Off.
	''' </summary>
	Private Sub TextBoxArray_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If sender.Text <> "" Then
			sender.SelectionStart = 0
			sender.SelectionLength = Len(sender.Text)
		End If
	End Sub

    Private Sub TextBoxArray_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Index As Integer

        ' The handler is attached only to TB boxes, so IndexOf returns that box's 0-8 position,
        ' which the error-clearing routine uses to find the box.
        Index = Array.IndexOf(TB, sender)

        TurnOffErrorFlasherForTab3(Index)

    End Sub


    ''' <summary>
    ''' Same select-all as the click handler, but for keyboard focus such as tabbing into the box.
    ''' </summary>
    Private Sub TextBoxArray_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.Text <> "" Then
            sender.SelectionStart = 0
            sender.SelectionLength = Len(sender.Text)
        End If
    End Sub
    
    Private Sub chkToolTip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkToolTip.Click
        ToggleToolTips("TickBox")
	End Sub
	
	''' <summary>
	''' Unlocks the two maximum-number boxes and swaps Edit for Cancel. The first box is focused
	''' with its text selected so the user can type over it.
	''' </summary>
	Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		
		txtMaxi5LotteryNumbers.Enabled = True
		txtMaxPowerball.Enabled = True
		
		btnCancelSettings.Visible = True
		btnEdit.Visible = False
		
		txtMaxi5LotteryNumbers.Focus()
		txtMaxi5LotteryNumbers.SelectionStart = 0
		txtMaxi5LotteryNumbers.SelectionLength = Len(txtMaxi5LotteryNumbers.Text)
		
	End Sub
	
	''' <summary>
	''' Undoes an edit of the two maximum-number boxes: the stored maximums are shown again and the
	''' boxes return to the locked state that a successful Save leaves.
	''' </summary>
	Private Sub btnCancelSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelSettings.Click
		
		SetTextBoxesHighestNumbersFromGlobalVariables()
		ColorTextBoxesWhite()
		ErrorProvider2.SetError(txtMaxi5LotteryNumbers, "")
		ErrorProvider2.SetError(txtMaxPowerball, "")
		btnSave.Visible = False
		btnCancelSettings.Visible = False
		
		btnEdit.Visible = True
		txtMaxi5LotteryNumbers.Enabled = False
		txtMaxPowerball.Enabled = False
		
	End Sub
	
	''' <summary>
	''' Reads both boxes, validates the white-ball box first and the extra-ball box only if that
	''' passes, then asks once before storing. A failed check exits with nothing saved and the error
	''' already shown by the check.
	''' </summary>
	Private Sub btnSave_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
		
		Dim BallResponce As Integer
		Dim tempPowerball As String
		Dim temp5Balls As String
		
		tempPowerball = txtMaxPowerball.Text
		temp5Balls = txtMaxi5LotteryNumbers.Text
		
		' Calling the check functions also shows the Save button and sets or clears error icons as
		' a side effect.
		If CheckNewWhiteBallsNumbers = True Then
			If CheckNewMoneyBallNumbers = False Then Exit Sub
			
			' SystemModal keeps this last confirmation above all other windows until it is
			' answered.
			BallResponce = MsgBox("Are you sure you want to change the Maximun number of Lottery Balls?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.SystemModal, "Last chance to change your mind")
			
			Select Case gGAME
				Case "PB"
					Select Case BallResponce
						Case MsgBoxResult.Yes
							SaveSetting("The Lottery Picker", "Program Settings", "Max5 Lottery Numbers", temp5Balls)
							SaveSetting("The Lottery Picker", "Program Settings", "Max Powerball numbers", tempPowerball)
							' Both texts already passed the digits-only and minimum checks, so
							' CInt receives a digit string here.
							HighestPossibleLotteryNumber = CInt(temp5Balls)
							HighestPossiblePowerBallNumber = CInt(tempPowerball)
							
							' On success the form returns to its locked state: error icons are
							' cleared, Save and Cancel are hidden, Edit is shown again and both
							' boxes are disabled.
							ColorTextBoxesWhite()
							ErrorProvider2.SetError(txtMaxi5LotteryNumbers, "")
							ErrorProvider2.SetError(txtMaxPowerball, "")
							MsgBox("New Values Saved!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "New Values Saved")
							btnSave.Visible = False
							btnCancelSettings.Visible = False
							
							btnEdit.Visible = True
							txtMaxi5LotteryNumbers.Enabled = False
							txtMaxPowerball.Enabled = False
							
						Case MsgBoxResult.No
							' Answering No runs the Cancel handler to undo the edits instead of
							' saving.
							btnCancelSettings_Click(sender, eventArgs)
							Exit Sub
							
					End Select
				Case "MM"
					Select Case BallResponce
						Case MsgBoxResult.Yes
							' Mega Ball maximums use their own key names, unlike the payouts. Both
							' games still load into the same two globals.
							SaveSetting("The Lottery Picker", "Program Settings", "Max5 Lottery NumbersMM", temp5Balls)
							SaveSetting("The Lottery Picker", "Program Settings", "Max MegaBall numbers", tempPowerball)
							HighestPossibleLotteryNumber = CInt(temp5Balls)
							HighestPossiblePowerBallNumber = CInt(tempPowerball)
							
							ColorTextBoxesWhite()
							ErrorProvider2.SetError(txtMaxi5LotteryNumbers, "")
							ErrorProvider2.SetError(txtMaxPowerball, "")
							MsgBox("New Values Saved!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "New Values Saved")
							btnSave.Visible = False
							btnCancelSettings.Visible = False
							
							btnEdit.Visible = True
							txtMaxi5LotteryNumbers.Enabled = False
							txtMaxPowerball.Enabled = False
							
							
						Case MsgBoxResult.No
							btnCancelSettings_Click(sender, eventArgs)
							Exit Sub
							
					End Select
			End Select
		End If
		
	End Sub
	
	
	''' <summary>
	''' Valid means a non-empty string of the digits 0-9 only, with a value of at least 40. Any
	''' failure is reported through RejectDataEnteredForLotteryNumbers and returns False. For
	''' example, "45" passes, "4a" fails at the second character, and "39" fails as too low.
	''' </summary>
	Function CheckNewWhiteBallsNumbers() As Boolean

        Dim BoxNumber As Integer
		Dim ErrorMessage As String
		Dim ErrorTitle As String
		
		Dim OneCharacter As String
		
		Dim LengthOfString As Integer
		Dim PositionInString As Integer
		
		ErrorProvider2.SetError(txtMaxi5LotteryNumbers, "")
		
		BoxNumber = 1
		ErrorMessage = "ERROR! Only Numbers 0 - 9 accepted"
		ErrorTitle = "The Lottery Picker 2007 ERROR!"
		
		LengthOfString = Len(txtMaxi5LotteryNumbers.Text)
		
		If TextBoxIsEmpty(txtMaxi5LotteryNumbers.Text) = True Then
			RejectDataEnteredForLotteryNumbers(BoxNumber, ErrorMessage, ErrorTitle)
			CheckNewWhiteBallsNumbers = False
			Exit Function
		End If
		
		' Characters are checked one at a time with 1-based Mid, so signs, spaces and decimal
		' points are all rejected before CInt is reached.
		For PositionInString = 1 To LengthOfString
			OneCharacter = Mid(txtMaxi5LotteryNumbers.Text, PositionInString, 1)
			Select Case OneCharacter
				Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
				Case Else
					RejectDataEnteredForLotteryNumbers(BoxNumber, ErrorMessage, ErrorTitle)
					CheckNewWhiteBallsNumbers = False
					Exit Function
			End Select
		Next 
		
		If CInt(txtMaxi5LotteryNumbers.Text) < 40 Then
			ErrorMessage = "Number entered is to low.."
			RejectDataEnteredForLotteryNumbers(BoxNumber, ErrorMessage, ErrorTitle)
			CheckNewWhiteBallsNumbers = False
			Exit Function
		End If

		ErrorProvider2.SetError(txtMaxi5LotteryNumbers, "")
		' Passing also shows Save, which the calling Save handler relies on for nothing further.
		btnSave.Visible = True

		CheckNewWhiteBallsNumbers = True
		
    End Function

	''' <summary>
	''' Works like the white-ball check on the extra-ball box, but the lowest accepted value is 35
	''' and emptiness is tested by comparing against an empty string. For example, "34" is rejected
	''' as too low and "35" passes.
	''' </summary>
	Function CheckNewMoneyBallNumbers() As Boolean
    
        Dim BoxNumber As Integer
		Dim ErrorMessage As String
		Dim ErrorTitle As String
		
		Dim OneCharacter As String
		
		Dim LengthOfString As Integer
		Dim PositionInString As Integer
		
		ErrorProvider2.SetError(txtMaxPowerball, "")
		
		BoxNumber = 2
		ErrorMessage = "ERROR! Only Numbers 0 - 9 accepted"
		ErrorTitle = "The Lottery Picker 2007 ERROR!"
		
		LengthOfString = Len(txtMaxPowerball.Text)
		
		If txtMaxPowerball.Text = "" Then
			RejectDataEnteredForLotteryNumbers(BoxNumber, ErrorMessage, ErrorTitle)
			CheckNewMoneyBallNumbers = False
			Exit Function
		End If
		
		For PositionInString = 1 To LengthOfString
			OneCharacter = Mid(txtMaxPowerball.Text, PositionInString, 1)
			Select Case OneCharacter
				Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
				Case Else
					RejectDataEnteredForLotteryNumbers(BoxNumber, ErrorMessage, ErrorTitle)
					CheckNewMoneyBallNumbers = False
					Exit Function
			End Select
		Next 
		
		If CInt(txtMaxPowerball.Text) < 35 Then
			ErrorMessage = "Number entered is to low.."
			RejectDataEnteredForLotteryNumbers(BoxNumber, ErrorMessage, ErrorTitle)
			CheckNewMoneyBallNumbers = False
			Exit Function
		End If
		
		ErrorProvider2.SetError(txtMaxPowerball, "")
		btnSave.Visible = True
		
		CheckNewMoneyBallNumbers = True
		
        End Function
	
	''' <summary>
	''' Reacts only while Edit has unlocked the box, so text set while the box is disabled does not
	''' show Save or recolor the boxes. A fresh edit clears the old error icon.
	''' </summary>
	Private Sub txtMaxi5LotteryNumbers_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxi5LotteryNumbers.TextChanged, txtMaxPowerball.TextChanged
		If txtMaxi5LotteryNumbers.Enabled = True Then
			ErrorProvider2.SetError(txtMaxi5LotteryNumbers, "")
			btnSave.Visible = True
			ColorTextBoxesRed()
		End If
	End Sub
	
End Class
