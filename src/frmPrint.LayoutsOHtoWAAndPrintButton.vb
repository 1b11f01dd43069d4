Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays the ten draw buttons out in two columns of five, RB1–RB5 at x=16 and RB6–RB10 at x=56,
    ''' each 16 pixels below the last, and shows them. The payout group and the multiplier checkbox
    ''' are hidden for this layout.
    ''' </summary>
    Public Function Setup_OH_PrintForm()
        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB6.Location = New Point(56, 16)
        RB7.Location = New Point(56, 32)
        RB8.Location = New Point(56, 48)
        RB9.Location = New Point(56, 64)
        RB10.Location = New Point(56, 80)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        RB7.Visible = True
        RB8.Visible = True
        RB9.Visible = True
        RB10.Visible = True


        ' The cost label pair sits at the lower left whenever the draw group is shown; the
        ' optional-plays layout moves it right.
        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        GroupBox1.Text = "Draws"
        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Draws), select how many times you would like to play the numbers you have selected.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
        GroubBoxPayoutOption.visible = False
        chkPowerPlay.visible = False

    End Function
    ''' <summary>
    ''' Same two-column draw layout as the other states, plus the Megaplier checkbox and the payout
    ''' group. The Print handler refuses to print TX slips until one of the payout buttons is
    ''' checked, so the group must stay visible here.
    ''' </summary>
    Public Function Setup_TX_PrintForm()
        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB6.Location = New Point(56, 16)
        RB7.Location = New Point(56, 32)
        RB8.Location = New Point(56, 48)
        RB9.Location = New Point(56, 64)
        RB10.Location = New Point(56, 80)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        RB7.Visible = True
        RB8.Visible = True
        RB9.Visible = True
        RB10.Visible = True


        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        chkPowerPlay.Visible = True
        chkPowerPlay.Text = "Megaplier?"
        GroupBox1.Text = "Multi Draw"
        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (Megaplier) if you would like to multiply your winnings.  Select the PayOut Option you would like,(Cash or Annual).  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
        GroubBoxPayoutOption.visible = True

    End Function
    ''' <summary>
    ''' Replaces the draw group with a combo of 1 to 26 plays and an "Optional Plays?" checkbox,
    ''' which starts unchecked.
    ''' </summary>
    Public Function Setup_VA_PrintForm()
        GroubBoxPayoutOption.visible = False

        Label2.Location = New Point(160, 272)
        lblAmount.Location = New Point(160, 288)
        chkAdvancePlay.Location = New Point(272, 250)

        lblOptionalPlays.Visible = True
        lblOptionalPlays.Visible = True

        chkPowerPlay.Visible = False
        chkAdvancePlay.CheckState = 0

        chkAdvancePlay.Visible = True
        chkAdvancePlay.Text = "Optional Plays?"

        ' BeginUpdate/EndUpdate stop the combo from redrawing once per item while the 26 entries
        ' are added.
        cboOptionalPlays.BeginUpdate()
        cboOptionalPlays.Items.Clear()
        For lPtr As Integer = 1 To 26
            cboOptionalPlays.Items.Add(lPtr)
        Next
        cboOptionalPlays.EndUpdate()

        GroupBox1.Visible = False
        cboOptionalPlays.Visible = True

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Checking the (Optional Plays) option marks the play-slip when printed. You may then tell the store clerk how many draws you would like your numbers to be valid for (2 – 26 drawings).  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.                                                Please click HELP for additional information."

        ' The combo starts at 1 and disabled; nothing in this form enables it.
        cboOptionalPlays.Text = 1
        cboOptionalPlays.Enabled = False

    End Function
    ''' <summary>
    ''' Same draw layout as the OH setup, but the group is titled "# of Draws". The Megaplier text
    ''' is set while the checkbox stays hidden.
    ''' </summary>
    Public Function Setup_WA_PrintForm()
        GroubBoxPayoutOption.visible = False

        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB6.Location = New Point(56, 16)
        RB7.Location = New Point(56, 32)
        RB8.Location = New Point(56, 48)
        RB9.Location = New Point(56, 64)
        RB10.Location = New Point(56, 80)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        RB7.Visible = True
        RB8.Visible = True
        RB9.Visible = True
        RB10.Visible = True


        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        chkPowerPlay.Visible = False
        chkPowerPlay.Text = "Megaplier?"
        GroupBox1.Text = "# of Draws"
        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (# of Draws), select how many times you would like to play the numbers you have selected.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function

    Public Function ShowBusyCursor()
        Me.Cursor = Cursors.WaitCursor
    End Function
    Public Function ShowDefaultCursor()
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Reads the saved state, loads the game, copies the kept plays and sets tooltips, with
    ''' PrintFormLoading true only for the length of those calls.
    ''' </summary>
    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PrintFormLoading = True

        GetStateFromRegistry()
        Call LoadGame()
        Call TransferKeepers()
        Call ToggleToolTips()
        PrintFormLoading = False

        ' Only when the draw buttons are hidden does the load compute a cost itself, with both
        ' arguments at 1.
        If RB1.Visible = False Then
            CalculateCost(1, 1)
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order, and each one exits on failure: registration, then a chosen state, then
    ''' the CT-specific check, then the payout option. Only after all of them pass is
    ''' SelectStateToPrint called.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If ProgramDisabled Then

            FormMain.UnRegisteredUserInfo()
            Exit Sub
        End If
        ' An empty state combo means no slip layout is known yet, so printing stops here.
        If cboStates.Text = "" Then


            MsgBox("You must selec a State to print first.", MsgBoxStyle.Information, "The Lottery Picker 2007")

            Exit Sub
        End If
        ' The CT check compares the first two characters as stored, without upper-casing them,
        ' unlike the payout checks below.
        If Strings.Left(gCurrentState, 2) = "CT" Then
            If StateCalculations_Connecticut_HaveCorrectSelectionsToPrint() = False Then
                Exit Sub
            End If
        End If

        ' Reset to 1 before each print request.
        intNumberOfPlaySlips = 1


        Dim gCurrentState2digit As String = Strings.Left(gCurrentState, 2)
        Dim gCurrentStateUpperCaseDoubleDigit As String = UCase(gCurrentState2digit)

        ' TX, NJ, GA and NY slips need one payout button checked. Printer-test mode skips these
        ' checks because its pattern fills every box.
        If gEnablePrinterTest = False Then
            If gCurrentStateUpperCaseDoubleDigit = "TX" Then
                If chkCashOption.Checked = False And chkAnnualOption.Checked = False Then
                    MsgBox("This State requires that you choose a PayOut option.", MsgBoxStyle.Information, "Missing Selection: PayOut Option")
                    Exit Sub
                End If
            End If
            If gCurrentStateUpperCaseDoubleDigit = "NJ" Then

                If chkCashOption.Checked = False And chkAnnualOption.Checked = False Then
                    MsgBox("This State requires that you choose a PayOut option.", MsgBoxStyle.Information, "Missing Selection: PayOut Option")
                    Exit Sub
                End If
            End If
            If gCurrentStateUpperCaseDoubleDigit = "GA" Then
                If chkCashOption.Checked = False And chkAnnualOption.Checked = False Then
                    MsgBox("This State requires that you choose a PayOut option.", MsgBoxStyle.Information, "Missing Selection: PayOut Option")
                    Exit Sub
                End If
            End If
            If gCurrentStateUpperCaseDoubleDigit = "NY" Then
                If chkCashOption.Checked = False And chkAnnualOption.Checked = False Then
                    MsgBox("This State requires that you choose a PayOut option.", MsgBoxStyle.Information, "Missing Selection: PayOut Option")
                    Exit Sub
                End If
            End If
        End If

        Call SelectStateToPrint()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Draws up to five plays on one page by filling black rectangles over the main-number and
    ''' bonus-ball boxes. For each play, it builds the box positions from the global offsets,
    ''' spacing and alignment values, marks the chosen numbers, and fills only the marked boxes.
    ''' </summary>
    Public Function Common_PB_PrintingRoutine(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim x As Integer
        Dim y As Integer
        Dim ySectionOffset As Double
        NumberOfRounds = 0
        Dim CurrentLine As String
        Dim Num As Integer
        Dim n As Integer
        Dim MaxBoardLimit As Integer
        Dim MaxPowerBallLimit As Integer

        ' One black brush fills every mark on the page.
        Dim solidBrush2 As New SolidBrush(Color.Black)
        MaxBoardLimit = HighestPossibleLotteryNumber
        MaxPowerBallLimit = HighestPossiblePowerBallNumber
        ' Both flag arrays are indexed directly by ball number, so index 0 is never used.
        Dim FillNumber(MaxBoardLimit) As Boolean

        Dim FillPowerBallNumber(MaxPowerBallLimit) As Boolean

        NumberOfRounds = 0

        ' Test mode prints five copies of the fixed line "01 02 03 04 05 06".
        If gEnablePrinterTest Then
            ArrayCount = 5
        End If

        Dim xStartWhiteBall_H, yStartWhiteBall_V, xStartPowerBall_H, yStartPowerBall_V As Double


        ' Progress through the keepers is kept in AdvanceThruArray across page calls. With 7
        ' keepers, the first page prints indexes 0–4 and the next call prints 5 and 6.
        While AdvanceThruArray < ArrayCount

            If gEnablePrinterTest Then
                CurrentLine = "01 02 03 04 05 06"
            Else
                CurrentLine = aAllKeeperNumbers(AdvanceThruArray)
            End If

            AdvanceThruArray += 1
            NumberOfRounds += 1
            Dim gCurrentState2digit As String = Strings.Left(gCurrentState, 2)

            ' PB games and TX slips fill sections top-down: the 3rd play gets 2 × gSectionSpace.
            ' MM reverses the order, so the 1st play gets 4 × gSectionSpace and the 5th gets 0.
            If gGAME = "PB" Or gCurrentState2digit = "TX" Then
                Select Case NumberOfRounds
                    Case 1
                        ySectionOffset = gSectionSpace * 0
                    Case 2
                        ySectionOffset = gSectionSpace * 1
                    Case 3
                        ySectionOffset = gSectionSpace * 2
                    Case 4
                        ySectionOffset = gSectionSpace * 3
                    Case 5
                        ySectionOffset = gSectionSpace * 4
                End Select
            ElseIf gGAME = "MM" Then
                Select Case NumberOfRounds
                    Case 1
                        ySectionOffset = gSectionSpace * 4
                    Case 2
                        ySectionOffset = gSectionSpace * 3
                    Case 3
                        ySectionOffset = gSectionSpace * 2
                    Case 4
                        ySectionOffset = gSectionSpace * 1
                    Case 5
                        ySectionOffset = gSectionSpace * 0
                End Select
            End If


            ' Each start point is the initial offset plus the user alignment, and the vertical one
            ' also adds the section offset, so every play reuses the same grid shifted down.
            xStartWhiteBall_H = gWB_Initial_H_Offset + gWB_H_Align
            yStartWhiteBall_V = gWB_Initial_V_Offset + ySectionOffset + gWB_V_Align

            xStartPowerBall_H = gMB_Initial_H_Offset + gMB_H_Align
            yStartPowerBall_V = gMB_Initial_V_Offset + ySectionOffset + gMB_V_Align

            Dim RectWhite(MaxBoardLimit) As Rectangle
            Try   ' White Balls

                ' Numbers are assigned up each column: y counts down from gWB_No_H_Rows to 0, so
                ' number 1 sits in the last row of column 0. With gWB_No_H_Rows = 1, number 1 is
                ' at y=1, 2 at y=0, and 3 starts column 1 at y=1.
                For Num = 1 To MaxBoardLimit
                    For x = 0 To gWB_No_V_Columns
                        For y = gWB_No_H_Rows To 0 Step -1
                            RectWhite(Num) = New Rectangle(xStartWhiteBall_H + gWB_H_Space * x, yStartWhiteBall_V + gWB_V_Space * y, gWB_BlockWidth, gWB_BlockHeight)
                            ' Num is advanced by hand for each box placed; the outer For only
                            ' starts the walk.
                            Num = Num + 1
                            ' After the highest number gets its box, the jump skips the rest of
                            ' the grid walk.
                            If Num = MaxBoardLimit + 1 Then
                                GoTo EndWhiteFor
                            End If
                        Next
                    Next
                Next
            Catch ex As Exception
                MsgBox("J=" & CStr(Num) & " x=" & CStr(x) & " y=" & CStr(y) & " err disc=" & Err.Description)
            End Try

EndWhiteFor:

            ' Bonus boxes follow the same column-by-column order, but their rows run only from
            ' gWB_No_H_Rows down to gRowDifference, with their own spacing and block size.
            Dim RectRed(MaxPowerBallLimit) As Rectangle
            For Num = 1 To MaxPowerBallLimit
                For x = 0 To gMB_No_V_Columns
                    For y = gWB_No_H_Rows To gRowDifference Step -1

                        RectRed(Num) = New Rectangle(xStartPowerBall_H + gMB_H_Space * x, yStartPowerBall_V + gMB_V_Space * y, gMB_BlockWidth, gMB_BlockHeight)
                        Num = Num + 1
                        If Num = MaxPowerBallLimit + 1 Then
                            GoTo EndRedFor
                        End If
                    Next
                Next
            Next
EndRedFor:

            ' The flags are rebuilt for every play so marks from one play never carry into the
            ' next section; test mode turns every flag on instead.
            If gEnablePrinterTest Then
                For Num = 1 To MaxBoardLimit
                    FillNumber(Num) = True
                Next
                For Num = 1 To MaxPowerBallLimit
                    FillPowerBallNumber(Num) = True
                Next
            Else
                For Num = 1 To MaxBoardLimit
                    FillNumber(Num) = False
                Next
                For Num = 1 To MaxPowerBallLimit
                    FillPowerBallNumber(Num) = False
                Next
            End If



            ' The split is on single spaces, so each line needs at least six fields. Val turns a
            ' field such as "07" into 7, which is then used as the array index.
            Dim Everything() As String = Split(CurrentLine, " ")


            For n = 0 To 4
                Num = Val(Everything(n))
                If NumberIsAboveTheMax(Num, MaxBoardLimit, ev) Then
                    solidBrush2.Dispose()
                    Exit Function
                End If
                FillNumber(Num) = True
            Next
            Dim MaxPowerBall As Integer

            ' A bonus number above the current limit cancels the whole print job through
            ' ev.Cancel, after telling the user which number was too high.
            MaxPowerBall = Val(Everything(5))
            If MaxPowerBall > MaxPowerBallLimit Then
                MsgBox("You are trying to print Money-Ball numbers that are higher than the Max number allowed." & vbCrLf & vbCrLf & "The Money-Ball you were trying to print was:  " & CStr(MaxPowerBall) & vbCrLf & vbCrLf & "You may be trying to print old numbers. " & vbCrLf & vbCrLf & "Please note: Mega Millions has changed the number matrix.  The highest Money-Ball now allowed is : " & CStr(MaxPowerBallLimit), vbCritical, "The Lottery Picker 2007")
                ev.Cancel = True
                solidBrush2.Dispose()
                Exit Function
            End If
            FillPowerBallNumber(MaxPowerBall) = True

            ' Only flagged boxes are filled; the rest of the slip is left as printed.
            For Num = 1 To MaxBoardLimit
                If FillNumber(Num) = True Then
                    ev.Graphics.FillRectangle(solidBrush2, RectWhite(Num))
                End If
            Next

            For Num = 1 To MaxPowerBallLimit
                If FillPowerBallNumber(Num) = True Then
                    ev.Graphics.FillRectangle(solidBrush2, RectRed(Num))
                End If
            Next

            ' Five plays fill a page, matching the five section offsets above; any remaining
            ' keepers wait for the next page call.
            If NumberOfRounds = 5 Then
                Exit While


            End If

        End While
        solidBrush2.Dispose()

    End Function


End Class
