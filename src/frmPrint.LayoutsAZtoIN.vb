#Region "Imports"
Imports System
Imports System.Windows.Forms

#End Region
Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one state setup by the current game in gGAME ("PB" or "MM") and by StateToSet.
    ''' StateToSet must equal a list entry of the form "AZ = ARIZONA" exactly, including case and
    ''' spacing. Any other game or state matches no Case and leaves the form as it was. Nothing is
    ''' assigned to the return value, so callers get Nothing.
    ''' </summary>
    Public Function CallSetUpState(ByVal StateToSet) As Object

        Select Case gGAME

            ' Each state string appears under only one game. For example, "CA = CALIFORNIA" with
            ' gGAME "PB" matches nothing and changes no control.
            Case "PB"
                Select Case StateToSet

                    Case "AZ = ARIZONA"
                        Call Setup_AZ_PrintForm()
                    Case "CO = COLORADO"
                        Call Setup_CO_PrintForm()
                    Case "CT = CONNECTICUT"
                        Call Setup_CT_PrintForm()
                    Case "DC = DISTRICT OF COLUMBIA"
                        Call Setup_DC_PrintForm()
                    Case "DE = DELAWARE"
                        Call Setup_DE_PrintForm()
                    Case "IA = IOWA"
                        Call Setup_IA_PrintForm()
                    Case "ID = IDAHO"
                        Call Setup_ID_PrintForm()
                    Case "IN = INDIANA"
                        Call Setup_IN_PrintForm()
                    Case "KS = KANSAS"
                        Call Setup_KS_PrintForm()
                    Case "KY = KENTUCKY"
                        Call Setup_KY_PrintForm()
                    Case "LA = LOUISIANA"
                        Call Setup_LA_PrintForm()
                    Case "ME = MAINE"
                        Call Setup_ME_PrintForm()
                    Case "NC = NORTH CAROLINA"
                        Call Setup_NC_PrintForm()
                    Case "MN = MINNESOTA"
                        Call Setup_MN_PrintForm()
                    Case "MO = MISSOURI"
                        Call Setup_MO_PrintForm()
                    Case "MT = MONTANA"
                        Call Setup_MT_PrintForm()
                    Case "NE = NEBRASKA"
                        Call Setup_NE_PrintForm()
                    Case "NH = NEW HAMPSHIRE"
                        Call Setup_NH_PrintForm()
                    Case "NM = NEW MEXICO"
                        Call Setup_NM_PrintForm()
                    Case "ND = NORTH DAKOTA"
                        Call Setup_ND_PrintForm()
                    Case "OK = OKLAHOMA"
                        Call Setup_OK_PrintForm()
                    Case "OR = OREGON"
                        Call Setup_OR_PrintForm()
                    Case "PA = PENNSYLVANIA"
                        Call Setup_PA_PrintForm()
                    Case "RI = RHODE ISLAND"
                        Call Setup_RI_PrintForm()
                    Case "SC = SOUTH CAROLINA"
                        Call Setup_SC_PrintForm()
                    Case "SD = SOUTH DAKOTA"
                        Call Setup_SD_PrintForm()
                    Case "TN = TENNESSEE"
                        Call Setup_TN_PrintForm()
                    Case "VI = VIRGIN ISLANDS"
                        Call Setup_VI_PrintForm()
                    Case "VT = VERMONT"
                        Call Setup_VT_PrintForm()
                    Case "WI = WISCONSIN"
                        Call Setup_WI_PrintForm()
                    Case "WV = WEST VIRGINIA"
                        Call Setup_WV_PrintForm()

                End Select

            Case "MM"
                Select Case StateToSet
                    Case "CA = CALIFORNIA"
                        Call Setup_CA_PrintForm()
                    Case "GA = GEORGIA"
                        Call Setup_GA_PrintForm()
                    Case "IL = ILLINOIS"
                        Call Setup_IL_PrintForm()
                    Case "MA = MASSACHUSETTS"
                        Call Setup_MA_PrintForm()
                    Case "MD = MARYLAND"
                        Call Setup_MD_PrintForm()
                    Case "MI = MICHIGAN"
                        Call Setup_MI_PrintForm()
                    Case "NJ = NEW JERSEY"
                        Call Setup_NJ_PrintForm()
                    Case "NY = NEW YORK"
                        Call Setup_NY_PrintForm()
                    Case "OH = OHIO"
                        Call Setup_OH_PrintForm()
                    Case "TX = TEXAS"
                        Call Setup_TX_PrintForm()
                    Case "VA = VIRGINIA"
                        Call Setup_VA_PrintForm()
                    Case "WA = WASHINGTON"
                        Call Setup_WA_PrintForm()
                End Select

        End Select

    End Function
    ''' <summary>
    ''' Ten-draw layout: RB1 to RB5 go in the left column and RB6 to RB10 in the right, all shown,
    ''' with Power Play offered and the combo hidden. Like the other setups, it only sets the
    ''' controls it names. Anything another setup changed, such as the advance-play box or RB12 and
    ''' RB26, keeps its earlier state.
    ''' </summary>
    Public Function Setup_AZ_PrintForm()
        GroubBoxPayoutOption.Visible = False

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

        chkPowerPlay.Text = "Power Play?"
        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."


    End Function
    ''' <summary>
    ''' Advance-play layout: there is no multi-draw box, and the play count comes from a 1 to 26
    ''' combo instead. Both check boxes move to x 272 and stack 18 pixels apart.
    ''' </summary>
    Public Function Setup_CO_PrintForm()

        chkAdvancePlay.Location = New Point(272, 250)
        chkPowerPlay.Location = New Point(272, 268)
        GroubBoxPayoutOption.Visible = False
        Label2.Location = New Point(160, 272)
        lblAmount.Location = New Point(160, 288)
        lblOptionalPlays.Visible = True
        ' Cleared on every call, so a check made under an earlier state does not carry into a CO
        ' print.
        chkAdvancePlay.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkAdvancePlay.Visible = True
        chkPowerPlay.Visible = True
        chkPowerPlay.Text = "Power Play?"
        chkAdvancePlay.Text = "Advance Play?"

        Dim i As Integer

        ' BeginUpdate and EndUpdate hold redrawing while the 26 items are added. Clearing first
        ' means calling this setup again does not append a second run of numbers.
        cboOptionalPlays.BeginUpdate()
        cboOptionalPlays.Items.Clear()

        ' The items are added as Integers 1 to 26, not as strings.
        For i = 1 To 26

            cboOptionalPlays.Items.Add(i)
        Next i

        cboOptionalPlays.EndUpdate()
        GroupBox1.Visible = False

        cboOptionalPlays.Visible = True

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Checking the (Advance Play) option marks the play-slip when printed, however, selecting the number of plays below is for you to calculate your cost. You must tell the clerk how many Plays you want.  Check (POWER PLAY) if you would like to multiply your winnings.  If your State is not listed, you will need to write support so your state can be added.                        Please click HELP for additional                                            information."
        lblOptionalPlays.Visible = True
        ' The Integer 1 is converted to the string "1" on assignment.
        cboOptionalPlays.Text = 1

        ' Disabled only after the value is set, so the count stays at 1 and the user cannot change
        ' it in this layout.
        cboOptionalPlays.Enabled = False


    End Function
    ''' <summary>
    ''' CT draw counts are 1, 2, 4, 8 and 10 in the left column and 12 and 26 in the right. RB3,
    ''' RB5, RB6, RB7 and RB9 are neither moved nor hidden here, so their visibility is whatever an
    ''' earlier setup left.
    ''' </summary>
    Public Function Setup_CT_PrintForm()

        GroubBoxPayoutOption.Visible = False
        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB4.Location = New Point(16, 48)
        RB8.Location = New Point(16, 64)
        RB10.Location = New Point(16, 80)


        RB12.Location = New Point(56, 16)
        RB26.Location = New Point(56, 32)


        ' The message label gets the position x 288 and the size 112 by 56 only in this layout.
        lblMessageToUser.Location = New Point(288, 264)
        lblMessageToUser.Size = New Size(112, 56)


        RB1.Visible = True
        RB2.Visible = True
        RB4.Visible = True
        RB8.Visible = True
        RB10.Visible = True
        RB12.Visible = True
        RB26.Visible = True

        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        chkPowerPlay.Text = "Power Play?"
        GroupBox1.Visible = True
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False

        cboOptionalPlays.Visible = False

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected, (YOU MAY ONLY SELECT ONE NUMBER WHEN SELECTING MULTI-DRAW ABOVE 1).  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  Please click HELP for additional information."


    End Function
    ''' <summary>
    ''' Simplest layout: no multi-draw box and no combo, only Power Play, and the amount labels take
    ''' the hidden-box position.
    ''' </summary>
    Public Function Setup_DC_PrintForm()
        GroubBoxPayoutOption.Visible = False
        ' Neither the multi-draw box nor the combo is offered, so the user picks no draw count in
        ' this layout.
        GroupBox1.Visible = False
        Label2.Location = New Point(160, 272)
        lblAmount.Location = New Point(160, 288)

        chkPowerPlay.Text = "Power Play?"
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  .  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."


    End Function
    ''' <summary>
    ''' Works like CO but with 15 play counts and without touching the advance-play box. The combo
    ''' is filled, set to 1 and disabled in the same order.
    ''' </summary>
    Public Function Setup_DE_PrintForm()

        Dim i As Integer

        GroubBoxPayoutOption.Visible = False
        Label2.Location = New Point(160, 272)
        lblAmount.Location = New Point(160, 288)

        lblOptionalPlays.Visible = True
        chkPowerPlay.Visible = True
        chkPowerPlay.Text = "Power Play?"


        cboOptionalPlays.BeginUpdate()
        cboOptionalPlays.Items.Clear()
        ' Clearing before this loop keeps repeated calls at exactly 15 items.
        For i = 1 To 15

            cboOptionalPlays.Items.Add(i)
        Next i
        cboOptionalPlays.EndUpdate()
        GroupBox1.Visible = False

        cboOptionalPlays.Visible = True
        cboOptionalPlays.Text = 1

        cboOptionalPlays.Enabled = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True

    End Function
    ''' <summary>
    ''' Draw counts 1 to 5 go on the left, plus 10 alone at the top of the right column. Power Play
    ''' is hidden and the box caption is replaced.
    ''' </summary>
    Public Function Setup_IA_PrintForm()
        GroubBoxPayoutOption.Visible = False
        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)

        RB10.Location = New Point(56, 16)


        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB10.Visible = True

        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        chkPowerPlay.Visible = False
        ' The caption set here remains when a later setup shows the box again, because no other
        ' setup in this file sets GroupBox1.Text.
        GroupBox1.Text = "Milti-Draw"
        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Milti-Draw), select how many times you would like to play the numbers you have selected.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True

    End Function
    ''' <summary>
    ''' Same draw buttons as IA, but Power Play is shown and the box caption is left as it is.
    ''' </summary>
    Public Function Setup_ID_PrintForm()
        GroubBoxPayoutOption.Visible = False

        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)

        RB10.Location = New Point(56, 16)


        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB10.Visible = True
        chkPowerPlay.Text = "Power Play?"
        GroupBox1.Visible = True
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function
    ''' <summary>
    ''' All ten draw counts as in AZ, but with Power Play hidden.
    ''' </summary>
    Public Function Setup_IN_PrintForm()

        GroubBoxPayoutOption.Visible = False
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
        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False

        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True

    End Function
End Class
