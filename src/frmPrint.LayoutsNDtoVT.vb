Imports System.Xml.XPath
Imports System.Collections.Hashtable
Imports System.Math

Imports CrystalDecisions.Shared

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

#Region "Setup Forms"

#Region "Setup_New_Forms"

    ''' <summary>
    ''' Nine buttons, with RB1 to RB5 down the first column and RB6 to RB9 down the second.
    ''' GroupBox1's height is not set, so it keeps whatever an earlier call gave it. The method is
    ''' run for its effect on the controls and assigns no return value.
    ''' </summary>
    Public Function Setup_ND_PrintForm()

        GroubBoxPayoutOption.Visible = False
        ' Grid rule used by every layout: the button in column c (0 or 1) and row r sits at x = 16
        ' + 40c, y = 16 + 16r. For example, column 0, row 4 gives (16, 80).
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        RB3.Location = New System.Drawing.Point(16, 48)
        RB4.Location = New System.Drawing.Point(16, 64)
        RB5.Location = New System.Drawing.Point(16, 80)

        ' The second column starts again at row 0, y 16, so it lines up beside RB1.
        RB6.Location = New System.Drawing.Point(56, 16)
        RB7.Location = New System.Drawing.Point(56, 32)
        RB8.Location = New System.Drawing.Point(56, 48)
        RB9.Location = New System.Drawing.Point(56, 64)

        ' Placing a button does not show it; only buttons set visible here appear. Because nothing
        ' is hidden, RB10 and higher keep whatever visibility they had before.
        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        RB7.Visible = True
        RB8.Visible = True
        RB9.Visible = True

        ' Every layout moves these two labels to the same points, 16 pixels apart, so the amount
        ' line sits in one place for any state.
        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)

        chkPowerPlay.Text = "Power Play?"
        ' This caption matches the "(# of Draws)" wording in the instructions below. Only ND, PA
        ' and SD set the caption; other layouts keep the previous one.
        GroupBox1.Text = "# of Draws"

        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False
        cboOptionalPlays.Visible = False
        ' The text repeats the group's caption in parentheses so the user can find the right box.
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (# of Draws), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' Ten buttons, six in the first column and four in the second. The sixth row needs a taller
    ''' group, so the height is raised to 120.
    ''' </summary>
    Public Function Setup_OK_PrintForm()

        GroubBoxPayoutOption.Visible = False
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        RB3.Location = New System.Drawing.Point(16, 48)
        RB4.Location = New System.Drawing.Point(16, 64)
        RB5.Location = New System.Drawing.Point(16, 80)
        ' RB6 is row 5: y = 16 + 16×5 = 96, the lowest slot any layout uses.
        RB6.Location = New System.Drawing.Point(16, 96)

        RB7.Location = New System.Drawing.Point(56, 16)
        RB8.Location = New System.Drawing.Point(56, 32)
        RB9.Location = New System.Drawing.Point(56, 48)
        RB10.Location = New System.Drawing.Point(56, 64)

        ' A height of 120 leaves room below the row whose top is at 96. Without it, a shorter
        ' height left by OR would hide RB6.
        GroupBox1.Height = CInt(120)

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

        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)

        chkPowerPlay.Text = "Power Play?"

        GroupBox1.Visible = True
        cboOptionalPlays.Visible = False
        cboOptionalPlays.Visible = False
        ' The caption is not set here, so the "(Multi Draw)" heading relies on whatever caption
        ' GroupBox1 already has.
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' Four buttons in one column. The group is cut to 90, the only layout that sets a height below
    ''' 120, and chkPowerPlay is shown explicitly.
    ''' </summary>
    Public Function Setup_OR_PrintForm()

        GroubBoxPayoutOption.Visible = False
        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        RB3.Location = New System.Drawing.Point(16, 48)
        RB4.Location = New System.Drawing.Point(16, 64)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True

        chkPowerPlay.Text = "Power Play?"

        ' Four rows end at y 64, so 90 is enough. Without this line, a 120 left by OK, SC or VT
        ' would stay.
        GroupBox1.Height = CInt(90)
        GroupBox1.Visible = True
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
    End Function

    ''' <summary>
    ''' Six buttons placed by list order, not by their numbers. RB1, RB2, RB5, RB10 and RB20 take
    ''' rows 0 to 4 of the first column, and RB26 takes the top of the second. The height is left
    ''' unchanged.
    ''' </summary>
    Public Function Setup_PA_PrintForm()

        GroubBoxPayoutOption.Visible = False
        GroubBoxPayoutOption.Visible = False
        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        ' RB5 takes the third slot (y 48) because RB3 and RB4 are not placed or shown by this
        ' layout.
        RB5.Location = New System.Drawing.Point(16, 48)
        RB10.Location = New System.Drawing.Point(16, 64)
        RB20.Location = New System.Drawing.Point(16, 80)
        ' Five rows fill the first column up to y 80, so the sixth button starts column two.
        RB26.Location = New System.Drawing.Point(56, 16)

        RB1.Visible = True
        RB2.Visible = True
        RB5.Visible = True
        RB10.Visible = True
        RB20.Visible = True
        RB26.Visible = True

        chkPowerPlay.Text = "Power Play?"
        ' A shortened form of the "(Advanced Draws)" heading used in the instruction text.
        GroupBox1.Text = "Adv. Draws"

        GroupBox1.Visible = True
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Advanced Draws), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' Seven buttons. RB1, RB2, RB4, RB6 and RB8 go down the first column, then RB10 and RB26 go at
    ''' the top of the second. RB3, RB5, RB7 and RB9 are neither moved nor shown.
    ''' </summary>
    Public Function Setup_RI_PrintForm()

        GroubBoxPayoutOption.Visible = False
        GroubBoxPayoutOption.Visible = False
        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        RB4.Location = New System.Drawing.Point(16, 48)
        RB6.Location = New System.Drawing.Point(16, 64)
        RB8.Location = New System.Drawing.Point(16, 80)
        ' The first column holds five rows (y 16 to 80), so RB10 goes to row 0 of column two.
        RB10.Location = New System.Drawing.Point(56, 16)
        RB26.Location = New System.Drawing.Point(56, 32)

        RB1.Visible = True
        RB2.Visible = True
        RB4.Visible = True
        RB6.Visible = True
        RB8.Visible = True
        RB10.Visible = True
        RB26.Visible = True

        chkPowerPlay.Text = "Power Play?"

        GroupBox1.Visible = True
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' Twelve buttons, the fullest grid, with six rows in each column. RB15 and RB20 finish the
    ''' second column at y 80 and 96.
    ''' </summary>
    Public Function Setup_SC_PrintForm()

        GroubBoxPayoutOption.Visible = False
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        RB3.Location = New System.Drawing.Point(16, 48)
        RB4.Location = New System.Drawing.Point(16, 64)
        RB5.Location = New System.Drawing.Point(16, 80)
        RB6.Location = New System.Drawing.Point(16, 96)

        RB7.Location = New System.Drawing.Point(56, 16)
        RB8.Location = New System.Drawing.Point(56, 32)
        RB9.Location = New System.Drawing.Point(56, 48)
        RB10.Location = New System.Drawing.Point(56, 64)
        ' RB15 and RB20 follow RB10 in the second column, so the values climb in reading order
        ' down both columns.
        RB15.Location = New System.Drawing.Point(56, 80)
        RB20.Location = New System.Drawing.Point(56, 96)

        ' Both columns reach row 5 (y 96), so the taller 120 height is needed here too.
        GroupBox1.Height = CInt(120)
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
        RB15.Visible = True
        RB20.Visible = True

        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)

        chkPowerPlay.Text = "Power Play?"

        GroupBox1.Visible = True
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' The same nine-button layout (five over four) as ND, but with the caption "Draws", which
    ''' matches "(Draws)" in its instructions.
    ''' </summary>
    Public Function Setup_SD_PrintForm()

        GroubBoxPayoutOption.Visible = False
        GroubBoxPayoutOption.Visible = False
        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        RB3.Location = New System.Drawing.Point(16, 48)
        RB4.Location = New System.Drawing.Point(16, 64)
        RB5.Location = New System.Drawing.Point(16, 80)
        ' RB6 starts the second column after five rows, unlike OK and SC, where RB6 is the sixth
        ' row of the first column.
        RB6.Location = New System.Drawing.Point(56, 16)
        RB7.Location = New System.Drawing.Point(56, 32)
        RB8.Location = New System.Drawing.Point(56, 48)
        RB9.Location = New System.Drawing.Point(56, 64)

        RB1.Visible = True
        RB2.Visible = True
        RB3.Visible = True
        RB4.Visible = True
        RB5.Visible = True
        RB6.Visible = True
        RB7.Visible = True
        RB8.Visible = True
        RB9.Visible = True

        chkPowerPlay.Text = "Power Play?"
        ' Sets the caption so it does not keep a different one from an earlier state.
        GroupBox1.Text = "Draws"

        GroupBox1.Visible = True
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Draws), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function

    ''' <summary>
    ''' Ten buttons split five and five, so unlike OK the tenth button lands in the second column at
    ''' (56, 80).
    ''' </summary>
    Public Function Setup_TN_PrintForm()

        GroubBoxPayoutOption.Visible = False
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        RB3.Location = New System.Drawing.Point(16, 48)
        RB4.Location = New System.Drawing.Point(16, 64)
        RB5.Location = New System.Drawing.Point(16, 80)
        RB6.Location = New System.Drawing.Point(56, 16)
        RB7.Location = New System.Drawing.Point(56, 32)
        RB8.Location = New System.Drawing.Point(56, 48)
        RB9.Location = New System.Drawing.Point(56, 64)
        ' The second column's fifth row, y = 16 + 16×4 = 80, matches the first column's lowest
        ' row. Because of this, no height change is made here.
        RB10.Location = New System.Drawing.Point(56, 80)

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

        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)

        chkPowerPlay.Text = "Power Play?"

        GroupBox1.Visible = True
        ' TN shows chkPowerPlay explicitly, while ND, OK and VT keep its earlier visibility.
        chkPowerPlay.Visible = True
        cboOptionalPlays.Visible = False
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
    End Function

    Public Function Setup_VI_PrintForm()
    End Function

    ''' <summary>
    ''' The same twelve-button layout and 120 height as SC, but this method leaves chkPowerPlay's
    ''' visibility as it was.
    ''' </summary>
    Public Function Setup_VT_PrintForm()

        GroubBoxPayoutOption.Visible = False
        RB1.Location = New System.Drawing.Point(16, 16)
        RB2.Location = New System.Drawing.Point(16, 32)
        RB3.Location = New System.Drawing.Point(16, 48)
        RB4.Location = New System.Drawing.Point(16, 64)
        RB5.Location = New System.Drawing.Point(16, 80)
        RB6.Location = New System.Drawing.Point(16, 96)

        RB7.Location = New System.Drawing.Point(56, 16)
        RB8.Location = New System.Drawing.Point(56, 32)
        RB9.Location = New System.Drawing.Point(56, 48)
        RB10.Location = New System.Drawing.Point(56, 64)
        RB15.Location = New System.Drawing.Point(56, 80)
        RB20.Location = New System.Drawing.Point(56, 96)

        ' Needed because both six-row columns end at y 96, as in SC.
        GroupBox1.Height = CInt(120)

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
        RB15.Visible = True
        RB20.Visible = True

        Label2.Location = New System.Drawing.Point(32, 318)
        lblAmount.Location = New System.Drawing.Point(32, 334)

        chkPowerPlay.Text = "Power Play?"

        GroupBox1.Visible = True
        ' Only the list is hidden; lblOptionalPlays is reused below for the instructions and made
        ' visible.
        cboOptionalPlays.Visible = False
        cboOptionalPlays.Visible = False
        lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), select how many times you would like to play the numbers you have selected.  Check (POWER PLAY) if you would like to multiply your winnings.  Under (State Slips to Print) select the state in which you’re playing for accurate printing.  If your State is not listed, you will need to write support so your state can be added.  Please click HELP for additional information."
        lblOptionalPlays.Visible = True
    End Function

#End Region

#End Region

End Class
