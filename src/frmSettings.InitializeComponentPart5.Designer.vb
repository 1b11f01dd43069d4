Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSettings))
        Me.lbl5AndMoneyBall.Size = New System.Drawing.Size(112, 16)
        Me.lbl5AndMoneyBall.TabIndex = 17
        Me.lbl5AndMoneyBall.Text = "Text load in form load"
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(8, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 16)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "5 Balls"
        Me.lbl4AndMoneyBall.BackColor = System.Drawing.SystemColors.Control
        Me.lbl4AndMoneyBall.Location = New System.Drawing.Point(8, 129)
        Me.lbl4AndMoneyBall.Name = "lbl4AndMoneyBall"
        Me.lbl4AndMoneyBall.Size = New System.Drawing.Size(112, 16)
        Me.lbl4AndMoneyBall.TabIndex = 15
        Me.lbl4AndMoneyBall.Text = "Text load in form load"
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Location = New System.Drawing.Point(8, 153)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "4 Balls"
        Me.lbl3AndMoneyBall.BackColor = System.Drawing.SystemColors.Control
        Me.lbl3AndMoneyBall.Location = New System.Drawing.Point(8, 177)
        Me.lbl3AndMoneyBall.Name = "lbl3AndMoneyBall"
        Me.lbl3AndMoneyBall.Size = New System.Drawing.Size(112, 16)
        Me.lbl3AndMoneyBall.TabIndex = 13
        Me.lbl3AndMoneyBall.Text = "Text load in form load"
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(8, 201)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "3 Balls"
        Me.lbl2AndMoneyBall.BackColor = System.Drawing.SystemColors.Control
        Me.lbl2AndMoneyBall.Location = New System.Drawing.Point(8, 225)
        Me.lbl2AndMoneyBall.Name = "lbl2AndMoneyBall"
        Me.lbl2AndMoneyBall.Size = New System.Drawing.Size(112, 16)
        Me.lbl2AndMoneyBall.TabIndex = 11
        Me.lbl2AndMoneyBall.Text = "Text load in form load"
        Me.lbl1AndMoneyBall.BackColor = System.Drawing.SystemColors.Control
        Me.lbl1AndMoneyBall.Location = New System.Drawing.Point(8, 249)
        Me.lbl1AndMoneyBall.Name = "lbl1AndMoneyBall"
        Me.lbl1AndMoneyBall.Size = New System.Drawing.Size(112, 16)
        Me.lbl1AndMoneyBall.TabIndex = 10
        Me.lbl1AndMoneyBall.Text = "Text load in form load"
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(8, 273)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Text load in form load"
        Me.TPageSound.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TPageSound.Controls.Add(Me.GroupBox1)
        Me.TPageSound.Controls.Add(Me.Label26)
        Me.TPageSound.Controls.Add(Me.Label28)
        Me.TPageSound.Controls.Add(Me.btnHelpSounds)
        Me.TPageSound.Location = New System.Drawing.Point(4, 22)
        Me.TPageSound.Name = "TPageSound"
        Me.TPageSound.Size = New System.Drawing.Size(418, 437)
        Me.TPageSound.TabIndex = 4
        Me.TPageSound.Text = "Sounds"
        Me.GroupBox1.Controls.Add(Me.btnChecksound)
        Me.GroupBox1.Controls.Add(Me.cboSoundForMatch)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(72, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 80)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sound Control:"
        Me.btnChecksound.BackColor = System.Drawing.Color.Lime
        Me.btnChecksound.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChecksound.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChecksound.Image = CType(resources.GetObject("btnChecksound.Image"), System.Drawing.Image)
        Me.btnChecksound.Location = New System.Drawing.Point(160, 24)
        Me.btnChecksound.Name = "btnChecksound"
        Me.btnChecksound.Size = New System.Drawing.Size(40, 40)
        Me.btnChecksound.TabIndex = 88
        Me.btnChecksound.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip2.SetToolTip(Me.btnChecksound, "Click th hear the select sound.")
        Me.cboSoundForMatch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSoundForMatch.ItemHeight = 13
        Me.cboSoundForMatch.Items.AddRange(New Object() {"Default", "OK", "Critical_Stop", "Question", "Exclamation", "Asterisk"})
        Me.cboSoundForMatch.Location = New System.Drawing.Point(32, 32)
        Me.cboSoundForMatch.Name = "cboSoundForMatch"
        Me.cboSoundForMatch.Size = New System.Drawing.Size(96, 21)
        Me.cboSoundForMatch.TabIndex = 85
        Me.ToolTip2.SetToolTip(Me.cboSoundForMatch, "Pick the sound you want to hear when you have a winning match of numbers on the Ma" & _
                "tching Window.")
        Me.Label26.Location = New System.Drawing.Point(0, 104)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(408, 16)
        Me.Label26.TabIndex = 86
        Me.Label26.Text = "Sound to hear when you have winning matches in the Matching Window."
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label28.Location = New System.Drawing.Point(8, 224)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(392, 80)
        Me.Label28.TabIndex = 89
        Me.Label28.Text = "NOTE:  Some sounds don’t work on all computers.  Select a sound from the list abo" & _
            "ve that works.  Then you can go to ""Control Panel"" under ""Sound and Multimedia"" a" & _
            "nd change the sound for the event you selected above to any sound you want.  Some" & _
            " names in Control Panel May be different than the ones above."
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHelpSounds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelpSounds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelpSounds.Location = New System.Drawing.Point(320, 184)
        Me.btnHelpSounds.Name = "btnHelpSounds"
        Me.btnHelpSounds.TabIndex = 90
        Me.btnHelpSounds.Text = "Help"
        Me.ToolTip2.SetToolTip(Me.btnHelpSounds, "Click here for help.")
        Me.ErrorProvider2.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProvider2.ContainerControl = Me
        Me.Timer1.Interval = 3000
        Me.Timer2.Interval = 3000
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gold
        Me.ClientSize = New System.Drawing.Size(426, 463)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TabLotterySettings.ResumeLayout(False)
        Me.grpboxLoadDataBaseSettings.ResumeLayout(False)
        Me.TPagePrinterSettings.ResumeLayout(False)
        Me.GroupBoxSlipNumbers.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBoxMultiPlay.ResumeLayout(False)
        Me.GroupBoxPayOutOptions.ResumeLayout(False)
        Me.GroupBoxButtons.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBoxPowerplay.ResumeLayout(False)
        Me.GroupBoxAllBlocks.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.pnlArrorBox.ResumeLayout(False)
        Me.TPagePayoffs.ResumeLayout(False)
        Me.TPageSound.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
