Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region " change the form layout "

    ''' <summary>
    ''' Standard "V adjust" layout: slip numbers at y 440 under the arrow panel, the multi-play and
    ''' Powerplay boxes shown, and the horizontal controls and print button visible. Like every
    ''' layout here, it is a Function with no Return, so it yields Nothing. It only turns controls
    ''' on, so anything an earlier layout showed stays shown.
    ''' </summary>
    Function ChangeLayOutFor_NE()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        ' Changes only the caption; the label keeps its position. If a V Bottom layout moved it
        ' earlier, it stays at x 139, y 13.
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' "V Bottom" layout. It shows everything the V adjust layout shows and arranges one row left
    ''' to right: H adjust label (72), H adjust box (110), V Bottom label (139), V adjust box (182),
    ''' V top label (215), V space box (243).
    ''' </summary>
    Function ChangeLayOutFor_NH()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V Bottom:"
        ' Labels sit at y 13 and text boxes at y 16, so each box sits 3 pixels below the top of
        ' its caption.
        lbl_V_Bottom.Location = New System.Drawing.Point(139, 13)
        lbl_V_Bottom.Visible = True
        lbl_H_Adjust.Location = New System.Drawing.Point(72, 13)
        lbl_H_Adjust.Visible = True
        lbl_H_Space.Visible = True
        txtMultiPlay_H_Adjust.Location = New System.Drawing.Point(110, 16)
        txtMultiPlay_H_Adjust.Visible = True
        ' The box is moved but not made visible here, so it appears only if it was already
        ' visible.
        txtMultiPlay_V_Adjust.Location = New System.Drawing.Point(182, 16)
        lbl_V_TOP.Location = New System.Drawing.Point(215, 13)
        lbl_V_TOP.Visible = True
        txtMulityPlay_V_Space.Location = New System.Drawing.Point(243, 16)
        txtMulityPlay_V_Space.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Runs the same steps, with the same coordinates and captions, as the NE layout.
    ''' </summary>
    Function ChangeLayOutFor_NM()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Runs the same steps and row positions as the NH layout.
    ''' </summary>
    Function ChangeLayOutFor_OK()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V Bottom:"
        lbl_V_Bottom.Location = New System.Drawing.Point(139, 13)
        lbl_V_Bottom.Visible = True
        lbl_H_Adjust.Location = New System.Drawing.Point(72, 13)
        lbl_H_Adjust.Visible = True
        lbl_H_Space.Visible = True
        txtMultiPlay_H_Adjust.Location = New System.Drawing.Point(110, 16)
        txtMultiPlay_H_Adjust.Visible = True
        txtMultiPlay_V_Adjust.Location = New System.Drawing.Point(182, 16)
        lbl_V_TOP.Location = New System.Drawing.Point(215, 13)
        lbl_V_TOP.Visible = True
        txtMulityPlay_V_Space.Location = New System.Drawing.Point(243, 16)
        txtMulityPlay_V_Space.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the NE layout: V adjust caption, Powerplay box shown, slip numbers at y 440.
    ''' </summary>
    Function ChangeLayOutFor_OR()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the NE layout; the label positions stay wherever an earlier layout left them.
    ''' </summary>
    Function ChangeLayOutFor_PA()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the NE layout.
    ''' </summary>
    Function ChangeLayOutFor_RI()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps and row positions as the NH layout.
    ''' </summary>
    Function ChangeLayOutFor_SC()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V Bottom:"
        lbl_V_Bottom.Location = New System.Drawing.Point(139, 13)
        lbl_V_Bottom.Visible = True
        lbl_H_Adjust.Location = New System.Drawing.Point(72, 13)
        lbl_H_Adjust.Visible = True
        lbl_H_Space.Visible = True
        txtMultiPlay_H_Adjust.Location = New System.Drawing.Point(110, 16)
        txtMultiPlay_H_Adjust.Visible = True
        txtMultiPlay_V_Adjust.Location = New System.Drawing.Point(182, 16)
        lbl_V_TOP.Location = New System.Drawing.Point(215, 13)
        lbl_V_TOP.Visible = True
        txtMulityPlay_V_Space.Location = New System.Drawing.Point(243, 16)
        txtMulityPlay_V_Space.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the NE layout.
    ''' </summary>
    Function ChangeLayOutFor_SD()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the NE layout.
    ''' </summary>
    Function ChangeLayOutFor_TN()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps and row positions as the NH layout, including moving the vertical adjust box
    ''' without showing it.
    ''' </summary>
    Function ChangeLayOutFor_VT()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V Bottom:"
        lbl_V_Bottom.Location = New System.Drawing.Point(139, 13)
        lbl_V_Bottom.Visible = True
        lbl_H_Adjust.Location = New System.Drawing.Point(72, 13)
        lbl_H_Adjust.Visible = True
        lbl_H_Space.Visible = True
        txtMultiPlay_H_Adjust.Location = New System.Drawing.Point(110, 16)
        txtMultiPlay_H_Adjust.Visible = True
        txtMultiPlay_V_Adjust.Location = New System.Drawing.Point(182, 16)
        lbl_V_TOP.Location = New System.Drawing.Point(215, 13)
        lbl_V_TOP.Visible = True
        txtMulityPlay_V_Space.Location = New System.Drawing.Point(243, 16)
        txtMulityPlay_V_Space.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the NE layout.
    ''' </summary>
    Function ChangeLayOutFor_WI()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the NE layout.
    ''' </summary>
    Function ChangeLayOutFor_WV()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPowerplay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Places slip numbers at y 352 and turns on neither the arrow panel nor the Powerplay box. The
    ''' multi-play spacing controls and print button are shown. MA and MD run exactly these steps.
    ''' </summary>
    Function ChangeLayOutFor_CA()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_MP_Spacing.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Follows the NE layout except that it does not show the Powerplay box. It also adds the
    ''' payout options box at y 352, above the slip numbers at y 440.
    ''' </summary>
    Function ChangeLayOutFor_GA()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        ' The payout box shares the x 48 column with the slip numbers box. The slip box was set to
        ' y 440 in this layout, so the two no longer start at the same point.
        GroupBoxPayOutOptions.Location = New System.Drawing.Point(48, 352)
        GroupBoxPayOutOptions.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_MP_Spacing.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Minimal layout: slip numbers at y 352, and a multi-play box with only the V label and the
    ''' horizontal adjust controls. No spacing boxes, print button, arrow panel or Powerplay box are
    ''' turned on.
    ''' </summary>
    Function ChangeLayOutFor_IL()

        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the CA layout.
    ''' </summary>
    Function ChangeLayOutFor_MA()

        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_MP_Spacing.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the CA layout.
    ''' </summary>
    Function ChangeLayOutFor_MD()

        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_MP_Spacing.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function
    ''' <summary>
    ''' Same steps as the IL layout. It turns on only the horizontal adjust pair, so no spacing
    ''' controls or print button are shown.
    ''' </summary>
    Function ChangeLayOutFor_MI()

        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 352)
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
    End Function
    ''' <summary>
    ''' Follows the GA layout, with payout options at y 352 and slip numbers at y 440. It also hides
    ''' the Powerplay box and gives it a new caption.
    ''' </summary>
    Function ChangeLayOutFor_NJ()
        GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 440)
        pnlArrorBox.Visible = True
        GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        GroupBoxMultiPlay.Visible = True
        GroupBoxPayOutOptions.Location = New System.Drawing.Point(48, 352)
        GroupBoxPayOutOptions.Visible = True
        ' This is the only step in these layouts that hides a control. The caption set next
        ' changes while the box is hidden, and no other layout here resets it.
        GroupBoxPowerplay.Visible = False
        GroupBoxPowerplay.Text = "Megaplier Box:"
        lbl_V_Bottom.Text = "V adjust:"
        lbl_V_Bottom.Visible = True
        lbl_H_Space.Visible = True
        lbl_H_Adjust.Visible = True
        txtMultiPlay_H_Adjust.Visible = True
        txtMulityPlay_H_Space.Visible = True
        btnPrintMulityPlaySpacing.Visible = True
        lbl_MP_Spacing.Visible = True
    End Function

#End Region
End Class
