Option Explicit On
''' <summary>
''' Keeper rows from the main form's lstKeepers are compared with the drawing table AllNumbers. In
''' each row of that table, columns 0 to 4 hold the drawn main numbers, column 5 the bonus ball,
''' column 6 the multiplier and column 7 the drawing date as text. The index of cboDateToCheck is
''' used directly as a row index into AllNumbers, so the combo and the table must list the drawings
''' in the same order.
''' </summary>
Public Class frmMatchingNumbers
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The main form that opened this window. Load reads its tooltip state, the comparisons read
    ''' its keeper list, and ChangeFileName and the close handlers write back to its controls, so it
    ''' must be set before Load runs.
    ''' </summary>
    Dim FormMain As frmMain
    Dim WinningLineToFlash As Integer


    ''' <summary>
    ''' The caller is stored before InitializeComponent, so every handler, Load included, can
    ''' already reach the main form.
    ''' </summary>
    Sub New(ByVal PassedFormName As frmMain)
        FormMain = PassedFormName
        InitializeComponent()
    End Sub
    Dim rtb3Array() As String
    ''' <summary>
    ''' Step counter for the ball reveal. cboDateToCheck_Changed sets it to 1. Each FlashBallN hides
    ''' ball N and advances the counter, and Timer1_Tick shows the previous ball and calls the next
    ''' step until the counter reaches 7.
    ''' </summary>
    Dim FlashBall As Integer

    ''' <summary>
    ''' Chooses the game-specific setup from gGAME. Any value other than "PB" or "MM" leaves the
    ''' multiplier controls as the designer set them.
    ''' </summary>
    Function LoadGame()

        'Find out the name of the 
        'GAME currently loaded
        'and jump to that subroutine
        '===============================
        Select Case gGAME

            Case "PB" : SwitchToPowerball()
            Case "MM" : SwitchToMegaMillions()

        End Select

    End Function
    ''' <summary>
    ''' For Powerball, the multiplier caption, value, checkbox and ON/OFF badge are always shown,
    ''' and the badge is then synced with the checkbox.
    ''' </summary>
    Function SwitchToPowerball()

        '=========================
        'LOAD UP THE PowerBall Game
        '=========================
        lblPPLabel.Text = "PowerPlay"
        lblPPLabel.Visible = True
        lblPowerPlay.Visible = True
        chkPowerPlay.Visible = True
        lblPP.Visible = True
        ' Nothing else stores the badge text, so it is refreshed from chkPowerPlay whenever the
        ' game is loaded.
        ShowYellowPowerPlayLabel()

    End Function
    ''' <summary>
    ''' For Mega Millions, the four multiplier controls are shown under the Megaplier caption only
    ''' when the first two letters of gCurrentState are "TX" in any case. For example "tx" matches,
    ''' but "Texas" gives "TE" and hides all four controls.
    ''' </summary>
    Function SwitchToMegaMillions()
        '=========================
        'LOAD UP THE MegaMillions Game
        '=========================

        If UCase(Microsoft.VisualBasic.Left(gCurrentState, 2)) = "TX" Then
            lblPPLabel.Text = "Megaplier"
            lblPPLabel.Visible = True
            lblPowerPlay.Visible = True
            chkPowerPlay.Visible = True
            lblPP.Visible = True
        Else
            lblPPLabel.Visible = False
            lblPowerPlay.Visible = False
            chkPowerPlay.Visible = False
            lblPP.Visible = False
        End If


    End Function
    ''' <summary>
    ''' Load sets up the game controls, mirrors the main form's tooltip switch and fills the
    ''' keeper-file list. For the bundled test files it jumps to the drawing they were built for,
    ''' then installs the tooltips and parks the caret at the top of the output.
    ''' </summary>
    Private Sub frmMatchingNumbers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'LOAD UP THE GAME FROM VARIABLE gGAME, IE. PowerBall or MegaMillions, etc....
        LoadGame()

        ' Tooltips in this window follow whatever the main form currently has, so turning them off
        ' there also keeps them off here.
        If FormMain.ToolTip1.Active = True Then
            ToolTip1.Active = True             'Keep the tooltips ON.
        Else
            ToolTip1.Active = False            'Keep the tooltips OFF.
        End If


        Dim i As Integer     'used for the For Next when displaying KEEPER FILE NAMES

        ' An empty gKeeperFile means no keeper file is loaded, so the file list stays empty.
        If gKeeperFile <> "" Then      'If there is a name to a keeper file then populate the box with keepers files to choose from
            ' Every loaded keeper file name is listed. AllLoadedKeepers is read up to its upper
            ' bound, so it must hold at least one entry whenever gKeeperFile is set.
            For i = 0 To AllLoadedKeepers.GetUpperBound(0)
                Me.cboFileName.Items.Add(AllLoadedKeepers(i))
            Next i
            ' The last four characters are dropped, so "mine.win" is selected as "mine". Setting
            ' SelectedItem raises cboFileName's SelectedIndexChanged, so unless
            ' CallingFromMainForm is True, ChangeFileName runs right here and picks a drawing.
            cboFileName.SelectedItem = Mid(gKeeperFile, 1, Len(gKeeperFile) - 4)    'file name without the 4 character extension
        Else
            cboFileName.Text = "No Files!"    'if no keeper file name, then tell user
        End If


        '====================
        'For the test files select the drawing date the test file was built for.

        Select Case gGAME

#Region "PowerBall"

            ' When the bundled Powerball test file is loaded, the drawing it was built for is
            ' selected, so its demonstration rows show matches as soon as the window opens.
            Case "PB"
                If (UCase(gKeeperFile) = "TEST.WIN") Then

                    ' The loop stops one row short of the upper bound. That last row is a future
                    ' drawing with no numbers, so it can never be the test date.
                    For i = 0 To AllNumbers.GetUpperBound(0) - 1  ' We dont' want the last one since it's a future drawing and has no numbers.
                        ' The date is compared as text against column 7, so the stored date must
                        ' use exactly the same format as this literal.
                        If AllNumbers(i, 7) = "12/31/2003" Then
                            ' Setting SelectedIndex raises SelectedIndexChanged, which fills the
                            ' balls and computes winnings for that date through
                            ' cboDateToCheck_Changed.
                            cboDateToCheck.SelectedIndex = i
                            Exit For
                        End If
                    Next i

                End If
#End Region

#Region "MegaMillions"
            ' Same lookup for the Mega Millions test file, with that file's own fixed date.
            Case "MM"

                If UCase(gKeeperFile) = "TEST1.MMB" Then

                    For i = 0 To AllNumbers.GetUpperBound(0) - 1  ' We dont' want the last one since it's a future drawing and has no numbers.
                        If AllNumbers(i, 7) = "12/30/2003" Then        'NOTE: THIS MUST MATCH THE TEST FILE WE HAD BUILT INTO THIS PROGRAM
                            cboDateToCheck.SelectedIndex = i
                            Exit For
                        End If
                    Next i

                End If
#End Region

        End Select

        '============================
        ToolTips()

        ' Moving the caret to position 0 scrolls the output box back to its first line after it
        ' has been filled.
        rtb3.Focus()
        rtb3.SelectionStart = 0
        rtb3.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Redraws everything for the selected drawing. It hides the balls, stops any win flashing,
    ''' resets the compare button to its first mode, fills the balls, recomputes winnings and starts
    ''' the reveal. The order matters: CalculateWinnings reads the drawn numbers back from Label1 to
    ''' Label6, so the labels must be filled before it runs.
    ''' </summary>
    Function cboDateToCheck_Changed()

        '***************************************************************************************
        'Remove last set of ball flashing
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False

        'TURN OFF BIG LABELS IF THEY ARE SHOWING
        T1_TimerOffAndHideLabels()

        ' btnCompareWithAll_Click tells its two modes apart by this exact caption. Resetting it
        ' here means the next click compares all drawings again instead of returning to one
        ' drawing.
        btnCompareWithAll.Text = "Compare these numbers with all past drawings."

        ' SelectedIndex is -1 when nothing is selected, and AllNumbers cannot be indexed with
        ' that, so this routine must only run after a real selection.
        Dim Z As Integer = cboDateToCheck.SelectedIndex

        'PUT THE BIG BALLS AT TOP OF SCREEN
        Label1.Text = Val(AllNumbers(Z, 0))
        ' Val drops leading zeros, so a stored "07" shows as 7 on its ball. CalculateWinnings
        ' passes every ball text through Make_It_A_Two_Digit_Number before comparing.
        Label2.Text = Val(AllNumbers(Z, 1))
        Label3.Text = Val(AllNumbers(Z, 2))
        Label4.Text = Val(AllNumbers(Z, 3))
        Label5.Text = Val(AllNumbers(Z, 4))
        Label6.Text = Val(AllNumbers(Z, 5))

        ' The badge is resynced because this routine is also reached from chkPowerPlay_Click.
        ShowYellowPowerPlayLabel()

        'Put the winnings for the selected drawing in the output box
        '++++++++++++++++++++++++++++++++
        CalculateWinnings(Z)
        '++++++++++++++++++++++++++++++++

        'NOW TURN OFF BALLS ONE AT A TIME AND TURN THEM BACK ON
        '===============================================================
        FlashBall = 1
        ' Starting at 1 and calling FlashBall1 directly hides the first ball at once. Timer1 then
        ' brings the balls back one at a time, left to right.
        FlashBall1()
        '===============================================================

        Refresh()

    End Function
    ''' <summary>
    ''' Scans every drawing in the date combo against every keeper row. It lists only the rows that
    ''' won something, each with its amount and date, and ends with a grand total. The balls are set
    ''' to dashes to mark this mode, and chkPowerPlay_Click relies on that mark.
    ''' </summary>
    Function CheckKeepersAgainstAllPastNumbers()

        'Show the user they should wait
        ShowBusyCursor()

        'TURN OFF BIG LABELS IF THEY ARE SHOWING
        T1_TimerOffAndHideLabels()

        ' DoEvents lets the busy cursor and the hidden win labels paint before the long loop below
        ' takes over the UI thread.
        Application.DoEvents()

        rtb3.Text = ""                                         'Empty the text so we can start fresh

        Dim Win As Double = 0                                 'holds the total of all winnings
        Dim MatchStyle As FontStyle = FontStyle.Bold Or FontStyle.Underline     'font style for matching numbers
        ' Replaced by the Split result for each keeper line, so its real length follows the line
        ' rather than this declaration.
        Dim CompareToKeepers(5) As Object                      'holds the keeper numbers of the row we are checking
        Dim ArrayToCheck(5) As Object                          'holds the drawn numbers we are checking against
        Dim TheSpace As String = " "                           'For finding the space between numbers for the Split() command
        Dim PowerPlayUsed As Boolean = False                   'Stores if we are actually using power play in our calculations
        ' One flag per keeper main number, set when that number equals a drawn main number; it
        ' drives the red underlined printing.
        Dim foundit(4) As Boolean                              'Tells us which keeper numbers matched
        Dim everMatch As Boolean = False                       'True when every number plus the powerball matches
        Dim NumberOfKeepers As Integer = FormMain.lstKeepers.Items.Count
        ' The upper bound is NumberOfKeepers, which leaves one spare slot. Only indexes 0 to
        ' NumberOfKeepers-1 are filled.
        Dim KeeperNumbers(NumberOfKeepers) As String           'holds our users numbers from the keepers file

        Dim boolBool As Boolean                                'used to declare if a number does match or not
        Dim i As Integer
        Dim WinIndex As Integer
        Dim KeeperIndex As Integer
        Dim PowerplayMulti As Integer                          'the powerplay number used in the calculations
        Dim TestAgainstThisNumber As String                    'the drawn number we are testing
        Dim KeeperNumber As String                             'the keeper number we are testing
        Dim bolPB1, bolPB2, bolPB3, bolPB4, bolPB5, bolPB6 As Boolean     'matched 1 to 5 numbers, and the powerball
        Dim TheNumberOFRowsToCheck As Integer                  'number of drawings to check
        Dim TheWinNumber1, TheWinNumber2, TheWinNumber3, TheWinNumber4, TheWinNumber5, TheWinNumber6 As String
        Dim RowCounter As Integer                              'counts how many numbers we match
        Dim TheNumbers As String                               'one row of keeper numbers
        Dim KeeperLine As String
        Dim iPowerplay As Integer                              'the powerplay number for that date
        Dim ThePowerNumber As String                           'the drawn powerball number
        Dim CH1 As String                                      'the keeper's powerball number
        Dim k2 As Integer
        Dim GetData As Integer
        Dim MoneyWon As Double                                 'money won from ONE row of keeper numbers
        ' The ladder below is written with the Powerball payouts; for Mega Millions these locals
        ' hold the Mega Millions payouts under the same names, as the single-drawing check pays.
        Dim PowerballPayment As String = If(gGAME = "MM", MegaBallPayment, Module1.PowerballPayment)
        Dim OneAndPowerballPayment As String = If(gGAME = "MM", OneAndMegaBallPayment, Module1.OneAndPowerballPayment)
        Dim TwoAndPowerballPayment As String = If(gGAME = "MM", TwoAndMegaBallPayment, Module1.TwoAndPowerballPayment)
        Dim ThreePayment As String = If(gGAME = "MM", ThreePaymentMM, Module1.ThreePayment)
        Dim ThreeAndPowerballPayment As String = If(gGAME = "MM", ThreeAndMegaBallPayment, Module1.ThreeAndPowerballPayment)
        Dim FourPayment As String = If(gGAME = "MM", FourPaymentMM, Module1.FourPayment)
        Dim FourAndPowerballPayment As String = If(gGAME = "MM", FourAndMegaBallPayment, Module1.FourAndPowerballPayment)
        Dim FivePayment As String = If(gGAME = "MM", FivePaymentMM, Module1.FivePayment)
        Dim FiveAndPowerballPayment As String = If(gGAME = "MM", FiveAndMegaBallPayment, Module1.FiveAndPowerballPayment)

        ' With no keeper rows there is nothing to scan, so a message is written and the cursor
        ' restored. The progress bar and balls are left untouched.
        If NumberOfKeepers = 0 Then
            TellUserNoKeepersToShow()
            ShowDefaultCursor()
        Else
            ' The keeper lines are copied out of the main form's list once, and the nested loops
            ' below read this array.
            For i = 0 To NumberOfKeepers - 1
                KeeperLine = FormMain.lstKeepers.Items(i)
                KeeperNumbers(i) = KeeperLine
            Next i

            ' Dashes on the balls mark all-drawings mode. chkPowerPlay_Click checks Label1 for "-"
            ' to decide which comparison to rerun.
            Label1.Text = "-"
            Label2.Text = "-"
            Label3.Text = "-"
            Label4.Text = "-"
            Label5.Text = "-"
            Label6.Text = "-"

            'Check every drawing date we have
            TheNumberOFRowsToCheck = cboDateToCheck.Items.Count - 1

            'Adjust the progress bar to show the number of drawings to check
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ' The maximum equals the number of dates, and the loop adds one per date. For example,
            ' 50 dates give Maximum 50, and the fiftieth step lands exactly on it without
            ' exceeding the range.
            ProgressBar1.Maximum = TheNumberOFRowsToCheck + 1
            ProgressBar1.Value = 0

            ' A single multiplier cannot be shown while every date has its own, so a question mark
            ' stands in the label.
            Me.lblPowerPlay.Text = "x?"
            Application.DoEvents()         'We need to refresh the screen so this is displayed to the user

            ' Row GetData of AllNumbers is taken to be combo entry GetData, so every entry, the
            ' last one included, is checked.
            For GetData = 0 To TheNumberOFRowsToCheck

                ProgressBar1.Value = ProgressBar1.Value + 1

                ' An empty multiplier column counts as no multiplier (0). Otherwise the text is
                ' converted implicitly to Integer.
                If AllNumbers(GetData, 6) <> "" Then
                    iPowerplay = AllNumbers(GetData, 6)          'Loads the powerplay number for that date
                Else
                    iPowerplay = 0
                End If

                ' Reset once per date; every branch of the payout ladder below assigns it again
                ' for each keeper row.
                MoneyWon = 0

                For k2 = 0 To NumberOfKeepers - 1

                    bolPB6 = False
                    bolPB1 = False
                    bolPB2 = False
                    bolPB3 = False
                    bolPB4 = False
                    bolPB5 = False

                    'The drawn numbers for this date
                    TheWinNumber1 = AllNumbers(GetData, 0)
                    TheWinNumber2 = AllNumbers(GetData, 1)
                    TheWinNumber3 = AllNumbers(GetData, 2)
                    TheWinNumber4 = AllNumbers(GetData, 3)
                    TheWinNumber5 = AllNumbers(GetData, 4)
                    TheWinNumber6 = AllNumbers(GetData, 5)

                    RowCounter = 0

                    TheNumbers = KeeperNumbers(k2)

                    If TheNumbers <> "" Then

                        ' Splits on single spaces. For example, "3 15 20 33 41 9" gives six
                        ' strings, and CH1 becomes "9". Two spaces in a row produce an empty entry
                        ' that shifts later positions, and a nonblank line must yield at least six
                        ' parts for index 5 to exist.
                        CompareToKeepers = TheNumbers.Split(CChar(TheSpace))     'one row of keeper numbers
                        ' Keeper and drawn numbers are made two digits, as the single-drawing
                        ' check does, so "5" and "05" compare equal.
                        For KeeperIndex = 0 To 5
                            CompareToKeepers(KeeperIndex) = Make_It_A_Two_Digit_Number(CStr(CompareToKeepers(KeeperIndex)))
                        Next KeeperIndex

                        CH1 = CompareToKeepers(5)   'the keeper's powerball number

                        ArrayToCheck(0) = Make_It_A_Two_Digit_Number(TheWinNumber1)
                        ArrayToCheck(1) = Make_It_A_Two_Digit_Number(TheWinNumber2)
                        ArrayToCheck(2) = Make_It_A_Two_Digit_Number(TheWinNumber3)
                        ArrayToCheck(3) = Make_It_A_Two_Digit_Number(TheWinNumber4)
                        ArrayToCheck(4) = Make_It_A_Two_Digit_Number(TheWinNumber5)
                        ArrayToCheck(5) = Make_It_A_Two_Digit_Number(TheWinNumber6)

                        ThePowerNumber = ArrayToCheck(5)

                        If ThePowerNumber = CH1 Then
                            bolPB6 = True
                        Else
                            bolPB6 = False
                        End If

                        ' Match flags are cleared per keeper row so red marks from the previous
                        ' row do not carry over.
                        For i = 0 To 4
                            foundit(i) = False
                        Next i

                        TestAgainstThisNumber = ""
                        KeeperNumber = ""

                        'Count the keeper numbers that match one of the drawn numbers
                        For WinIndex = 0 To 4
                            ' For each drawn main number, only the first equal keeper number is
                            ' flagged and counted, and Exit For stops it being counted twice. For
                            ' example, drawn 03 11 20 29 41 against keeper 03 15 20 33 41 gives
                            ' RowCounter 3 with slots 0, 2 and 4 flagged. The bonus ball is not
                            ' part of this count.
                            TestAgainstThisNumber = ArrayToCheck(WinIndex)
                            For KeeperIndex = 0 To 4
                                KeeperNumber = CompareToKeepers(KeeperIndex)
                                If TestAgainstThisNumber = KeeperNumber Then
                                    foundit(KeeperIndex) = True
                                    RowCounter = RowCounter + 1
                                    Exit For
                                End If
                            Next KeeperIndex
                        Next WinIndex

                        ' The count becomes at most one of five flags. A count of 0 sets none,
                        ' which leaves only the bonus-ball-alone branch able to pay.
                        Select Case RowCounter
                            Case 1 : bolPB1 = True
                            Case 2 : bolPB2 = True
                            Case 3 : bolPB3 = True
                            Case 4 : bolPB4 = True
                            Case 5 : bolPB5 = True
                        End Select

                        PowerPlayUsed = False
                        PowerplayMulti = 0

                        ' The multiplier applies only when the box is checked and that date has a
                        ' nonzero multiplier. PowerplayMulti only feeds the printed "PP x" text,
                        ' while the amounts below multiply by iPowerplay itself.
                        If chkPowerPlay.Checked AndAlso iPowerplay <> 0 Then
                            PowerPlayUsed = True
                            PowerplayMulti = iPowerplay
                        Else
                            PowerPlayUsed = False
                            PowerplayMulti = 0
                        End If

                        everMatch = False

                        ' The branch order picks one payout. Five main numbers plus the bonus pay
                        ' FiveAndPowerballPayment unmultiplied and set everMatch. Every other
                        ' paying tier is multiplied when the multiplier is in use; for example,
                        ' three matches plus the bonus with multiplier 2 pay
                        ' ThreeAndPowerballPayment * 2. One or two matches without the bonus pay
                        ' nothing.
                        If bolPB5 And bolPB6 Then
                            everMatch = True
                            MoneyWon = FiveAndPowerballPayment
                            Win += MoneyWon

                        ElseIf bolPB5 Then
                            If PowerPlayUsed Then
                                MoneyWon = FivePayment * iPowerplay
                            Else
                                MoneyWon = FivePayment
                            End If
                            Win += MoneyWon

                        ElseIf bolPB1 And bolPB6 Then
                            If PowerPlayUsed Then
                                MoneyWon = OneAndPowerballPayment * iPowerplay
                            Else
                                MoneyWon = OneAndPowerballPayment
                            End If
                            Win += MoneyWon

                        ElseIf bolPB1 Then
                            MoneyWon = 0

                        ElseIf bolPB2 And bolPB6 Then
                            If PowerPlayUsed Then
                                MoneyWon = TwoAndPowerballPayment * iPowerplay
                            Else
                                MoneyWon = TwoAndPowerballPayment
                            End If
                            Win += MoneyWon

                        ElseIf bolPB2 Then
                            MoneyWon = 0

                        ElseIf bolPB3 And bolPB6 Then
                            If PowerPlayUsed Then
                                MoneyWon = ThreeAndPowerballPayment * iPowerplay
                            Else
                                MoneyWon = ThreeAndPowerballPayment
                            End If
                            Win += MoneyWon

                        ElseIf bolPB3 Then
                            If PowerPlayUsed Then
                                MoneyWon = ThreePayment * iPowerplay
                            Else
                                MoneyWon = ThreePayment
                            End If
                            Win += MoneyWon

                        ElseIf bolPB4 And bolPB6 Then
                            If PowerPlayUsed Then
                                MoneyWon = FourAndPowerballPayment * iPowerplay
                            Else
                                MoneyWon = FourAndPowerballPayment
                            End If
                            Win += MoneyWon

                        ElseIf bolPB4 Then
                            If PowerPlayUsed Then
                                MoneyWon = FourPayment * iPowerplay
                            Else
                                MoneyWon = FourPayment
                            End If
                            Win += MoneyWon

                        ElseIf bolPB6 Then
                            If PowerPlayUsed Then
                                MoneyWon = PowerballPayment * iPowerplay
                            Else
                                MoneyWon = PowerballPayment
                            End If
                            Win += MoneyWon

                        Else
                            MoneyWon = 0                             '0 0 Payment = $0.00
                        End If

                        'Only rows that won something are listed
                        If MoneyWon <> 0 Then

                            ' The RichTextBox gives appended text the SelectionFont and
                            ' SelectionColor set at the insertion point. That is why the style is
                            ' set before each AppendText and reset right after a red number, so
                            ' the comma that follows prints plain.
                            For i = 0 To 4
                                boolBool = foundit(i)
                                If boolBool Then
                                    rtb3.SelectionFont = New Drawing.Font("Courier New", 9, MatchStyle)
                                    rtb3.SelectionColor = Color.Red
                                    rtb3.AppendText(CompareToKeepers(i))
                                    rtb3.SelectionColor = Color.Black
                                    rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)
                                    rtb3.AppendText(",")
                                Else
                                    rtb3.AppendText(CompareToKeepers(i) & ",")
                                End If
                            Next i

                            ' Plain bold is restored before the bonus ball, so the opening
                            ' parenthesis is never underlined.
                            rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)

                            ' The bonus ball is printed in parentheses, red and underlined only
                            ' when it matched. The flag is cleared after printing, and it is reset
                            ' again at the top of the next keeper row.
                            If bolPB6 Then
                                rtb3.AppendText("(")
                                rtb3.SelectionFont = New Drawing.Font("Courier New", 9, MatchStyle)
                                rtb3.SelectionColor = Color.Red
                                rtb3.AppendText(CH1)
                                rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)
                                rtb3.SelectionColor = Color.Black
                                rtb3.AppendText(")")
                                bolPB6 = False
                            Else
                                rtb3.AppendText("(")
                                rtb3.AppendText(CH1)
                                rtb3.AppendText(")")
                                bolPB6 = False
                            End If

                            ' The black plain style is reapplied so the gap before the multiplier
                            ' text is not drawn red.
                            rtb3.SelectionColor = Color.Black
                            rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)
                            rtb3.SelectionColor = Color.Black
                            rtb3.AppendText(" ")
                            rtb3.SelectionFont = New Drawing.Font("Courier New", 9, MatchStyle)

                            ' The jackpot row leaves out the multiplier text because that prize is
                            ' never multiplied.
                            If Not everMatch Then
                                rtb3.AppendText(" PP x" & PowerplayMulti & vbTab & vbTab)
                            End If

                            rtb3.SelectionColor = Color.Red

                            ' The tab count keeps the date column aligned. Amounts up to 99 get
                            ' three tabs and amounts from 100 to 999999 get two. A million or more
                            ' prints "JackPot!", the amount and "+".
                            Select Case MoneyWon
                                Case Is <= 99
                                    rtb3.AppendText(Format(MoneyWon, "currency") & vbTab & vbTab & vbTab)
                                Case 100 To 999999
                                    rtb3.AppendText(Format(MoneyWon, "currency") & vbTab & vbTab)
                                Case Is >= 1000000
                                    rtb3.AppendText("JackPot!" & vbTab & Format(MoneyWon, "currency") & "+" & vbTab)
                            End Select

                            rtb3.SelectionColor = Color.Black
                            ' Each listed row ends with the text date from column 7 of the drawing
                            ' it won on.
                            rtb3.AppendText(AllNumbers(GetData, 7) & vbCrLf)
                            rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)
                        End If
                    End If
                Next k2

                ' DoEvents once per date repaints the window and moves the progress bar during the
                ' scan.
                Application.DoEvents()
            Next GetData

            'DISPLAY NOTES FOR THE TEST FILES
            DisplayTestFileNotes()

            ' After the scan, the separator and the total are written in larger fonts below the
            ' listed rows.
            rtb3.SelectionFont = New Drawing.Font("Courier New", 12, FontStyle.Bold)
            rtb3.AppendText("===============================================" & vbCrLf)

            rtb3.SelectionColor = Color.Green
            rtb3.SelectionFont = New Drawing.Font("Courier New", 16, FontStyle.Bold)
            rtb3.AppendText("Total Winnings = " & Format(Win, "currency"))

            'Only show the disclaimer if there was a win
            If Win <> 0 Then
                ' The disclaimer follows the total only when something was won.
                ShowDisclaimer()
            End If

            ' Once the scan ends the bar is hidden again, so its space goes back to the output
            ' box.
            ProgressBar1.Visible = False

            ShowDefaultCursor()
        End If

    End Function
    ''' <summary>
    ''' Runs when the user picks another keeper file. It rebuilds gKeeperFile with the game's
    ''' extension, mirrors the choice to the main form's combo, selects a drawing (the test date for
    ''' test files, otherwise the first entry) and then asks the main form to reload the keepers.
    ''' </summary>
    Function ChangeFileName()


        'TURN OFF BIG LABELS IF THEY ARE SHOWING
        btnCompareWithAll.Text = "Compare these numbers with all past drawings."
        T1_TimerOffAndHideLabels()

        ShowYellowPowerPlayLabel()

        Dim i As Integer

        '++++++++++++++++++++++++++++++++++++++
        'Set the name of the keeper file to open for the game.
        Select Case gGAME
            Case "PB"
                ' The extension follows the game: "mine" becomes "mine.win" for Powerball and
                ' "mine.mmb" for Mega Millions. gKeeperFile is left unchanged when gGAME is
                ' neither.
                gKeeperFile = cboFileName.SelectedItem & ".win"
            Case "MM"
                gKeeperFile = cboFileName.SelectedItem & ".mmb"
        End Select

        ' The main form's keeper combo is kept on the same file name as this window's combo.
        FormMain.cboListOfKeepers.SelectedItem = cboFileName.SelectedItem

        ' The output is cleared before the drawing is reselected, so no rows from the previous
        ' file stay visible.
        rtb3.Text = ""
        Application.DoEvents()

        Select Case gGAME

            'Find out which game to act upon
#Region "PowerBall"
            Case "PB"
                If (UCase(gKeeperFile) = "TEST.WIN") Then
                    For i = 0 To AllNumbers.GetUpperBound(0) - 1     'We dont' want the last one since it's a future drawing and has no numbers.

                        'select the date the test file was built for
                        If AllNumbers(i, 7) = "12/31/2003" Then
                            ' Setting SelectedIndex to the value it already has raises no
                            ' SelectedIndexChanged. When the test date is already selected, the
                            ' recalculation is therefore called directly.
                            If cboDateToCheck.SelectedIndex <> i Then
                                cboDateToCheck.SelectedIndex = i
                                Exit For
                            Else
                                cboDateToCheck_Changed()
                                Exit For
                            End If
                        End If
                    Next i
                Else
                    ' Files other than the test files start at the first drawing in the combo,
                    ' with the same direct call when it is already selected.
                    If cboDateToCheck.SelectedIndex <> 0 Then
                        cboDateToCheck.SelectedIndex = 0
                    Else
                        cboDateToCheck_Changed()
                    End If
                End If


#End Region

#Region "MegaMillions"

            Case "MM"
                If (UCase(gKeeperFile) = "TEST1.MMB") Then
                    For i = 0 To AllNumbers.GetUpperBound(0) - 1   ' We dont' want the last one since it's a future drawing and has no numbers.

                        'select the date the test file was built for
                        If AllNumbers(i, 7) = "12/30/2003" Then        'NOTE: THIS MUST MATCH THE TEST FILE WE HAD BUILT INTO THIS PROGRAM
                            If cboDateToCheck.SelectedIndex <> i Then
                                cboDateToCheck.SelectedIndex = i
                                Exit For
                            Else
                                cboDateToCheck_Changed()
                                Exit For
                            End If
                        End If
                    Next i
                Else
                    If cboDateToCheck.SelectedIndex <> 0 Then
                        cboDateToCheck.SelectedIndex = 0
                    Else
                        cboDateToCheck_Changed()
                    End If
                End If
#End Region
        End Select

        '==================================================================================
        'Reload the keepers from the file selected in the file combo above
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        FormMain.GetKeepersFromFile()
        '==================================================================================


    End Function

    ''' <summary>
    ''' Writes a large notice after four blank lines into the output box. Both callers clear the box
    ''' first. The final small font keeps later appended text from coming out at 16 points.
    ''' </summary>
    Function TellUserNoKeepersToShow()

        rtb3.Focus()
        rtb3.AppendText(vbCrLf)
        rtb3.AppendText(vbCrLf)
        rtb3.AppendText(vbCrLf)
        rtb3.AppendText(vbCrLf)

        rtb3.SelectionFont = New Drawing.Font("Courier New", 16, FontStyle.Bold)
        rtb3.AppendText("You have no numbers saved to check." & vbCrLf)
        rtb3.AppendText(vbCrLf)
        rtb3.AppendText(vbCrLf)
        rtb3.AppendText("Go back and add numbers to your" & vbCrLf)
        rtb3.AppendText("Keeper box, then check again.")
        rtb3.SelectionFont = New Drawing.Font("Courier New", 8, FontStyle.Bold)

    End Function
    ''' <summary>
    ''' Appended after the total in both comparison modes, and only when the total is nonzero. The
    ''' "Scroll down" hint is there because the long text lands below the visible part of the box.
    ''' </summary>
    Function ShowDisclaimer()
        '++++++++++++++++++++++++++++++++++++
        'THIS IS THE DISCLAIMER THAT SHOWS UP EVERY TIME YOU WIN MONEY OR WHAT YOU THINK YOU MAY HAVE WON FROM CHECKING A GIVEN SET
        'OF NUMBERS AGAINST THE WINNING NUMBERS FOR A GIVEN DAY
        '++++++++++++++++++++++++++++++++++++
        rtb3.SelectionColor = Color.Red
        rtb3.SelectionFont = New Drawing.Font("Courier New", 8, FontStyle.Regular)
        rtb3.AppendText(" Scroll down...")
        rtb3.SelectionColor = Color.Black
        rtb3.AppendText(vbCrLf)
        rtb3.SelectionFont = New Drawing.Font("Courier New", 8, FontStyle.Regular)
        rtb3.AppendText("Any winnings shown above are only estimates based on user input which is subject to human error on your part and mine and do not guarantee that you win any real money.  This window is for your amusement only and SHOULD NOT be an indication that you will get any real money even though it says you win.  It should only be used to compare your numbers with past drawn lottery numbers.  In the event it says you win, should only indicate that you may need to check your lottery tickets more closely.  Although all efforts have been made to ensure the accuracy of these calculations and indications, I cannot guarantee the results to be accurate.  Should you have any questions about possible winnings, or if you think you have won, you should contact your lottery headquarters.  In the event you do notice errors, please contact support so they can be looked into and corrected.")


    End Function

    ''' <summary>
    ''' The note is added only for the two bundled test files, matched without regard to case.
    ''' </summary>
    Function DisplayTestFileNotes()

        ' gKeeperFile carries the extension here, so a test file renamed with another extension
        ' gets no note.
        If (UCase(gKeeperFile) = "TEST.WIN") OrElse (UCase(gKeeperFile) = "TEST1.MMB") Then
            rtb3.AppendText(vbCrLf)
            rtb3.SelectionColor = Color.Red
            rtb3.SelectionFont = New Drawing.Font("Courier New", 10, FontStyle.Bold)
            rtb3.AppendText("This is ONLY a TEST file. Winnings shown here are not real, they are for demonstration purposes only.  Any numbers that match the lottery drawn numbers (shown in the BIG balls above) are colored in RED.  To check these numbers against other past drawings, select a different date above.")
            rtb3.AppendText(vbCrLf)
        End If

    End Function

    ''' <summary>
    ''' Single-drawing comparison. The drawn numbers come from Label1 to Label6, and the multiplier
    ''' and date come from the AllNumbers row at cboDateToCheck.SelectedIndex. It prints every
    ''' keeper row with its matches, multiplier, amount and date, starts the win flashing if any row
    ''' pays, and totals the winnings.
    ''' </summary>
    Function CalculateWinnings(ByVal SelectedIndex As Object)

        Call ShowBusyCursor()

        Dim KeeperNumbers() As String                          'holds our users numbers from the keepers file
        Dim MatchStyle As FontStyle = FontStyle.Bold Or FontStyle.Underline     'font style for matching numbers
        Dim boolBool As Boolean                                'used to declare if a number does match or not
        Dim foundit() As Boolean                               'Tells us which keeper numbers matched
        Dim WinIndex As Integer
        Dim TheSpace As String
        Dim PowerplayMulti As Integer                          'the powerplay number used in the calculations
        Dim TestAgainstThisNumber As String                    'the drawn number we are testing
        Dim i As Integer
        Dim everMatch As Boolean                               'True when every number plus the powerball matches
        Dim KeeperIndex As Integer
        Dim bolPB1, bolPB2, bolPB3, bolPB4, bolPB5, bolPB6 As Boolean     'matched 1 to 5 numbers, and the powerball
        Dim NumberOfKeepers As Integer
        Dim RowCounter As Integer                              'counts how many numbers we match
        Dim TheNumbers As String                               'one row of keeper numbers
        Dim KeeperLine As String
        Dim PowerPlayNumber As Integer                         'the powerplay number for the selected date
        Dim ThePowerNumber As String                           'the drawn powerball number
        Dim CH1 As String                                      'the keeper's powerball number
        Dim KeeperNumber As String                             'the keeper number we are testing
        Dim ArrayToCheck() As Object                           'holds the drawn numbers we are checking against
        Dim CompareToKeepers(5) As Object                      'holds the keeper numbers of the row we are checking
        ArrayToCheck = New Object(5) {}
        foundit = New Boolean(4) {}
        TheSpace = " "
        Dim k2 As Integer
        Dim TempNumber As String
        Dim Win As Double = 0                                  'holds the total of all winnings

        NumberOfKeepers = FormMain.lstKeepers.Items.Count
        ' Sized with one spare slot; only indexes below NumberOfKeepers are filled.
        KeeperNumbers = New String(NumberOfKeepers) {}

        rtb3.Text = ""                                         'Empty the text so we can start fresh

        'The powerplay number for the selected drawing
        If AllNumbers(cboDateToCheck.SelectedIndex, 6) <> "" Then
            ' The multiplier label shows the drawing's value even when the checkbox is off. An
            ' empty column gives x0.
            PowerPlayNumber = AllNumbers(cboDateToCheck.SelectedIndex, 6)
        Else
            PowerPlayNumber = 0
        End If
        lblPowerPlay.Text = "x" & PowerPlayNumber

        Dim PowerPlayUsed As Boolean                           'Stores if we are actually using power play in our calculations
        Dim MoneyWon As Double                                 'money won from ONE row of keeper numbers

        'if there are no lines to check then tell us it's empty
        If NumberOfKeepers = 0 Then
            TellUserNoKeepersToShow()
            Call ShowDefaultCursor()
        Else
            For i = 0 To NumberOfKeepers - 1
                KeeperLine = FormMain.lstKeepers.Items(i)
                KeeperNumbers(i) = KeeperLine
            Next i

            For k2 = 0 To NumberOfKeepers - 1

                bolPB6 = False
                bolPB1 = False
                bolPB2 = False
                bolPB3 = False
                bolPB4 = False
                bolPB5 = False

                RowCounter = 0

                TheNumbers = KeeperNumbers(k2)

                If TheNumbers <> "" Then

                    ' Splits the keeper line on single spaces, under the same rules as the
                    ' all-drawings scan: at least six parts, and no doubled spaces.
                    CompareToKeepers = TheNumbers.Split(CChar(TheSpace))     'one row of keeper numbers

                    'Make all keeper numbers two digits, ie. "5" becomes "05"
                    For KeeperIndex = 0 To 5
                        ' All six keeper parts are padded, and the drawn numbers are padded the
                        ' same way below, so a keeper "5" and a ball showing 5 compare as equal
                        ' strings.
                        TempNumber = CompareToKeepers(KeeperIndex)
                        CompareToKeepers(KeeperIndex) = Make_It_A_Two_Digit_Number(TempNumber)
                    Next KeeperIndex

                    CH1 = CompareToKeepers(5)   'the keeper's powerball number

                    'The drawn numbers from the big balls
                    ArrayToCheck(0) = Make_It_A_Two_Digit_Number(Label1.Text)
                    ArrayToCheck(1) = Make_It_A_Two_Digit_Number(Label2.Text)
                    ArrayToCheck(2) = Make_It_A_Two_Digit_Number(Label3.Text)
                    ArrayToCheck(3) = Make_It_A_Two_Digit_Number(Label4.Text)
                    ArrayToCheck(4) = Make_It_A_Two_Digit_Number(Label5.Text)
                    ArrayToCheck(5) = Make_It_A_Two_Digit_Number(Label6.Text)

                    ' The bonus ball is taken from Label6, which cboDateToCheck_Changed filled
                    ' from column 5.
                    ThePowerNumber = ArrayToCheck(5)

                    For i = 0 To 4
                        foundit(i) = False
                    Next i

                    'Count the keeper numbers that match one of the drawn numbers
                    For WinIndex = 0 To 4
                        ' Every pair of equal drawn and keeper main numbers flags that keeper slot
                        ' and adds one to RowCounter. For example, balls 3 11 20 29 41 against
                        ' keeper 03 15 20 33 41 give a count of 3.
                        TestAgainstThisNumber = ArrayToCheck(WinIndex)
                        For KeeperIndex = 0 To 4
                            KeeperNumber = CompareToKeepers(KeeperIndex)
                            If TestAgainstThisNumber = KeeperNumber Then
                                foundit(KeeperIndex) = True
                                RowCounter = RowCounter + 1
                            End If
                        Next KeeperIndex
                    Next WinIndex

                    'Print the keeper numbers, matching ones in RED
                    For i = 0 To 4
                        ' Every keeper row is printed, winning or not, space-separated, with
                        ' matched numbers red and underlined.
                        boolBool = foundit(i)
                        If boolBool Then
                            rtb3.SelectionFont = New Drawing.Font("Courier New", 9, MatchStyle)
                            rtb3.SelectionColor = Color.Red
                            rtb3.AppendText(CompareToKeepers(i))
                            rtb3.SelectionColor = Color.Black
                            rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)
                            rtb3.AppendText(" ")
                        Else
                            rtb3.AppendText(CompareToKeepers(i) & " ")
                        End If
                    Next i

                    rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)

                    ' The bonus match is decided while the bonus ball is printed, so bolPB6 is
                    ' only valid after this block.
                    If ThePowerNumber = CH1 Then
                        rtb3.AppendText("(")
                        rtb3.SelectionFont = New Drawing.Font("Courier New", 9, MatchStyle)
                        rtb3.SelectionColor = Color.Red
                        rtb3.AppendText(CH1)
                        rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)
                        rtb3.SelectionColor = Color.Black
                        rtb3.AppendText(")")
                        bolPB6 = True
                    Else
                        rtb3.AppendText("(")
                        rtb3.AppendText(CH1)
                        rtb3.AppendText(")")
                        bolPB6 = False
                    End If

                    rtb3.SelectionColor = Color.Black
                    rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)

                    ' The count becomes exactly one tier flag, or none when nothing matched.
                    Select Case RowCounter
                        Case 1 : bolPB1 = True
                        Case 2 : bolPB2 = True
                        Case 3 : bolPB3 = True
                        Case 4 : bolPB4 = True
                        Case 5 : bolPB5 = True
                    End Select

                    PowerPlayUsed = False

                    ' The multiplier applies only when the box is checked and the drawing has a
                    ' nonzero multiplier. PowerplayMulti is what gets printed next to the row.
                    If chkPowerPlay.Checked AndAlso PowerPlayNumber <> 0 Then
                        PowerPlayUsed = True
                        PowerplayMulti = PowerPlayNumber
                    Else
                        PowerPlayUsed = False
                        PowerplayMulti = 0
                    End If

                    'Remember the payments are different for powerball versus mega millions
                    Select Case gGAME

#Region "PowerBall"
                        '**********************************
                        'POWERBALL
                        Case "PB"
                            ' The Powerball ladder has the same branch order and multiplier rules
                            ' as the all-drawings scan. The five-plus-bonus prize is never
                            ' multiplied.
                            everMatch = False

                            If bolPB5 And bolPB6 Then
                                everMatch = True
                                MoneyWon = FiveAndPowerballPayment
                                Win += MoneyWon

                            ElseIf bolPB5 Then
                                If PowerPlayUsed Then
                                    MoneyWon = FivePayment * PowerPlayNumber
                                Else
                                    MoneyWon = FivePayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB1 And bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = OneAndPowerballPayment * PowerPlayNumber
                                Else
                                    MoneyWon = OneAndPowerballPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB1 Then
                                MoneyWon = 0

                            ElseIf bolPB2 And bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = TwoAndPowerballPayment * PowerPlayNumber
                                Else
                                    MoneyWon = TwoAndPowerballPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB2 Then
                                MoneyWon = 0

                            ElseIf bolPB3 And bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = ThreeAndPowerballPayment * PowerPlayNumber
                                Else
                                    MoneyWon = ThreeAndPowerballPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB3 Then
                                If PowerPlayUsed Then
                                    MoneyWon = ThreePayment * PowerPlayNumber
                                Else
                                    MoneyWon = ThreePayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB4 And bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = FourAndPowerballPayment * PowerPlayNumber
                                Else
                                    MoneyWon = FourAndPowerballPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB4 Then
                                If PowerPlayUsed Then
                                    MoneyWon = FourPayment * PowerPlayNumber
                                Else
                                    MoneyWon = FourPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = PowerballPayment * PowerPlayNumber
                                Else
                                    MoneyWon = PowerballPayment
                                End If
                                Win += MoneyWon

                            Else
                                MoneyWon = 0                             '0 0 Payment = $0.00
                            End If

#End Region

#Region "MegaMillions"
                        '******************************************
                        'MEGA MILLIONS
                        Case "MM"
                            ' The Mega Millions ladder has the same order and multiplier rule, but
                            ' uses the Mega Millions payment values.
                            everMatch = False

                            If bolPB5 And bolPB6 Then
                                everMatch = True
                                MoneyWon = FiveAndMegaBallPayment
                                Win += MoneyWon

                            ElseIf bolPB5 Then
                                If PowerPlayUsed Then
                                    MoneyWon = FivePaymentMM * PowerPlayNumber
                                Else
                                    MoneyWon = FivePaymentMM
                                End If
                                Win += MoneyWon

                            ElseIf bolPB1 And bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = OneAndMegaBallPayment * PowerPlayNumber
                                Else
                                    MoneyWon = OneAndMegaBallPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB1 Then
                                MoneyWon = 0

                            ElseIf bolPB2 And bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = TwoAndMegaBallPayment * PowerPlayNumber
                                Else
                                    MoneyWon = TwoAndMegaBallPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB2 Then
                                MoneyWon = 0

                            ElseIf bolPB3 And bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = ThreeAndMegaBallPayment * PowerPlayNumber
                                Else
                                    MoneyWon = ThreeAndMegaBallPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB3 Then
                                If PowerPlayUsed Then
                                    MoneyWon = ThreePaymentMM * PowerPlayNumber
                                Else
                                    MoneyWon = ThreePaymentMM
                                End If
                                Win += MoneyWon

                            ElseIf bolPB4 And bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = FourAndMegaBallPayment * PowerPlayNumber
                                Else
                                    MoneyWon = FourAndMegaBallPayment
                                End If
                                Win += MoneyWon

                            ElseIf bolPB4 Then
                                If PowerPlayUsed Then
                                    MoneyWon = FourPaymentMM * PowerPlayNumber
                                Else
                                    MoneyWon = FourPaymentMM
                                End If
                                Win += MoneyWon

                            ElseIf bolPB6 Then
                                If PowerPlayUsed Then
                                    MoneyWon = MegaBallPayment * PowerPlayNumber
                                Else
                                    MoneyWon = MegaBallPayment
                                End If
                                Win += MoneyWon

                            Else
                                MoneyWon = 0                             '0 0 Payment = $0.00
                            End If

#End Region

                    End Select

                    'If we won then flash the win labels
                    If MoneyWon <> 0 Then
                        ' A paying row starts T1. The win labels and the Stop Flashing button use
                        ' the bottom strip where Help and Compare sit, so those two are hidden. T1
                        ' keeps running until T1_TimerOffAndHideLabels stops it.
                        btnHelp.Visible = False
                        btnCompareWithAll.Visible = False
                        btnStopFlashing.Visible = True
                        T1.Enabled = True
                    End If

                    rtb3.SelectionColor = Color.Black
                    rtb3.AppendText(" ")
                    ' The underlined style set here carries into the multiplier text appended
                    ' next.
                    rtb3.SelectionFont = New Drawing.Font("Courier New", 9, MatchStyle)

                    Select Case gGAME
#Region "PowerBall"

                        Case "PB"
                            rtb3.SelectionColor = Color.Salmon
                            ' Powerball rows show the multiplier in use, x0 when none, except on
                            ' the jackpot row.
                            If Not everMatch Then
                                rtb3.AppendText(" PP x" & PowerplayMulti & vbTab & vbTab)  'the Power Play Number to the right of the numbers
                            End If

#End Region

#Region "MegaMillions"

                        Case "MM"
                            If Not everMatch Then
                                ' Mega Millions rows get blank padding in place of the multiplier
                                ' text, so the amount column lines up the same way.
                                rtb3.AppendText("      " & vbTab & vbTab)
                            End If

#End Region

                    End Select

                    '++++++++++++++++++++++++++++++++++++++++++++++
                    'THIS PRINTS THE DOLLAR AMOUNT AT THE END OF THE ROW
                    '++++++++++++++++++++++++++++++++++++++++++++++
                    rtb3.SelectionColor = Color.Red

                    Select Case MoneyWon
                        ' Amounts under 1, which means the $0.00 rows, print black. Paying rows
                        ' stay red and follow the same tab widths as the all-drawings list.
                        Case Is < 1
                            rtb3.SelectionColor = Color.Black
                            rtb3.AppendText(Format(MoneyWon, "currency") & vbTab & vbTab & vbTab)
                        Case 1 To 99
                            rtb3.AppendText(Format(MoneyWon, "currency") & vbTab & vbTab & vbTab)
                        Case 100 To 999999
                            rtb3.AppendText(Format(MoneyWon, "currency") & vbTab & vbTab)
                        Case Is >= 1000000
                            rtb3.SelectionColor = Color.Red
                            rtb3.AppendText("JackPot!" & vbTab & Format(MoneyWon, "currency") & "+" & vbTab)
                    End Select

                    rtb3.SelectionColor = Color.Black
                    ' Every row shows the date of the selected drawing.
                    rtb3.AppendText(AllNumbers(cboDateToCheck.SelectedIndex, 7) & vbCrLf)
                    rtb3.SelectionFont = New Drawing.Font("Courier New", 9, FontStyle.Bold)
                Else
                    ' A blank keeper line still gets a blank output line, so output rows stay in
                    ' step with the keeper list.
                    rtb3.AppendText(vbCrLf)
                End If

            Next k2

            'DISPLAY NOTES FOR THE TEST FILES
            DisplayTestFileNotes()

            rtb3.SelectionFont = New Drawing.Font("Courier New", 12, FontStyle.Bold)
            rtb3.AppendText("===============================================" & vbCrLf)

            rtb3.SelectionColor = Color.Green
            rtb3.SelectionFont = New Drawing.Font("Courier New", 16, FontStyle.Bold)
            rtb3.AppendText("Total Winnings = " & Format(Win, "currency"))

            'Only show the disclaimer if there was a win
            If Win <> 0 Then
                Call ShowDisclaimer()
            End If

            ' Moving the caret to position 0 returns the view to the first row after the total and
            ' disclaimer were appended.
            rtb3.Focus()
            rtb3.SelectionStart = 0
            rtb3.SelectionLength = 0

            'at the end of the function we have to be sure to call this.
            Call ShowDefaultCursor()
        End If

    End Function

    ''' <summary>
    ''' The yellow badge mirrors the checkbox: ON when checked, OFF otherwise.
    ''' </summary>
    Function ShowYellowPowerPlayLabel()
        If chkPowerPlay.Checked = True Then
            lblPP.Text = "ON"
        Else
            lblPP.Text = "OFF"
        End If
    End Function

    ''' <summary>
    ''' Stops T1, hides the flashing win labels and the Stop Flashing button, and brings back the
    ''' Help and Compare buttons that share that strip. Calling it while nothing flashes just
    ''' reapplies the same state.
    ''' </summary>
    Function T1_TimerOffAndHideLabels()

        'TURN OFF BIG LABELS IF THEY ARE SHOWING
        btnHelp.Visible = True
        btnCompareWithAll.Visible = True
        T1.Enabled = False
        lblWin.Visible = False
        lblDollar1.Visible = False
        lblDollar2.Visible = False
        btnStopFlashing.Visible = False
    End Function

    ''' <summary>
    ''' All ToolTip1 delays are in milliseconds. Tips appear after a tenth of a second and stay up
    ''' for the long AutoPopDelay.
    ''' </summary>
    Function ToolTips()
        '=======================================================================================
        'Initial Delay
        'The time that it takes before the tooltip window should appear.
        ToolTip1.InitialDelay = 100

        'ReshowDelay
        'The time that it takes before successive tooltip windows should appear as the mouse moves from one control to another. 
        ToolTip1.ReshowDelay = 100

        'AutoPopDelay
        'The time that the tooltip window remains visible if the pointer is stationary on a control with valid tooltip text.
        ToolTip1.AutoPopDelay = 1005000

        'This says to make the tooltips show above everything else (always)
        ToolTip1.ShowAlways = True


        Dim str As String
        'The rtb3 is the master window for this form
        str = "This box here will be fill with the Numbers from the Keeper " & vbCrLf & "file you currently have loaded.  The BIG balls above will " & vbCrLf & "display the Lottery Drawing for the date you have selected " & vbCrLf & "above." & vbCrLf & vbCrLf & "Your Numbers listed here that match the big balls above will " & vbCrLf & "be highlighted in RED to indicate a match.  If you have " & vbCrLf & "matched enough numbers to make you a winner (read Below), the winning " & vbCrLf & "information along with the winning amount will be displayed " & vbCrLf & "beside the winning row of Numbers in RED.  Also, the total of all " & vbCrLf & "winnings will be displayed below at the bottom in GREEN." & vbCrLf & vbCrLf & "To check numbers for other past drawings, in the upper " & vbCrLf & "ComboBox just select a different date.  To check Numbers in " & vbCrLf & "a different file,  click the ComboBox just above and select " & vbCrLf & "another Keeper File you have saved.  To learn how to make " & vbCrLf & "and save a Keeper File click Help.  To find winning matches in all past drawings," & vbCrLf & "click the big button below." & vbCrLf & vbCrLf & "For more information, click help."

        ' A long help tip is attached to the output box, using the line breaks written into the
        ' string.
        ToolTip1.SetToolTip(rtb3, str)

    End Function


    ''' <summary>
    ''' Timer1's interval goes back to 1, so Label1 reappears almost at once. Timer1_Tick raises the
    ''' interval to 400 before the later balls.
    ''' </summary>
    Function FlashBall1()
        'NOW TURN OFF BALLS ONE AT A TIME AND TURN THEM BACK ON
        'BALL 1
        Label1.Visible = False : Label1.Refresh()

        FlashBall = 2 'Here we go to the next ball
        Timer1.Interval = 1
        Timer1.Enabled = True

    End Function

    ''' <summary>
    ''' Each later step hides its ball, which cboDateToCheck_Changed already hid, records the next
    ''' step and re-arms Timer1 for one more tick.
    ''' </summary>
    Function FlashBall2()
        Label2.Visible = False : Label2.Refresh()
        FlashBall = 3 'Here we go to the next ball
        Timer1.Enabled = True

    End Function

    Function FlashBall3()
        Label3.Visible = False : Label3.Refresh()
        FlashBall = 4 'Here we go to the next ball
        Timer1.Enabled = True

    End Function

    Function FlashBall4()
        Label4.Visible = False : Label4.Refresh()
        FlashBall = 5 'Here we go to the next ball
        Timer1.Enabled = True

    End Function

    Function FlashBall5()
        Label5.Visible = False : Label5.Refresh()
        FlashBall = 6 'Here we go to the next ball
        Timer1.Enabled = True

    End Function

    Function FlashBall6()
        Label6.Visible = False : Label6.Refresh()
        ' Step 7 is the last one; Timer1_Tick shows Label6 and does not re-arm the timer.
        FlashBall = 7 'Here we go to the next ball
        Timer1.Enabled = True

    End Function


    ''' <summary>
    ''' Busy and default cursor helpers. Each long comparison sets the busy cursor first and the
    ''' default cursor on every exit path.
    ''' </summary>
    Function ShowBusyCursor()
        Me.Cursor = Cursors.WaitCursor
    End Function

    Function ShowDefaultCursor()
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Puts the main form's summary list back to the "Game Loaded" message, clears AllLoadedKeepers
    ''' and closes. A later opening depends on AllLoadedKeepers being filled again. Close raises
    ''' Closing, which repeats the same restoration.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        'TURN OFF BIG LABELS IF THEY ARE SHOWING
        T1_TimerOffAndHideLabels()

        ' Display the currently loaded GAME AND THE SELECTED NUMBERS
        FormMain.lblDisplayUsersSelectedNumbers.Hide()
        FormMain.WindowState = FormWindowState.Normal
        '==================================================================
        FormMain.lstShowSelected.Items.Clear()
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("Game Loaded is")
        FormMain.lstShowSelected.Items.Add(GameInPlay)
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("Press F1 to")
        FormMain.lstShowSelected.Items.Add("learn more.")
        '==================================================================

        AllLoadedKeepers = Nothing

        'free resources
        Close()
    End Sub

    ''' <summary>
    ''' Also runs when the window is closed by other means, such as its title-bar button, so the
    ''' main form is restored either way.
    ''' </summary>
    Private Sub frmMatchingNumbers_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        'TURN OFF BIG LABELS IF THEY ARE SHOWING
        T1_TimerOffAndHideLabels()

        ' Display the currently loaded GAME AND THE SELECTED NUMBERS
        FormMain.lblDisplayUsersSelectedNumbers.Hide()
        FormMain.WindowState = FormWindowState.Normal
        '==================================================================
        FormMain.lstShowSelected.Items.Clear()
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("Game Loaded is")
        FormMain.lstShowSelected.Items.Add(GameInPlay)
        FormMain.lstShowSelected.Items.Add("")
        FormMain.lstShowSelected.Items.Add("Press F1 to")
        FormMain.lstShowSelected.Items.Add("learn more.")
        '==================================================================

        AllLoadedKeepers = Nothing

        'free resources
        Close()
    End Sub

    ''' <summary>
    ''' Every selection change, whether made by the user or in code, funnels into
    ''' cboDateToCheck_Changed.
    ''' </summary>
    Private Sub cboDateToCheck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDateToCheck.SelectedIndexChanged
        '*************************************************************
        cboDateToCheck_Changed()
        '*************************************************************

    End Sub

    Private Sub RichTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' T1 alternates the win labels. They stay visible for 1000 ms and hidden for 200 ms, with a
    ''' beep at every switch. The first tick comes after the designer's 300 ms.
    ''' </summary>
    Private Sub T1_tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T1.Tick

        If Not lblWin.Visible = True Then
            'Flash the win labels on
            lblDollar1.Visible = True
            lblDollar2.Visible = True
            lblWin.Visible = True
            ' The longer interval is set on the visible half of the cycle, so the notice is mostly
            ' on screen.
            T1.Interval = 1000
            Call CallBeeper()
        Else
            lblDollar1.Visible = False
            lblDollar2.Visible = False
            lblWin.Visible = False
            T1.Interval = 200
            Call CallBeeper()
        End If

    End Sub


    ''' <summary>
    ''' Each tick turns Timer1 off before calling the next FlashBallN, which turns it on again, so
    ''' every step gets exactly one tick. From step 2 on the interval is 400 ms, so Label1 returns
    ''' after about 1 ms and Label6 about 2000 ms later. Step 7 ends the run.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Timer1 turns the balls on and off one at a time, T1 flashes the win labels
        Select Case FlashBall
            Case 1 : Timer1.Enabled = False : FlashBall1()
            Case 2 : Label1.Visible = True : Timer1.Interval = 400 : Timer1.Enabled = False : FlashBall2()
            Case 3 : Label2.Visible = True : Timer1.Enabled = False : FlashBall3()
            Case 4 : Label3.Visible = True : Timer1.Enabled = False : FlashBall4()
            Case 5 : Label4.Visible = True : Timer1.Enabled = False : FlashBall5()
            Case 6 : Label5.Visible = True : Timer1.Enabled = False : FlashBall6()
            Case 7 : Label6.Visible = True : Timer1.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' The click redoes whichever comparison is showing, now with or without the multiplier. A dash
    ''' on Label1 means the all-drawings list; otherwise the selected drawing is recalculated
    ''' through the combo's handler.
    ''' </summary>
    Private Sub chkPowerPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPowerPlay.Click
        'Recalculate with or without the powerplay multiplier

        If Label1.Text = "-" Then
            CheckKeepersAgainstAllPastNumbers()
        Else
            cboDateToCheck_SelectedIndexChanged(chkPowerPlay, e)
        End If

        ' The badge is updated after the recalculation so it matches the new checkbox state.
        ShowYellowPowerPlayLabel()

    End Sub

    ''' <summary>
    ''' The flag is consumed once: a change made from the main form clears it and skips
    ''' ChangeFileName, while a change made by the user here runs it.
    ''' </summary>
    Private Sub cboFileName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFileName.SelectedIndexChanged

        'CallingFromMainForm is used to change the combo in frmMain when the
        'user changes files inside frmMatchingNumbers, and to make sure
        'we do not get into an infinite loop
        '===============================================================================
        If Not CallingFromMainForm Then
            ChangeFileName()
        Else
            CallingFromMainForm = False
        End If
        '===============================================================================
    End Sub

    Private Sub lblCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCheck.Click

    End Sub

    ''' <summary>
    ''' Opens Match.htm under ProgramPath in Internet Explorer. Any exception from starting the
    ''' process is caught and shown as a message instead.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Match.htm")
        Catch ex As Exception
            MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings, Restart this program, and try again." & vbCrLf & "ERROR NUMBER = HOE349JF84HKEU", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the flashing notice stops the flashing just like the Stop Flashing button.
    ''' </summary>
    Private Sub lblWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWin.Click
        'TURN OFF BIG LABELS IF THEY ARE SHOWING
        T1_TimerOffAndHideLabels()
    End Sub

    ''' <summary>
    ''' One button with two modes, told apart by its caption. The first mode runs the all-drawings
    ''' scan and switches the caption; the second goes back to a single drawing.
    ''' </summary>
    Private Sub btnCompareWithAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompareWithAll.Click

        Dim i As Integer

        If btnCompareWithAll.Text = "Compare these numbers with all past drawings." Then

            ' The caption changes only after the scan finishes, since the scan runs on the UI
            ' thread.
            CheckKeepersAgainstAllPastNumbers()
            btnCompareWithAll.Text = "Compare to selected drawing ONLY"
        Else
            btnCompareWithAll.Text = "Compare these numbers with all past drawings."

            'SET THE DATE BACK TO A SINGLE DRAWING

            Select Case gGAME

                'Find out which game to act upon
#Region "PowerBall"
                ' For the Powerball test file, going back to one drawing reselects the test date.
                ' Other files go back to the first entry.
                Case "PB"
                    If (UCase(gKeeperFile) = "TEST.WIN") Then
                        For i = 0 To AllNumbers.GetUpperBound(0) - 1     'We dont' want the last one since it's a future drawing and has no numbers.

                            'select the date the test file was built for
                            If AllNumbers(i, 7) = "12/31/2003" Then
                                ' An unchanged index raises no SelectedIndexChanged, so the
                                ' recalculation is called directly in that case.
                                If cboDateToCheck.SelectedIndex <> i Then
                                    cboDateToCheck.SelectedIndex = i
                                    Exit For
                                Else
                                    cboDateToCheck_Changed()
                                    Exit For
                                End If
                            End If
                        Next i
                    Else
                        If cboDateToCheck.SelectedIndex <> 0 Then
                            cboDateToCheck.SelectedIndex = 0
                        Else
                            cboDateToCheck_Changed()
                        End If
                    End If


#End Region

#Region "MegaMillions"

                ' Same return path for Mega Millions, using the test date of its own test file.
                Case "MM"
                    If (UCase(gKeeperFile) = "TEST1.MMB") Then
                        For i = 0 To AllNumbers.GetUpperBound(0) - 1   ' We dont' want the last one since it's a future drawing and has no numbers.

                            'select the date the test file was built for
                            If AllNumbers(i, 7) = "12/30/2003" Then        'NOTE: THIS MUST MATCH THE TEST FILE WE HAD BUILT INTO THIS PROGRAM
                                If cboDateToCheck.SelectedIndex <> i Then
                                    cboDateToCheck.SelectedIndex = i
                                    Exit For
                                Else
                                    cboDateToCheck_Changed()
                                    Exit For
                                End If
                            End If
                        Next i
                    Else
                        ' Files other than the test file go back to the first drawing. When it is
                        ' already selected, the recalculation is called directly.
                        If cboDateToCheck.SelectedIndex <> 0 Then
                            cboDateToCheck.SelectedIndex = 0
                        Else
                            cboDateToCheck_Changed()
                        End If
                    End If
#End Region
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Stops the win flashing and restores the bottom buttons.
    ''' </summary>
    Private Sub btnStopFlashing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopFlashing.Click
        'TURN OFF BIG LABELS IF THEY ARE SHOWING
        T1_TimerOffAndHideLabels()
    End Sub

    ''' <summary>
    ''' F1 opens the same help page as the Help button, with the same message when the browser
    ''' cannot be started.
    ''' </summary>
    Private Sub frmMatchingNumbers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyValue
            Case Keys.F1
                'Open the help file in the web browser
                Try
                    Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Match.htm")
                Catch ex As Exception
                    MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings, Restart this program, and try again." & vbCrLf & "ERROR NUMBER = H849WCJ294JD784", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
                End Try

        End Select
    End Sub
End Class
