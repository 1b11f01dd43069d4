Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tests the buttons in a fixed order and returns the draw count of the first checked one, e.g.
    ''' RB15 gives 15; the return type is Object, and if none is checked it returns Nothing, which
    ''' becomes 0 when assigned to an Integer or passed through CInt.
    ''' </summary>
    Function WhichMultiPlayIsSelected()
        '********RADIO BUTTIONS WORK ON THIS METHOD OF PROGRAMING*************
        If RB1.Checked = True Then
            Return 1
        ElseIf RB2.Checked = True Then
            Return 2
        ElseIf RB3.Checked = True Then
            Return 3
        ElseIf RB4.Checked = True Then
            Return 4
        ElseIf RB5.Checked = True Then
            Return 5
        ElseIf RB6.Checked = True Then
            Return 6
        ElseIf RB7.Checked = True Then
            Return 7
        ElseIf RB8.Checked = True Then
            Return 8
        ElseIf RB9.Checked = True Then
            Return 9
        ElseIf RB10.Checked = True Then
            Return 10
        ElseIf RB12.Checked = True Then
            Return 12
        ElseIf RB15.Checked = True Then
            Return 15
        ElseIf RB16.Checked = True Then
            Return 16
        ElseIf RB20.Checked = True Then
            Return 20
        ElseIf RB24.Checked = True Then
            Return 24
        ElseIf RB26.Checked = True Then
            Return 26
        ElseIf RB52.Checked = True Then
            Return 52
        End If
    End Function
    ''' <summary>
    ''' Copies the main form's tool-tip Active flag onto this form's tool tip, so both forms show or
    ''' hide tips together.
    ''' </summary>
    Function ToggleToolTips()
        '#################
        'Turn Tool tips on or of on the forms
        '#################
        '
        'We are just reversing the tool tip action of
        'the form its self which is set to nothing at
        'load up
        If FormMain.ToolTip1.Active = True Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
    End Function
    ''' <summary>
    ''' Copies every non-empty entry of the main form's keeper list into the checked list, checked,
    ''' and counts them; the count sets both labels. For example, 7 sets give "7 Selected" and
    ''' Math.Ceiling(7 / 5) = 2 slips, while 0 sets give 0 slips.
    ''' </summary>
    Function TransferKeepers()
        'ADD KEEPERS TO PRINT FORM
        '##################################################################
        '##################################################################
        '-STAMPS ITSELF OUT IF NO WINNERS WERE FOUND-
        '##################################################################
        Dim intLoop As Integer
        Dim intCounter As Integer
        '##################################################################
        intCounter = 0
        '##################################################################
        For intLoop = 0 To FormMain.lstKeepers.Items.Count - 1
            ' Blank rows in the main list are skipped here, so they are never added or counted.
            If FormMain.lstKeepers.Items.Item(intLoop) = "" Then
                'Do Nothing
            Else
                ChkLstKeepers.Items.Add(FormMain.lstKeepers.Items.Item(intLoop), True)
                intCounter = intCounter + 1
            End If
        Next
        'Set Labels for number of sets and total number of putting ticket
        lblTotalSelected.Text = CStr(intCounter) & " Selected"
        lblPlaySlips.Text = CStr(Math.Ceiling(intCounter / RowsPerSlip()))
    End Function
    ''' <summary>
    ''' Puts the multi-draw panel back to a bare starting layout: all draw buttons hidden, the group
    ''' box reset to its default title and a height of 104, Advance Play hidden, PowerPlay moved to
    ''' a fixed spot and the status banner hidden. LoadGame calls it before switching games.
    ''' </summary>
    Function MakeAllRadioButtinsVisibleFalse()
        RB1.Visible = False
        RB2.Visible = False
        RB3.Visible = False
        RB4.Visible = False
        RB5.Visible = False
        RB6.Visible = False
        RB7.Visible = False
        RB8.Visible = False
        RB9.Visible = False
        RB10.Visible = False
        RB12.Visible = False
        RB15.Visible = False
        RB16.Visible = False
        RB20.Visible = False
        RB24.Visible = False
        RB26.Visible = False
        RB52.Visible = False
        GroupBox1.Text = "Multi Draw"
        ' Clear Powerplay
        chkAdvancePlay.Visible = False
        chkPowerPlay.Location = New Point(272, 250)
        GroupBox1.Height = 104
        lblMessageToUser.Visible = False
    End Function
    ''' <summary>
    ''' Decides whether the current Connecticut selection may be printed. More than one checked set
    ''' combined with more than one draw shows an error and returns False. Exactly one set with
    ''' several draws returns True and turns on booPlayAdvancedAction. Anything else returns True
    ''' with the flag off, including zero sets.
    ''' </summary>
    Function StateCalculations_Connecticut_HaveCorrectSelectionsToPrint() As Boolean
        Dim intCounter As Integer = 0
        Dim intLooper As Integer
        Dim intMultiDraw As Integer = 1
        Dim strMessage() As String
        'GET SELECTED IT FROM LIST BOX
        For Each intLooper In ChkLstKeepers.CheckedIndices
            If ChkLstKeepers.Items(intLooper) = "" Then
                'dont add
            Else
                intCounter = intCounter + 1
            End If
        Next
        intMultiDraw = CInt(WhichMultiPlayIsSelected)
        ' Example: 3 sets with RB5 selected gives 3 > 1 and 5 > 1, so the box appears and False is
        ' returned; 1 set with RB5 falls to the next branch.
        If intCounter > 1 And intMultiDraw > 1 Then
            'WE HAVE MORE THEN ONE NUMBERS SELCTED &
            'GOING FOR MULTIDRAW;
            ReDim strMessage(6)
            strMessage(0) = "You have "
            strMessage(1) = CStr(intCounter)
            strMessage(2) = " numbers selected to print." & ControlChars.NewLine
            strMessage(2) = strMessage(2) & ControlChars.NewLine
            strMessage(2) = strMessage(2) & "You may only select ONE number to print when selecing "
            strMessage(3) = Chr(34)
            strMessage(4) = "Multi-Draws"
            strMessage(5) = Chr(34)
            strMessage(6) = " above 1."
            MsgBox(strMessage(0) & strMessage(1) & strMessage(2) & strMessage(3) & strMessage(4) & strMessage(5) & strMessage(6), vbCritical, "The Lottery Picker 2007")
            'NO THEY DID NOT GET A COMBINATION
            'THAT WE CAN PRINT!!!
            Return False
        ElseIf intCounter = 1 And intMultiDraw > 1 Then
            'THIS IS THE DOOR OPEN FOR
            'Advanced Action!
            booPlayAdvancedAction = True
            Return True
        Else
            booPlayAdvancedAction = False
            Return True
        End If
    End Function
    ''' <summary>
    ''' Chooses the layout and state list from the shared game code gGAME, "PB" or "MM". Any other
    ''' value leaves the panel hidden and the state list untouched.
    ''' </summary>
    Function LoadGame()
        'HIDE ALL BUTTIONS ON A MULTI DRAW
        MakeAllRadioButtinsVisibleFalse()
        '_________________________________________________________
        'SET INFO ON FORM
        'WHAT GAME ARE WE PLAYING
        Select Case gGAME
            Case "PB"
                SwitchToPowerball()
            Case "MM"
                SwitchToMegaMillions()
            Case Else
        End Select
        '_________________________________________________________
    End Function
    ''' <summary>
    ''' Order matters here: the picture and state list are loaded first, and loading the list also
    ''' saves the current state and calls CallSetUpState, before the title and the notice text are
    ''' set.
    ''' </summary>
    Function SwitchToPowerball()
        'LOAD IN NEW PICTURES
        PictureBox1.Image = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(ProgramPath & "\PB.bmp")))
        LoadPowerballStatesOntoComboBox()
        Me.Text = "Print play slips (Powerball)"
        '#######################################
        'MAKE CLIENT AWARE OF CHANGES
        lblAskForPlaySlps.Text = "POWERBALL HAS RECENTLY CHANGED THE NUMBER MATRIX ON THE WHITE BALLS FROM (1-53) to (1-55)… " & _
                                 "Therefore, ALL POWERBALL STATES ARE BEING REPROGRAMMED FOR " & _
                                 "PRINTING THE PLAY-SLIPS.  If your State is not listed in the " & _
                                 "print window list of States, have it added today.  Simply mail us about 100 " & _
                                 "Play-Slips for testing purposes.  I will add your State at no charge to you.  " & _
                                 "Shipping for the Slips is less than a buck so why wait?  Apply NOW at " & _
                                 "http://slipstore.example/FreeCopy/  TO REMOVE THIS MESSAGE, JUST CLICK IT."
    End Function
    ''' <summary>
    ''' Mirrors SwitchToPowerball, using MM.bmp and the Mega Millions state list.
    ''' </summary>
    Function SwitchToMegaMillions()
        'LOAD IN NEW PICTURES
        PictureBox1.Image = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(ProgramPath & "\MM.bmp")))
        LoadMegaMillionsStatesOntoComboBox()
        Me.Text = "Print play slips (Mega Millions)"
        lblAskForPlaySlps.Text = "MEGA MILLIONS HAS RECENTLY CHANGED THE NUMBER MATRIX ON THE WHITE BALLS FROM (1-52) to (1-56) and MEGA BALL FROM (1-52) to (1-46) … " & _
                                 "Therefore, ALL MEGA MILLIONS STATES ARE BEING REPROGRAMMED FOR " & _
                                 "PRINTING THE PLAY-SLIPS.  If your State is not listed in the " & _
                                 "print window list of States, have it added today.  Simply mail us about 100 " & _
                                 "Play-Slips for testing purposes.  I will add your State at no charge to you.  " & _
                                 "Shipping for the Slips is less than a buck so why wait?  Apply NOW at " & _
                                 "http://slipstore.example/FreeCopy/  TO REMOVE THIS MESSAGE, JUST CLICK IT."
    End Function
    ''' <summary>
    ''' Stores the chosen state through VB's SaveSetting under the app name "The Lottery Picker" and
    ''' section "Preferences", with a separate key per game so each game remembers its own state.
    ''' The parameter is untyped and shadows the shared gCurrentState of the same name; any game
    ''' code other than PB or MM saves nothing.
    ''' </summary>
    Function ChangeStateInRegistry(ByVal gCurrentState)
        '_________________________________________________________
        'WHAT GAME ARE WE PLAYING
        Select Case gGAME
            Case "PB"
                SaveSetting("The Lottery Picker", "Preferences", "PB State To Print", gCurrentState)
            Case "MM"
                SaveSetting("The Lottery Picker", "Preferences", "MM State To Print", gCurrentState)
            Case Else
        End Select
        '_________________________________________________________
    End Function
    ''' <summary>
    ''' Clears and refills the list, shows the shared gCurrentState in the box, saves it for PB,
    ''' then runs the state setup. The list entries use the "XX = NAME" form, which is the exact
    ''' text SelectStateToPrint matches on.
    ''' </summary>
    Function LoadPowerballStatesOntoComboBox()
        'LOADING (PB) STATES IN NEW BOX
        cboStates.Items.Clear()
        ' BeginUpdate and EndUpdate hold back repainting while the items are added one by one.
        cboStates.BeginUpdate()
        cboStates.Items.Add("AZ = ARIZONA")
        cboStates.Items.Add("CO = COLORADO")
        cboStates.Items.Add("CT = CONNECTICUT")
        cboStates.Items.Add("DC = DISTRICT OF COLUMBIA")
        cboStates.Items.Add("DE = DELAWARE")
        cboStates.Items.Add("IA = IOWA")
        cboStates.Items.Add("ID = IDAHO")
        cboStates.Items.Add("IN = INDIANA")
        cboStates.Items.Add("KS = KANSAS")
        cboStates.Items.Add("KY = KENTUCKY")
        cboStates.Items.Add("LA = LOUISIANA")
        cboStates.Items.Add("ME = MAINE")
        cboStates.Items.Add("MN = MINNESOTA")
        cboStates.Items.Add("MO = MISSOURI")
        cboStates.Items.Add("NC = NORTH CAROLINA")
        cboStates.Items.Add("NE = NEBRASKA")
        cboStates.Items.Add("NH = NEW HAMPSHIRE")
        cboStates.Items.Add("NM = NEW MEXICO")
        cboStates.Items.Add("ND = NORTH DAKOTA")
        cboStates.Items.Add("OK = OKLAHOMA")
        cboStates.Items.Add("OR = OREGON")
        cboStates.Items.Add("PA = PENNSYLVANIA")
        cboStates.Items.Add("RI = RHODE ISLAND")
        cboStates.Items.Add("SC = SOUTH CAROLINA")
        cboStates.Items.Add("SD = SOUTH DAKOTA")
        cboStates.Items.Add("TN = TENNESSEE")
        cboStates.Items.Add("VT = VERMONT")
        cboStates.Items.Add("WI = WISCONSIN")
        cboStates.Items.Add("WV = WEST VIRGINIA")
        cboStates.EndUpdate()
        cboStates.Text = gCurrentState
        ChangeStateInRegistry(gCurrentState)
        ' The extra parentheses make VB pass a copy of gCurrentState, so a ByRef parameter in
        ' CallSetUpState cannot change the shared value.
        CallSetUpState((gCurrentState))
    End Function
    ''' <summary>
    ''' Same steps as the Powerball loader, but fills the Mega Millions state list.
    ''' </summary>
    Function LoadMegaMillionsStatesOntoComboBox()
        'LOADING (MM) STATES IN NEW BOX
        cboStates.Items.Clear()
        cboStates.BeginUpdate()
        cboStates.Items.Add("CA = CALIFORNIA")
        cboStates.Items.Add("GA = GEORGIA")
        cboStates.Items.Add("IL = ILLINOIS")
        cboStates.Items.Add("MA = MASSACHUSETTS")
        cboStates.Items.Add("MD = MARYLAND")
        cboStates.Items.Add("MI = MICHIGAN")
        cboStates.Items.Add("NJ = NEW JERSEY")
        cboStates.Items.Add("NY = NEW YORK")
        cboStates.Items.Add("OH = OHIO")
        cboStates.Items.Add("TX = TEXAS")
        cboStates.Items.Add("VA = VIRGINIA")
        cboStates.Items.Add("WA = WASHINGTON")
        cboStates.EndUpdate()
        cboStates.Text = gCurrentState
        ChangeStateInRegistry(gCurrentState)
        CallSetUpState((gCurrentState))
    End Function
    'Make (Numbers For Buttin * Numbers Selected) = Cost For Slips
    'NOTE:  THIS SUB IS CALLED AFTER THE STATE IS LOADED SO ASK THE 
    'STATE LOADING SUB FOR WHAT EACH BUTTIONS COSTS LIKE 
    Function WhatToCalculate()
        Dim WhatButtion As Integer
        Dim NumberOfOptionalPlays As Integer
        Dim booDoYouHaveSpecailChoice As Boolean
        Dim strCurrentState As String
        'Set local variables
        WhatButtion = 1
        booDoYouHaveSpecailChoice = False
        ' Uses the first two characters of the state entry, its code, e.g. "CT" from "CT =
        ' CONNECTICUT".
        strCurrentState = Strings.Left((gCurrentState), 2)
        WhatButtion = WhichMultiPlayIsSelected()
        ' Optional plays count only while the combo box is visible and Advance Play is checked; in
        ' every other case the multiplier is 1. The combo box is also enabled on this path. Its
        ' text can be edited, and an emptied box counts as no plays.
        If cboOptionalPlays.Visible = True And chkAdvancePlay.Checked = True Then
            cboOptionalPlays.Enabled = True
            NumberOfOptionalPlays = Val(cboOptionalPlays.Text)
        Else : NumberOfOptionalPlays = 1
        End If
        ' Select Case True runs the first case whose test is True, so Connecticut is routed to its
        ' own pricing, which ignores NumberOfOptionalPlays.
        Select Case True
            Case Strings.Left(gCurrentState, 2) = "CT"
                CalculateCost_ForConnecticut(WhatButtion)
            Case Else
                CalculateCost(WhatButtion, NumberOfOptionalPlays)
        End Select
    End Function
    'Calculate the cost Advance Action most of the states
    Function CalculateCost(ByVal WhatButtion As Integer, ByVal NumberOfOptionalPlays As Integer)
        Dim NumberOfKeepers As Integer
        Dim Amount As Double
        Dim I As Integer
        If PrintFormLoading = False Then
            'INITAILIZE VARIABLES
            NumberOfKeepers = 0
            'GET SELECTED IT FROM LIST BOX
            For Each I In ChkLstKeepers.CheckedIndices
                If ChkLstKeepers.Items(I) = "" Then
                    'dont add
                Else
                    NumberOfKeepers = NumberOfKeepers + 1
                End If
            Next
            'MAKE CALCULATIONS & TALLY TOTAL COST
            If chkPowerPlay.Checked = True Then
                Amount = (NumberOfKeepers * WhatButtion) * NumberOfOptionalPlays * 2
            Else : Amount = (NumberOfKeepers * WhatButtion) * NumberOfOptionalPlays
            End If
            lblAmount.Text = Format(Amount, "currency")
        Else
            'PASS ON UNTIL DONE LOADING
        End If
    End Function
    'Calculate the cost Advance Action most of the states
    Function CalculateCostMegaMillions()
        Dim NumberOfKeepers As Integer
        Dim Amount As Double
        Dim AddonCost As Object
        AddonCost = cboOptionalPlays.Text
        Dim intLooper As Integer
        Dim intOptionalPlay As Object
        intOptionalPlay = cboOptionalPlays.Text
        Dim intAddonCost As Integer
        'INITAILIZE VARIABLES
        NumberOfKeepers = 0
        'GET SELECTED IT FROM LIST BOX
        If cboOptionalPlays.Text = "" Then
        Else
            intAddonCost = CInt(cboOptionalPlays.Text)
        End If
        For Each intLooper In ChkLstKeepers.CheckedIndices
            If ChkLstKeepers.Items(intLooper) = "" Then
                'dont add
            Else
                NumberOfKeepers = NumberOfKeepers + 1
            End If
        Next
        'MAKE CALCULATIONS & TALLY TOTAL COST
        If chkAdvancePlay.Checked = True Then
            Amount = NumberOfKeepers * intAddonCost
        Else
            Amount = NumberOfKeepers
        End If
        If Amount = 0 Then
            lblAmount.Text = Format(Amount, "currency")
        Else
            lblAmount.Text = Format(Amount, "currency")
        End If
    End Function
    'Calculate the cost of for connecticut only
    Function CalculateCost_ForConnecticut(ByVal WhatButtion As Integer)
        Dim NumberOfKeepers As Integer
        Dim Amount As Double
        Dim I As Integer
        If PrintFormLoading = False Then
            'INITAILIZE VARIABLES
            NumberOfKeepers = 0
            'GET SELECTED IT FROM LIST BOX
            'MAKE SURE NUMBERS IN QUESTION ARE SELECTED
            'WE ONLY WANT TO SEE THE NUMBERS WE PLAY
            'BACK TO US.
            For Each I In ChkLstKeepers.CheckedIndices
                If ChkLstKeepers.Items(I) = "" Then
                    'dont add
                Else
                    NumberOfKeepers = NumberOfKeepers + 1
                End If
            Next
            'FORMATING SCRIPTS (RULES)
            'WHAT WE ARE TRIEING TO SOLVE
            'WIN CONNECTICUTS BUG TICKETS
            'IF WE HAVE MORE THEN ONE NUMBER SELECTED
            'THAN GIVE WARNING WE CAN NOT PRINT
            'MAKE CALCULATIONS & TALLY TOTAL COST
            If NumberOfKeepers < 1 Then
                lblMessageToUser.BackColor = Color.White
                lblMessageToUser.ForeColor = Color.Black
                lblMessageToUser.Text = "No Numbers Selected To Print!"
                lblMessageToUser.Visible = True
                ' DoEvents lets the banner repaint at once, before the price is worked out.
                Application.DoEvents()
            ElseIf NumberOfKeepers = 1 And WhatButtion > 1 Then
                lblMessageToUser.BackColor = Color.Yellow
                lblMessageToUser.ForeColor = Color.Black
                lblMessageToUser.Text = "Advanced Action On!"
                lblMessageToUser.Visible = True
                Application.DoEvents()
            ElseIf NumberOfKeepers >= 1 And WhatButtion = 1 Then
                lblMessageToUser.BackColor = Color.Black
                lblMessageToUser.ForeColor = Color.Yellow
                lblMessageToUser.Text = "Advanced Action OFF!"
                lblMessageToUser.Visible = True
                Application.DoEvents()
            ElseIf NumberOfKeepers > 1 And WhatButtion > 1 Then
                lblMessageToUser.BackColor = Color.Red
                lblMessageToUser.ForeColor = Color.White
                lblMessageToUser.Text = "Illegal Combination Selected!"
                lblMessageToUser.Visible = True
                Beep()
                Application.DoEvents()
            End If
            'CHECK TO SEE IF WE HAVE A POWERPLAY SELECTED
            'IF WE DO WE NEED TO DOUBLE OUR AMOUNT
            If chkPowerPlay.Checked = True Then
                NumberOfKeepers = NumberOfKeepers * 2
            End If
            ' Examples: 1 set on RB26 gives 26 - 1 = 25; with PowerPlay it gives 2 × 26 - 1 = 51;
            ' 0 sets give -1, which is raised to 0.
            If WhatButtion = 26 Then
                Amount = ((NumberOfKeepers * WhatButtion) - 1)
                If Amount < 0 Then
                    Amount = 0
                End If
            Else
                Amount = NumberOfKeepers * WhatButtion
            End If
            lblAmount.Text = Format(Amount, "currency")
        Else
            'PASS ON UNTIL DONE LOADING
        End If
    End Function
    ''' <summary>
    ''' Sends the slips to the print routine for the chosen state, matched on the full "XX = NAME"
    ''' text. For Powerball it uses the shared gCurrentState. For Mega Millions it reads the state
    ''' last saved in the settings store, so it follows what ChangeStateInRegistry wrote, not the
    ''' current variable. A state that is not listed prints nothing.
    ''' </summary>
    Function SelectStateToPrint()
        '_________________________________________________________
        'WHAT GAME ARE WE PLAYING
        Select Case gGAME
            Case "PB"
                Select Case gCurrentState
                    Case "AZ = ARIZONA"
                        PrintPowerball_AZ()
                    Case "CO = COLORADO"
                        PrintPowerball_CO()
                    Case "CT = CONNECTICUT"
                        PrintPowerball_CT()
                    Case "DC = DISTRICT OF COLUMBIA"
                        PrintPowerball_DC()
                    Case "DE = DELAWARE"
                        PrintPowerball_DE()
                    Case "IA = IOWA"
                        PrintPowerball_IA()
                    Case "ID = IDAHO"
                        PrintPowerball_ID()
                    Case "IN = INDIANA"
                        PrintPowerball_IN()
                    Case "KS = KANSAS"
                        PrintPowerball_KS()
                    Case "KY = KENTUCKY"
                        PrintPowerball_KY()
                    Case "LA = LOUISIANA"
                        PrintPowerball_LA()
                    Case "ME = MAINE"
                        PrintPowerball_ME()
                    Case "MN = MINNESOTA"
                        PrintPowerball_MN()
                    Case "MO = MISSOURI"
                        PrintPowerball_MO()
                    Case "MT = MONTANA"
                        PrintPowerball_MT()
                    Case "NC = NORTH CAROLINA"
                        PrintPowerball_NC()
                    Case "NE = NEBRASKA"
                        PrintPowerball_NE()
                    Case "NH = NEW HAMPSHIRE"
                        PrintPowerball_NH()
                    Case "NM = NEW MEXICO"
                        PrintPowerball_NM()
                    Case "ND = NORTH DAKOTA"
                        PrintPowerball_ND()
                    Case "OK = OKLAHOMA"
                        PrintPowerball_OK()
                    Case "OR = OREGON"
                        PrintPowerball_OR()
                    Case "PA = PENNSYLVANIA"
                        PrintPowerball_PA()
                    Case "RI = RHODE ISLAND"
                        PrintPowerball_RI()
                    Case "SC = SOUTH CAROLINA"
                        PrintPowerball_SC()
                    Case "SD = SOUTH DAKOTA"
                        PrintPowerball_SD()
                    Case "TN = TENNESSEE"
                        PrintPowerball_TN()
                    Case "VI = VIRGIN ISLANDS"
                        PrintPowerball_VI()
                    Case "VT = VERMONT"
                        PrintPowerball_VT()
                    Case "WI = WISCONSIN"
                        PrintPowerball_WI()
                    Case "WV = WEST VIRGINIA"
                        PrintPowerball_WV()
                    Case Else
                End Select
            Case "MM"
                Dim PrintMMState As String
                ' Reads back the key written by ChangeStateInRegistry for MM; if nothing has been
                ' saved, the default matches no case and nothing prints.
                PrintMMState = GetSetting("The Lottery Picker", "Preferences", "MM State To Print", "")
                Select Case PrintMMState
                    Case "CA = CALIFORNIA"
                        PrintMegaMillions_CA()
                    Case "GA = GEORGIA"
                        PrintMegaMillions_GA()
                    Case "IL = ILLINOIS"
                        PrintMegaMillions_IL()
                    Case "MA = MASSACHUSETTS"
                        PrintMegaMillions_MA()
                    Case "MD = MARYLAND"
                        PrintMegaMillions_MD()
                    Case "MI = MICHIGAN"
                        PrintMegaMillions_MI()
                    Case "NJ = NEW JERSEY"
                        PrintMegaMillions_NJ()
                    Case "NY = NEW YORK"
                        PrintMegaMillions_NY()
                    Case "OH = OHIO"
                        PrintMegaMillions_OH()
                    Case "TX = TEXAS"
                        PrintMegaMillions_TX()
                    Case "VA = VIRGINIA"
                        PrintMegaMillions_VA()
                    Case "WA = WASHINGTON"
                        PrintMegaMillions_WA()
                    Case Else
                End Select
            Case Else
        End Select
        '_________________________________________________________
    End Function
End Class
