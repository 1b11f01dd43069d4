Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Change LayOut for each State and Game"

    ''' <summary>
    ''' Picks one layout routine in two steps: gGAME chooses the game branch, then gCurrentState
    ''' chooses the state routine. Both are compared against exact literal text ("PB" or "MM", and
    ''' strings such as "AZ = ARIZONA"). Any other value matches no Case, and then only the opening
    ''' reset call takes effect. The reset has to run first because the routines below almost only
    ''' switch controls on or move them. Without it, controls shown for a previously selected state
    ''' would stay on screen.
    ''' </summary>
    Public Function ChangeLayOutForEachState()
        ' Simply controls the layouts and properties of group boxes, textboxes, labels, etc.

        ' This hides most of the controls initially, because we are going to specifically 
        ' call each layout.
        Call HideMostControlsOnPrinterSettingsTab()


        ' 12-17-2005
        ' I'm going to try to make the code a little less redundant -- easier to read and 
        ' it would be easier to add a new state later on.

        ' For now, this code is direct from the original Lottery Manager program.

        Select Case gGAME
            ' "PB" is the Powerball branch. A state reaches its routine only from the branch of
            ' its own game, so a Mega Millions state string under "PB" selects nothing.
            Case "PB"
                ' It's a Power Ball Ticket
                Select Case gCurrentState

                    Case "AZ = ARIZONA"
                        Call ChangeLayOutFor_AZ()

                    Case "CO = COLORADO"
                        Call ChangeLayOutFor_CO()

                    Case "CT = CONNECTICUT"
                        Call ChangeLayOutFor_CT()

                    ' DC shows the multi-play spacing controls while hiding GroupBoxMultiPlay
                    ' itself (see ChangeLayOutFor_DC).
                    Case "DC = DISTRICT OF COLUMBIA"
                        Call ChangeLayOutFor_DC()

                    ' DE is the only Powerball layout that moves GroupBoxPowerplay, and it
                    ' restacks the boxes on the left of the form.
                    Case "DE = DELAWARE"
                        ' 09/03/2005
                        Call ChangeLayOutFor_DE()

                    Case "IA = IOWA"
                        Call ChangeLayOutFor_IA()

                    Case "ID = IDAHO"
                        Call ChangeLayOutFor_ID()

                    Case "IN = INDIANA"
                        Call ChangeLayOutFor_IN()

                    Case "KS = KANSAS"
                        Call ChangeLayOutFor_KS()

                    Case "KY = KENTUCKY"
                        Call ChangeLayOutFor_KY()

                    Case "LA = LOUISIANA"
                        Call ChangeLayOutFor_LA()

                    ' ME takes DE's rearranged spacing row but keeps GroupBoxMultiPlay visible.
                    Case "ME = MAINE"
                        Call ChangeLayOutFor_ME()

                    Case "MN = MINNESOTA"
                        ' 11/14/2005
                        Call ChangeLayOutFor_MN()

                    Case "MO = MISSOURI"
                        ' 09/03/2005
                        Call ChangeLayOutFor_MO()

                    Case "MT = MONTANA"

                    Case "NC = NORTH CAROLINA"
                        Call ChangeLayOutFor_NC()

                    Case "NE = NEBRASKA"
                        Call ChangeLayOutFor_NE()

                    Case "NH = NEW HAMPSHIRE"
                        Call ChangeLayOutFor_NH()

                    Case "NM = NEW MEXICO"
                        Call ChangeLayOutFor_NM()

                    Case "ND = NORTH DAKOTA"
                        ' 02/27/2007 -- North Dakota
                        Call ChangeLayOutFor_ND()

                    Case "OK = OKLAHOMA"
                        ' 01/08/2009
                        Call ChangeLayOutFor_OK()

                    Case "OR = OREGON"
                        Call ChangeLayOutFor_OR()

                    Case "PA = PENNSYLVANIA"
                        Call ChangeLayOutFor_PA()

                    Case "RI = RHODE ISLAND"
                        Call ChangeLayOutFor_RI()

                    Case "SC = SOUTH CAROLINA"
                        Call ChangeLayOutFor_SC()

                    Case "SD = SOUTH DAKOTA"
                        Call ChangeLayOutFor_SD()

                    Case "TN = TENNESSEE"
                        Call ChangeLayOutFor_TN()

                    Case "VI = VIRGIN ISLANDS"

                    Case "VT = VERMONT"
                        Call ChangeLayOutFor_VT()

                    Case "WI = WISCONSIN"
                        ' 08/02/2005
                        Call ChangeLayOutFor_WI()

                    Case "WV = WEST VIRGINIA"
                        ' 06/29/2005 Modified
                        Call ChangeLayOutFor_WV()

                End Select

            ' "MM" is the Mega Millions branch; its state strings don't overlap the "PB" list.
            Case "MM"
                ' It's a Mega Millions Ticket
                Select Case gCurrentState

                    Case "CA = CALIFORNIA"
                        Call ChangeLayOutFor_CA()

                    Case "GA = GEORGIA"
                        Call ChangeLayOutFor_GA()

                    Case "IL = ILLINOIS"
                        Call ChangeLayOutFor_IL()

                    Case "MA = MASSACHUSETTS"
                        Call ChangeLayOutFor_MA()

                    Case "MD = MARYLAND"
                        Call ChangeLayOutFor_MD()

                    Case "MI = MICHIGAN"
                        Call ChangeLayOutFor_MI()

                    Case "NJ = NEW JERSEY"
                        Call ChangeLayOutFor_NJ()

                    Case "NY = NEW YORK"
                        Call ChangeLayOutFor_NY()

                    Case "OH = OHIO"
                        Call ChangeLayOutFor_OH()

                    Case "TX = TEXAS"
                        Call ChangeLayOutFor_TX()

                    Case "VA = VIRGINIA"
                        Call ChangeLayOutFor_VA()

                    Case "WA = WASHINGTON"
                        ' 05/04/2007
                        Call ChangeLayOutFor_WA()


                End Select


        End Select

    End Function


    ''' <summary>
    ''' Turns on the full multi-play set: the multi-play and PowerPlay boxes, the H adjust and H
    ''' space controls, the print-spacing button, lbl_MP_Spacing and pnlArrorBox. It is the only
    ''' routine here that puts GroupBoxSlipNumbers at X 46 rather than 48.
    ''' </summary>
    Public Function ChangeLayOutFor_AZ()
        ' 07/18/2005
        ' AZ - Arizona - change options to match ticket

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(46, 440)

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        ' The caption is rewritten on every call because DE and ME set it to "V Bottom:". Without
        ' this line, a layout shown after one of those would keep the wrong caption.
        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True
        ' 05/11/2007
        pnlArrorBox.Visible = True

    End Function


    ''' <summary>
    ''' Shows a smaller set than KS under the caption "Advanced Play Box:". It turns on the H and V
    ''' adjust boxes and their labels, but not the H space box, the print button or lbl_MP_Spacing.
    ''' </summary>
    Public Function ChangeLayOutFor_CO()
        ' 03/30/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Advanced Play Box:"
        GroupBoxMultiPlay.Visible = True

        ' 07/06/2005
        ' Turn on MultiPlay V & H Adjust
        txtMultiPlay_H_Adjust.Visible = True
        ' The V adjust box appears wherever it was last placed, for example (182, 16) if a DE or
        ' ME layout ran earlier in the session.
        txtMultiPlay_V_Adjust.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Label
        lbl_V_Bottom.Visible = True
        ' lbl_H_Space is left untouched here because the H space box it labels stays off in this
        ' layout.
        lbl_H_Adjust.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

    End Function


    ''' <summary>
    ''' Gives the same controls, captions and slip position as KS, except that pnlArrorBox is never
    ''' set.
    ''' </summary>
    Public Function ChangeLayOutFor_CT()
        ' 03/30/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Shows the H adjust, H space and spacing-button controls but hides GroupBoxMultiPlay.
    ''' GroupBox2 moves up to Y 224, and the slip numbers sit 61 pixels below it at 285.
    ''' GroupBoxPowerplay is shown without its Location being set, so it keeps its last position,
    ''' which is (48, 275) after a DE layout.
    ''' </summary>
    Public Function ChangeLayOutFor_DC()
        ' 01/08/2009
        ' Modified layout from DE and SD

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 285)

        lbl_V_Bottom.Text = "V adjust:"

        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

        ' change labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        ' The caption is set even though the box is hidden, so the box reads correctly whenever it
        ' is next made visible without a caption change.
        GroupBoxMultiPlay.Visible = False

        ' move box up instead of other boxes down
        GroupBox2.Location = New System.Drawing.Point(48, 224)

    End Function

    ''' <summary>
    ''' Stacks three boxes down the left side at X 48: GroupBox2 at Y 224, GroupBoxPowerplay at 275
    ''' and GroupBoxSlipNumbers at 325, about 50 pixels apart. GroupBoxMultiPlay is hidden. It also
    ''' rebuilds the spacing row so that both vertical settings fit beside the horizontal one.
    ''' </summary>
    Public Function ChangeLayOutFor_DE()
        ' Change the location of box showing different sizes of the slip numbers
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 325)

        ' Use the original PowerPlay Box
        GroupBox2.Location = New System.Drawing.Point(48, 224)

        ' 09/03/2005
        ' Change PowerPlay Group Box's location
        GroupBoxPowerplay.Location = New System.Drawing.Point(48, 275)

        ' 07/06/2005
        lbl_V_Bottom.Text = "V Bottom:"

        ' After these moves the row reads, from left to right by X: lbl_H_Adjust 72,
        ' txtMultiPlay_H_Adjust 110, lbl_V_Bottom 139, txtMultiPlay_V_Adjust 182, lbl_V_TOP 215,
        ' txtMulityPlay_V_Space 243. Each label sits at Y 13, three pixels above the boxes at Y
        ' 16.
        lbl_V_Bottom.Location = New System.Drawing.Point(139, 13)

        ' 09/03/2005
        ' move label and increase the H adjust space
        lbl_H_Adjust.Location = New System.Drawing.Point(72, 13)
        txtMultiPlay_H_Adjust.Location = New System.Drawing.Point(110, 16)

        ' Move MultiPlay V Adjust
        txtMultiPlay_V_Adjust.Location = New System.Drawing.Point(182, 16)

        lbl_V_TOP.Location = New System.Drawing.Point(215, 13)
        txtMulityPlay_V_Space.Location = New System.Drawing.Point(243, 16)

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        ' Only this box is hidden; the spacing controls set visible below are separate fields,
        ' each switched on by its own line.
        GroupBoxMultiPlay.Visible = False

        ' Turn on Power Play
        GroupBoxPowerplay.Visible = True
        ' This is one of only two layouts, with ME, that shows the V space box.
        txtMulityPlay_V_Space.Visible = True

        ' Turn on MultiPlay Controls
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

        lbl_V_TOP.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        lbl_H_Adjust.Visible = True
        lbl_H_Space.Visible = True
        lbl_V_Bottom.Visible = True

    End Function


    ''' <summary>
    ''' Shows no PowerPlay box and no pnlArrorBox, and places the slip numbers at Y 352, higher than
    ''' the 440 used by the layouts that show PowerPlay. Its statements match IN exactly, so a
    ''' change here needs the same change there.
    ''' </summary>
    Public Function ChangeLayOutFor_IA()
        ' 07/18/2005
        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"

        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True
    End Function

    ''' <summary>
    ''' Gives the same controls as KS, captioned "Multi-Draw Boxes:". KY is identical, so the two
    ''' should be kept in step.
    ''' </summary>
    Public Function ChangeLayOutFor_ID()
        ' 03/30/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Draw Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Matches the IA layout line for line: the multi-play box and its H controls, with no
    ''' PowerPlay and the slip numbers at Y 352.
    ''' </summary>
    Public Function ChangeLayOutFor_IN()
        ' 07/18/2005
        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"

        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True
    End Function

    ''' <summary>
    ''' This is the full Powerball set: the multi-play box captioned "Multi-Play Boxes:", PowerPlay,
    ''' the H adjust and H space controls, the print-spacing button, lbl_MP_Spacing and pnlArrorBox,
    ''' with the slip numbers at (48, 440). LA, MN, MO, NC and ND produce exactly the same result,
    ''' and AZ differs only in X 46.
    ''' </summary>
    Public Function ChangeLayOutFor_KS()
        ' 07/18/2005
        ' KS - Kansas - change options to match ticket

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Matches ID exactly, including the "Multi-Draw Boxes:" caption.
    ''' </summary>
    Public Function ChangeLayOutFor_KY()
        ' 03/30/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Draw Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Produces the same result as KS.
    ''' </summary>
    Public Function ChangeLayOutFor_LA()
        ' 03/30/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Adds DE's spacing-row positions and the V top and V space controls to the KS set. It leaves
    ''' GroupBoxMultiPlay visible and does not move GroupBox2 or GroupBoxPowerplay. The caption
    ''' becomes "V Bottom:" to match DE.
    ''' </summary>
    Public Function ChangeLayOutFor_ME()
        ' 03/30/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V Bottom:"

        ' Same spot as in DE. Layouts that only change the caption leave the label here
        ' afterwards.
        lbl_V_Bottom.Location = New System.Drawing.Point(139, 13)

        ' Turn on MultiPlay Label
        lbl_V_Bottom.Visible = True
        lbl_H_Adjust.Location = New System.Drawing.Point(72, 13)
        lbl_H_Adjust.Visible = True
        lbl_H_Space.Visible = True

        ' 06/16/2006
        ' Something changed a long time ago with these settings and now I have no idea where I go to change them.
        ' So, modified the locations of these controls manually by using Winzip right click > extract on the vb.net 2003
        ' files.  Then uncompressed them and changed the layout using Visual Studios by hand until it looks right.
        ' I went into the file with a text editor and modified them as I wished.
        txtMultiPlay_H_Adjust.Location = New System.Drawing.Point(110, 16)
        txtMultiPlay_H_Adjust.Visible = True

        ' Move MultiPlay V Adjust
        txtMultiPlay_V_Adjust.Location = New System.Drawing.Point(182, 16)
        ' The label and box positions repeat DE's values exactly, so changing one layout's row
        ' without the other makes the two differ.
        lbl_V_TOP.Location = New System.Drawing.Point(215, 13)
        lbl_V_TOP.Visible = True
        txtMulityPlay_V_Space.Location = New System.Drawing.Point(243, 16)
        txtMulityPlay_V_Space.Visible = True

        ' Turn on MultiPlay Controls
        txtMulityPlay_H_Space.Visible = True
        ' This is the only layout here that shows the print-spacing button alongside both V
        ' controls while GroupBoxMultiPlay stays visible.
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Ends in the same state as KS; only the order of the visibility statements differs.
    ''' </summary>
    Public Function ChangeLayOutFor_MN()
        ' 10/22/2005
        ' MN
        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Label
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True

        ' Turn on MultiPlay Controls
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Produces the same result as KS, with the slip numbers at (48, 440) and pnlArrorBox shown.
    ''' </summary>
    Public Function ChangeLayOutFor_MO()
        ' 03/30/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Same result as KS.
    ''' </summary>
    Public Function ChangeLayOutFor_NC()
        ' 03/30/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True

    End Function

    ''' <summary>
    ''' Same result as KS. No layout here sets lbl_V_TOP, txtMulityPlay_V_Space or GroupBox2, so
    ''' their state comes from the reset call or an earlier layout.
    ''' </summary>
    Public Function ChangeLayOutFor_ND()
        ' 02/27/2007
        ' Modified from SD layout

        ' Change Slip Numbers Locations
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)

        ' 05/11/2007
        pnlArrorBox.Visible = True

        ' Change MultiPlay Group Box Labels
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True

        ' Turn on PowerPlay
        GroupBoxPowerplay.Visible = True

        lbl_V_Bottom.Text = "V adjust:"


        ' Turn on MultiPlay Controls
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True

        ' 03/31/2007
        lbl_MP_Spacing.Visible = True
    End Function

#End Region


End Class
