Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays the form out for KS. It hides the payout box, places seven buttons (five in the left
    ''' column, two in the right), shows them and the Power Play box, hides the combo and writes the
    ''' instructions. The WithEvents control fields are Nothing until the form's controls are
    ''' created, so calling this earlier throws a NullReferenceException.
    ''' </summary>
    Public Function Setup_KS_PrintForm()
        Me.GroubBoxPayoutOption.Visible = False

        ' These are the same coordinates every layout uses, so the amount labels stay put whatever
        ' state is chosen.
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        ' Left column: x=16, with y rising by 16 per row. RB1 sits at 16 and RB5 at 80, which
        ' gives five rows.
        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB3.Location = New System.Drawing.Point(16, 48)
        Me.RB4.Location = New System.Drawing.Point(16, 64)
        Me.RB5.Location = New System.Drawing.Point(16, 80)
        ' The right column starts again at y=16, beside RB1, and RB15 takes its second row at
        ' y=32.
        Me.RB10.Location = New System.Drawing.Point(56, 16)
        Me.RB15.Location = New System.Drawing.Point(56, 32)
        'New stuff =
        Me.RB1.Visible = True
        Me.RB2.Visible = True
        Me.RB3.Visible = True
        Me.RB4.Visible = True
        Me.RB5.Visible = True
        Me.RB10.Visible = True
        Me.RB15.Visible = True

        ' The check-box caption is reset on every layout, so a state-specific caption never
        ' carries over from an earlier call.
        Me.chkPowerPlay.Text = "Power Play?"
        Me.GroupBox1.Visible = True
        Me.chkPowerPlay.Visible = True
        Me.cboOptionalPlays.Visible = False
        ' The text refers to the group as "(Multi Draw)". This layout doesn't set GroupBox1.Text,
        ' so the group's title at this point is whatever the designer or an earlier layout left it
        ' as.
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for KS
    End Function

    ''' <summary>
    ''' Lays the form out for KY. It uses six buttons: RB1, RB2, RB4, RB6 and RB10 fill the five
    ''' left rows (y=16 to 80), and RB26 sits alone at the top of the right column.
    ''' </summary>
    Public Function Setup_KY_PrintForm()
        Me.GroubBoxPayoutOption.Visible = False

        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        ' RB4 takes the third row here, whereas RB3 holds that row in the KS layout. Row positions
        ' belong to each layout, not to a button, which is why every method sets every location it
        ' needs.
        Me.RB4.Location = New System.Drawing.Point(16, 48)
        Me.RB6.Location = New System.Drawing.Point(16, 64)
        Me.RB10.Location = New System.Drawing.Point(16, 80)
        ' RB26 is the only button in the right column, at (56, 16).
        Me.RB26.Location = New System.Drawing.Point(56, 16)


        Me.RB1.Visible = True 'New stuff
        Me.RB2.Visible = True
        Me.RB4.Visible = True
        Me.RB6.Visible = True
        Me.RB10.Visible = True
        Me.RB26.Visible = True
        Me.chkPowerPlay.Text = "Power Play?"
        Me.GroupBox1.Visible = True
        Me.chkPowerPlay.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for KY
    End Function

    ''' <summary>
    ''' Lays the form out for LA. It uses the same grid as KS, five buttons on the left and two on
    ''' the right, but RB20 takes the right column's second row where KS puts RB15.
    ''' </summary>
    Public Function Setup_LA_PrintForm()
        Me.GroubBoxPayoutOption.Visible = False

        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB3.Location = New System.Drawing.Point(16, 48)
        Me.RB4.Location = New System.Drawing.Point(16, 64)
        Me.RB5.Location = New System.Drawing.Point(16, 80)
        Me.RB10.Location = New System.Drawing.Point(56, 16)
        ' RB20 goes to (56, 32), the point RB15 occupies in the KS and MO layouts.
        Me.RB20.Location = New System.Drawing.Point(56, 32)

        Me.RB1.Visible = True 'New stuff
        Me.RB2.Visible = True
        Me.RB3.Visible = True
        Me.RB4.Visible = True
        Me.RB5.Visible = True
        Me.RB10.Visible = True
        Me.RB20.Visible = True
        Me.chkPowerPlay.Text = "Power Play?"
        Me.GroupBox1.Visible = True
        Me.chkPowerPlay.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for LA

    End Function

    ''' <summary>
    ''' Lays the form out for ME. It uses twelve buttons in two six-row columns (y=16 to 96), grows
    ''' GroupBox1 to fit the extra row, writes the instructions and makes that label visible.
    ''' </summary>
    Public Function Setup_ME_PrintForm()
        Me.GroubBoxPayoutOption.Visible = False

        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB3.Location = New System.Drawing.Point(16, 48)
        Me.RB4.Location = New System.Drawing.Point(16, 64)
        Me.RB5.Location = New System.Drawing.Point(16, 80)
        ' RB6 opens a sixth left row at y=96, one step below the y=80 where five-row layouts stop.
        Me.RB6.Location = New System.Drawing.Point(16, 96)
        Me.RB7.Location = New System.Drawing.Point(56, 16)
        Me.RB8.Location = New System.Drawing.Point(56, 32)
        Me.RB9.Location = New System.Drawing.Point(56, 48)
        Me.RB10.Location = New System.Drawing.Point(56, 64)
        Me.RB15.Location = New System.Drawing.Point(56, 80)
        Me.RB20.Location = New System.Drawing.Point(56, 96)
        ' Height 120 keeps the y=96 row inside the group box. The value stays for later layouts,
        ' because only the NC and NE layouts set the height again (to 90).
        Me.GroupBox1.Height = 120


        Me.RB1.Visible = True 'New stuff
        Me.RB2.Visible = True
        Me.RB3.Visible = True
        Me.RB4.Visible = True
        Me.RB5.Visible = True
        Me.RB6.Visible = True
        Me.RB7.Visible = True
        Me.RB8.Visible = True
        Me.RB9.Visible = True
        Me.RB10.Visible = True
        Me.RB15.Visible = True
        Me.RB20.Visible = True
        ' The labels are moved after the buttons here, not before. The order makes no difference,
        ' since each call sets an absolute position.
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.chkPowerPlay.Text = "Power Play?"
        Me.GroupBox1.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for ME
        ' Forces the instructions label visible, so the text written above shows even if an
        ' earlier state left the label hidden.
        Me.lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' Lays the form out for NC. It uses eight buttons in a 4-by-2 grid (y=16 to 64 in both
    ''' columns) and sets GroupBox1's height to 90.
    ''' </summary>
    Public Function Setup_NC_PrintForm()
        Me.GroubBoxPayoutOption.Visible = False

        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB4.Location = New System.Drawing.Point(16, 48)
        Me.RB6.Location = New System.Drawing.Point(16, 64)
        ' Unlike the five-row layouts, the right column starts at the fifth button. RB8 moves to
        ' (56, 16) and RB10 drops to the second right row.
        Me.RB8.Location = New System.Drawing.Point(56, 16)
        Me.RB10.Location = New System.Drawing.Point(56, 32)
        Me.RB26.Location = New System.Drawing.Point(56, 48)
        ' RB52 fills the last right row at y=64, level with RB6 on the left.
        Me.RB52.Location = New System.Drawing.Point(56, 64)


        Me.RB1.Visible = True 'New stuff
        Me.RB2.Visible = True
        Me.RB4.Visible = True
        Me.RB6.Visible = True
        Me.RB8.Visible = True
        Me.RB10.Visible = True
        Me.RB26.Visible = True
        Me.RB52.Visible = True
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        ' A height of 90 fits four rows whose last row is at y=64. This undoes the 120 left behind
        ' by an earlier ME or NH layout.
        Me.GroupBox1.Height = 90
        Me.chkPowerPlay.Text = "Power Play?"
        Me.GroupBox1.Visible = True
        Me.chkPowerPlay.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for NC

    End Function

    ''' <summary>
    ''' Lays the form out for MN. It uses eight buttons: RB1 to RB5 in five left rows, and RB6 to
    ''' RB8 in the top three right rows. It renames the group "Draws" and writes instructions that
    ''' refer to "(Draws)" to match.
    ''' </summary>
    Public Function Setup_MN_PrintForm()
        Me.GroubBoxPayoutOption.Visible = False

        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB3.Location = New System.Drawing.Point(16, 48)
        Me.RB4.Location = New System.Drawing.Point(16, 64)
        Me.RB5.Location = New System.Drawing.Point(16, 80)
        ' RB6 and RB7 go to the right column here, while ME and NH put them at the bottom of the
        ' left column and the top of the right.
        Me.RB6.Location = New System.Drawing.Point(56, 16)
        Me.RB7.Location = New System.Drawing.Point(56, 32)
        Me.RB8.Location = New System.Drawing.Point(56, 48)
        Me.RB1.Visible = True 'New stuff
        Me.RB2.Visible = True
        Me.RB3.Visible = True
        Me.RB4.Visible = True
        Me.RB5.Visible = True
        Me.RB6.Visible = True
        Me.RB7.Visible = True
        Me.RB8.Visible = True
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.chkPowerPlay.Text = "Power Play?"
        ' This title remains after the call. Only the MO layout sets the title back to "Multi
        ' Draw", so later layouts other than MO still show "Draws".
        Me.GroupBox1.Text = "Draws"
        Me.GroupBox1.Visible = True
        Me.chkPowerPlay.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Draws), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for Minnesota
        ' The label is forced visible, as in the ME, NE, NH and NM layouts.
        Me.lblOptionalPlays.Visible = True

    End Function

    ''' <summary>
    ''' Lays the form out for MO. It uses the same seven buttons and coordinates as the KS layout,
    ''' and also sets the group title to "Multi Draw", which puts back the title an earlier MN
    ''' layout changed.
    ''' </summary>
    Public Function Setup_MO_PrintForm()
        Me.GroubBoxPayoutOption.Visible = False
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB3.Location = New System.Drawing.Point(16, 48)
        Me.RB4.Location = New System.Drawing.Point(16, 64)
        Me.RB5.Location = New System.Drawing.Point(16, 80)
        Me.RB10.Location = New System.Drawing.Point(56, 16)
        Me.RB15.Location = New System.Drawing.Point(56, 32)
        'New stuff
        Me.RB1.Visible = True
        Me.RB2.Visible = True
        Me.RB3.Visible = True
        Me.RB4.Visible = True
        Me.RB5.Visible = True
        Me.RB10.Visible = True
        Me.RB15.Visible = True
        Me.chkPowerPlay.Text = "Power Play?"
        ' Of all the layouts, only this one sets the title to "Multi Draw", so after this call the
        ' group's title matches the "(Multi Draw)" wording in the instructions.
        Me.GroupBox1.Text = "Multi Draw"
        Me.GroupBox1.Visible = True
        Me.chkPowerPlay.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." ' This is needed for Missouri

    End Function

    Public Function Setup_MT_PrintForm()
    End Function

    ''' <summary>
    ''' Lays the form out for NE. It uses the same 4-by-2 grid and height of 90 as the NC layout,
    ''' but the lower right rows hold RB16 and RB24 instead of RB26 and RB52, and the instructions
    ''' label is made visible.
    ''' </summary>
    Public Function Setup_NE_PrintForm()

        Me.GroubBoxPayoutOption.Visible = False
        Me.GroubBoxPayoutOption.Visible = False
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB4.Location = New System.Drawing.Point(16, 48)
        Me.RB6.Location = New System.Drawing.Point(16, 64)
        Me.RB8.Location = New System.Drawing.Point(56, 16)
        Me.RB10.Location = New System.Drawing.Point(56, 32)
        ' RB16 takes (56, 48) and RB24 takes (56, 64), the points the NC layout gives to RB26 and
        ' RB52.
        Me.RB16.Location = New System.Drawing.Point(56, 48)
        Me.RB24.Location = New System.Drawing.Point(56, 64)
        Me.RB1.Visible = True 'New stuff
        Me.RB2.Visible = True
        Me.RB4.Visible = True
        Me.RB6.Visible = True
        Me.RB8.Visible = True
        Me.RB10.Visible = True
        Me.RB16.Visible = True
        Me.RB24.Visible = True
        Me.chkPowerPlay.Text = "Power Play?"
        ' Sets the height to 90 to fit the four rows, overriding any 120 left by a six-row layout.
        Me.GroupBox1.Height = 90
        Me.GroupBox1.Visible = True
        Me.chkPowerPlay.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for Nebraska
        Me.lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' Lays the form out for NH. Its grid is identical to the ME layout: twelve buttons, six rows
    ''' per column, the group box grown to 120, and the instructions shown.
    ''' </summary>
    Public Function Setup_NH_PrintForm()

        Me.GroubBoxPayoutOption.Visible = False

        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB3.Location = New System.Drawing.Point(16, 48)
        Me.RB4.Location = New System.Drawing.Point(16, 64)
        Me.RB5.Location = New System.Drawing.Point(16, 80)
        Me.RB6.Location = New System.Drawing.Point(16, 96)
        Me.RB7.Location = New System.Drawing.Point(56, 16)
        Me.RB8.Location = New System.Drawing.Point(56, 32)
        Me.RB9.Location = New System.Drawing.Point(56, 48)
        Me.RB10.Location = New System.Drawing.Point(56, 64)
        Me.RB15.Location = New System.Drawing.Point(56, 80)
        Me.RB20.Location = New System.Drawing.Point(56, 96)
        ' The height has to be at least this large for the y=96 row in both columns to appear
        ' inside the group box.
        Me.GroupBox1.Height = 120


        Me.RB1.Visible = True 'New stuff
        Me.RB2.Visible = True
        Me.RB3.Visible = True
        Me.RB4.Visible = True
        Me.RB5.Visible = True
        Me.RB6.Visible = True
        Me.RB7.Visible = True
        Me.RB8.Visible = True
        Me.RB9.Visible = True
        Me.RB10.Visible = True
        Me.RB15.Visible = True
        Me.RB20.Visible = True
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.chkPowerPlay.Text = "Power Play?"
        Me.GroupBox1.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for NH
        Me.lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' Lays the form out for NM. It uses six buttons: RB1 to RB5 fill the five left rows, and RB10
    ''' sits alone at the top of the right column. It then shows the instructions label.
    ''' </summary>
    Public Function Setup_NM_PrintForm()
        Me.GroubBoxPayoutOption.Visible = False

        Me.GroubBoxPayoutOption.Visible = False
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB3.Location = New System.Drawing.Point(16, 48)
        Me.RB4.Location = New System.Drawing.Point(16, 64)
        Me.RB5.Location = New System.Drawing.Point(16, 80)
        ' RB10 is the only button in the right column, at (56, 16).
        Me.RB10.Location = New System.Drawing.Point(56, 16)
        'New stuff
        Me.RB1.Visible = True
        Me.RB2.Visible = True
        Me.RB3.Visible = True
        Me.RB4.Visible = True
        Me.RB5.Visible = True
        Me.RB10.Visible = True
        Me.chkPowerPlay.Text = "Power Play?"
        Me.GroupBox1.Visible = True
        Me.chkPowerPlay.Visible = True
        Me.cboOptionalPlays.Visible = False
        Me.lblOptionalPlays.Text = _
            "On the left, check the numbers you would like to print.  " & _
            "Under (Multi Draw), select how many times you would like to " & _
            "play the numbers you have selected.  Check (POWER PLAY) if " & _
            "you would like to multiply your winnings.  Under (State Slips " & _
            "to Print) select the state in which you’re playing for accurate " & _
            "printing.  If your State is not listed, you will need to write " & _
            "support so your state can be added.  Please click HELP for additional information." 'This is needed for New Mexico
        ' The label is forced visible so that the instructions written just above are shown.
        Me.lblOptionalPlays.Visible = True
    End Function
End Class
