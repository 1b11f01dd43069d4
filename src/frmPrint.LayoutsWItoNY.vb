Option Strict On
Option Explicit On

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Radio buttons are laid out on a grid of two columns at x=16 and x=56, with rows at y=16, 32,
    ''' 48, 64 and 80. Five buttons fill the first column, so RB6 at (56,16) opens the second. The
    ''' setups only show buttons and never hide them, except NJ hiding RB9 and RB10, so a button
    ''' shown by an earlier setup stays visible unless something else hides it.
    ''' </summary>
    Public Function Setup_WI_PrintForm() As Object
        GroubBoxPayoutOption.Visible = False

        ' The standard label position, used whenever GroupBox1 stays visible.
        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB6.Location = New Point(56, 16)
        RB7.Location = New Point(56, 32)
        RB8.Location = New Point(56, 48)

        ' Eight buttons: five fill column one and RB6 to RB8 take the top three slots of column
        ' two.
        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        RB7.Visible = True
        RB8.Visible = True

        ' The caption is set before the check box is shown, so a "Megaplier?" caption left by
        ' another setup never appears here.
        chkPowerPlay.Text = "Power Play?"
        GroupBox1.Text = "# of Draws"

        GroupBox1.Visible = True
        chkPowerPlay.Visible = True

        cboOptionalPlays.Visible = False
        ' The line continuations join into one string at compile time. This setup never sets
        ' lblOptionalPlays.Visible, so the label keeps whatever visibility an earlier setup gave
        ' it.
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under " & _
            "(# of Draws), select how many times you would like to play the numbers you have selected." & _
            "  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to" & _
            " Print) select the state in which you’re playing for accurate printing.  If your St" & _
            "ate is not listed, you will need to write support so your state can be added.  Ple" & _
            "ase click HELP for additional information."
    End Function
    ''' <summary>
    ''' Seven buttons (RB1, RB2, RB4, RB8, RB10, RB12, RB24) fill column one and the top two slots
    ''' of column two. GroupBox1's caption is not set here, so it keeps the caption of the previous
    ''' setup even though the instructions refer to "(Multi Draw)".
    ''' </summary>
    Public Function Setup_WV_PrintForm() As Object
        GroubBoxPayoutOption.Visible = False

        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        ' RB4 goes to y=48 here but to y=64 in the other setups. A shared button's position
        ' therefore depends on which setup ran last, so each setup must place every button it
        ' shows.
        RB4.Location = New Point(16, 48)
        RB8.Location = New Point(16, 64)
        RB10.Location = New Point(16, 80)
        RB12.Location = New Point(56, 16)
        RB24.Location = New Point(56, 32)

        RB1.Visible = True
        RB2.Visible = True
        RB4.Visible = True
        RB8.Visible = True
        RB10.Visible = True
        RB12.Visible = True
        RB24.Visible = True

        chkPowerPlay.Text = "Power Play?"

        GroupBox1.Visible = True
        chkPowerPlay.Visible = True

        cboOptionalPlays.Visible = False

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under " & _
            "(Multi Draw), select how many times you would like to play the numbers you have s" & _
            "elected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (" & _
            "State Slips to Print) select the state in which you’re playing for accurate printi" & _
            "ng.  If your State is not listed, you will need to write support so your state can" & _
            " be added.  Please click HELP for additional information."

        lblOptionalPlays.Visible = True
    End Function
    ''' <summary>
    ''' Ten buttons fill both columns, with RB16 and RB20 taking the last two slots of column two.
    ''' The draw choice is captioned "Advance Play" and no multiplier option is shown.
    ''' </summary>
    Public Function Setup_CA_PrintForm() As Object
        GroubBoxPayoutOption.Visible = False

        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB6.Location = New Point(56, 16)
        RB7.Location = New Point(56, 32)
        RB8.Location = New Point(56, 48)
        RB16.Location = New Point(56, 64)
        RB20.Location = New Point(56, 80)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        RB7.Visible = True
        RB8.Visible = True
        RB16.Visible = True
        RB20.Visible = True

        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        ' The check box is hidden but still given the "Megaplier?" caption. That caption only
        ' appears if later code shows the box without resetting its text.
        chkPowerPlay.Visible = False
        chkPowerPlay.Text = "Megaplier?"

        GroupBox1.Text = "Advance Play"

        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under " & _
            "(Advance Play), select how many times you would like to play the numbers you have" & _
            " selected.  Under (State Slips to Print) select the state in which you’re playing" & _
            " for accurate printing.  If your State is not listed, you will need to write supp" & _
            "ort so your state can be added.  Please click HELP for additional information."

        lblOptionalPlays.Visible = True
    End Function
    ''' <summary>
    ''' The payout group is shown, and RB1 to RB10 fill the full two-by-five grid in order.
    ''' GroupBox1's caption, chkPowerPlay's caption and lblOptionalPlays.Visible are all left as the
    ''' previous setup set them.
    ''' </summary>
    Public Function Setup_GA_PrintForm() As Object
        GroubBoxPayoutOption.Visible = True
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

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under " & _
            "(Multi Draw), select how many times you would like to play the numbers you have " & _
            "selected.  Select the PayOut Option you would like,(Cash or Annual).  Under (Stat" & _
            "e Slips to Print) select the state in which you’re playing for accurate printing." & _
            "  If your State is not listed, you will need to write support so your state can be" & _
            " added.  Please click HELP for additional information."
    End Function
    ''' <summary>
    ''' Replaces the radio-button group with a disabled combo box plus a "Multi Draw?" check box,
    ''' and moves the amount labels to the alternate position shared with MI.
    ''' </summary>
    Public Function Setup_IL_PrintForm() As Object
        GroubBoxPayoutOption.Visible = False

        ' Label2 and lblAmount move together here, keeping lblAmount 16 pixels below Label2, and
        ' chkAdvancePlay is placed at (272,250).
        Label2.Location = New Point(160, 272)
        lblAmount.Location = New Point(160, 288)
        chkAdvancePlay.Location = New Point(272, 250)

        lblOptionalPlays.Visible = True

        chkPowerPlay.Visible = False
        ' The check box is reset to unchecked on every call, so a check left from an earlier
        ' screen does not carry into this layout.
        chkAdvancePlay.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkAdvancePlay.Visible = True
        chkAdvancePlay.Text = "Multi Draw?"

        Dim Cnt As Integer
        ' BeginUpdate and EndUpdate suppress repainting while the items are added. Clear runs
        ' first so that repeated calls rebuild the list instead of appending a second run of 1 to
        ' 15.
        cboOptionalPlays.BeginUpdate()
        cboOptionalPlays.Items.Clear()
        ' Adds the Integer values 1 through 15, giving 15 entries; the instructions text speaks of
        ' 2 to 15 drawings for the multi-draw case.
        For Cnt = 1 To 15
            cboOptionalPlays.Items.Add(Cnt)
        Next
        cboOptionalPlays.EndUpdate()

        GroupBox1.Visible = False
        cboOptionalPlays.Visible = True
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Checking the" & _
            " (Multi Draw) option marks the play-slip when printed. You may then tell the stor" & _
            "e clerk how many draws you would like your numbers to be valid for (2 – 15 drawin" & _
            "gs).  Under (State Slips to Print) select the state in which you’re playing for a" & _
            "ccurate printing.  If your State is not listed, you will need to write support so" & _
            " your state can be added." & _
            "                                                Please click HELP for additiona" & _
            "l information."

        ' Setting Text to "1" and then disabling the box fixes the displayed count at 1; the user
        ' cannot pick another entry while it stays disabled.
        cboOptionalPlays.Text = "1"
        cboOptionalPlays.Enabled = False

    End Function
    ''' <summary>
    ''' Positions five buttons in column one plus RB6 at (56,16), and captions the group "No. of
    ''' Draws".
    ''' </summary>
    Public Function Setup_MA_PrintForm() As Object
        GroubBoxPayoutOption.Visible = False

        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB6.Location = New Point(56, 16)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        ' RB7 is made visible but not positioned in this setup, so it appears wherever the
        ' designer or an earlier setup last placed it.
        RB7.Visible = True

        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        chkPowerPlay.Visible = False
        chkPowerPlay.Text = "Megaplier?"

        GroupBox1.Text = "No. of Draws"

        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under " & _
            "(No. of Draws), select how many times you would like to play the numbers you have" & _
            " selected.  Under (State Slips to Print) select the state in which you’re playing" & _
            " for accurate printing.  If your State is not listed, you will need to write supp" & _
            "ort so your state can be added.  Please click HELP for additional information."

        lblOptionalPlays.Visible = True
    End Function
    ''' <summary>
    ''' Seven buttons: RB1 to RB5 fill column one, and RB10 and RB15 take the top two slots of
    ''' column two. The payout group is hidden at the end rather than the start, which gives the
    ''' same result because nothing in between reads it.
    ''' </summary>
    Public Function Setup_MD_PrintForm() As Object
        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB10.Location = New Point(56, 16)
        RB15.Location = New Point(56, 32)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB10.Visible = True
        RB15.Visible = True


        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        chkPowerPlay.Visible = False
        chkPowerPlay.Text = "Megaplier?"

        GroupBox1.Text = "# of Draws"

        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under " & _
            "(# of Draws), select how many times you would like to play the numbers you have s" & _
            "elected.  Under (State Slips to Print) select the state in which you’re playing f" & _
            "or accurate printing.  If your State is not listed, you will need to write suppor" & _
            "t so your state can be added.  Please click HELP for additional information."

        lblOptionalPlays.Visible = True
        ' Hiding the payout group here gives the same result as hiding it first, as the other
        ' setups do.
        GroubBoxPayoutOption.Visible = False
    End Function
    ''' <summary>
    ''' Follows the IL setup step for step, except the combo box holds 1 to 20 and the instructions
    ''' omit the sentence about writing to support.
    ''' </summary>
    Public Function Setup_MI_PrintForm() As Object
        GroubBoxPayoutOption.Visible = False
        Label2.Location = New Point(160, 272)
        lblAmount.Location = New Point(160, 288)
        chkAdvancePlay.Location = New Point(272, 250)

        lblOptionalPlays.Visible = True

        chkPowerPlay.Visible = False
        chkAdvancePlay.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkAdvancePlay.Visible = True
        chkAdvancePlay.Text = "Multi Draw?"

        Dim cntMI As Integer
        cboOptionalPlays.BeginUpdate()
        cboOptionalPlays.Items.Clear()
        ' Twenty Integer entries, 1 through 20; as with IL, Clear runs first so repeated calls do
        ' not duplicate them.
        For cntMI = 1 To 20
            cboOptionalPlays.Items.Add(cntMI)
        Next
        cboOptionalPlays.EndUpdate()

        GroupBox1.Visible = False
        cboOptionalPlays.Visible = True
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Checking the" & _
            " (Multi Draw) option marks the play-slip when printed. You may then tell the stor" & _
            "e clerk how many draws you would like your numbers to be valid for (2 – 20 drawin" & _
            "gs).  Under (State Slips to Print) select the state in which you’re playing for a" & _
            "ccurate printing." & _
            "                                                Please click HELP for additiona" & _
            "l information."

        cboOptionalPlays.Text = "1"
        cboOptionalPlays.Enabled = False

    End Function
    ''' <summary>
    ''' Places RB1 to RB8 on the same grid as the WI setup. It is the only setup that hides radio
    ''' buttons, turning off RB9 and RB10, which GA shows in column two. GroupBox1's caption is not
    ''' set here.
    ''' </summary>
    Public Function Setup_NJ_PrintForm() As Object
        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB6.Location = New Point(56, 16)
        RB7.Location = New Point(56, 32)
        RB8.Location = New Point(56, 48)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        RB7.Visible = True
        RB8.Visible = True
        ' Only RB9 and RB10 are hidden. Any other button made visible earlier, such as RB15 or
        ' RB26, stays shown.
        RB9.Visible = False
        RB10.Visible = False


        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        ' The label is hidden here and shown again after its text is replaced below, so it ends up
        ' visible.
        lblOptionalPlays.Visible = False

        chkPowerPlay.Visible = False
        GroupBox1.Visible = True
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under " & _
            "(Multi Draw), select how many times you would like to play the numbers you have " & _
            "selected.  Select the PayOut Option you would like,(Cash or Annuity).  Under (Sta" & _
            "te Slips to Print) select the state in which you’re playing for accurate printing" & _
            ".  If your State is not listed, you will need to write support so your state can " & _
            "be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
        ' Shown because the instructions above ask for a cash or annuity payout choice.
        GroubBoxPayoutOption.Visible = True
        cboOptionalPlays.Visible = False
    End Function
    ''' <summary>
    ''' Eight buttons: RB1 to RB5 fill column one, and RB10, RB15 and RB26 take the top three slots
    ''' of column two. The group is captioned "Multi Draws" and the payout group is shown.
    ''' </summary>
    Public Function Setup_NY_PrintForm() As Object
        RB1.Location = New Point(16, 16)
        RB2.Location = New Point(16, 32)
        RB3.Location = New Point(16, 48)
        RB4.Location = New Point(16, 64)
        RB5.Location = New Point(16, 80)
        RB10.Location = New Point(56, 16)
        RB15.Location = New Point(56, 32)
        RB26.Location = New Point(56, 48)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB10.Visible = True
        RB15.Visible = True
        RB26.Visible = True


        Label2.Location = New Point(32, 318)
        lblAmount.Location = New Point(32, 334)

        chkPowerPlay.Visible = False
        chkPowerPlay.Text = "Megaplier?"

        GroupBox1.Text = "Multi Draws"

        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False

        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under " & _
            "(Multi Draws), select how many times you would like to play the numbers you have" & _
            " selected.  Select the PayOut Option you would like,(Cash or Annual).  Under (Sta" & _
            "te Slips to Print) select the state in which you’re playing for accurate printing" & _
            ".  If your State is not listed, you will need to write support so your state can " & _
            "be added.  Please click HELP for additional information."

        lblOptionalPlays.Visible = True
        ' Shown last, after the instructions that ask for a cash or annual payout choice.
        GroubBoxPayoutOption.Visible = True
    End Function
End Class
