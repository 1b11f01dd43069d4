Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSettings))
        Me.GroupBoxSlipNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSlipNumbers.ForeColor = System.Drawing.Color.Red
        Me.GroupBoxSlipNumbers.Location = New System.Drawing.Point(48, 496)
        Me.GroupBoxSlipNumbers.Name = "GroupBoxSlipNumbers"
        Me.GroupBoxSlipNumbers.Size = New System.Drawing.Size(318, 50)
        Me.GroupBoxSlipNumbers.TabIndex = 137
        Me.GroupBoxSlipNumbers.TabStop = False
        Me.GroupBoxSlipNumbers.Text = "Slip Numbers:"
        Me.txtSlipNumbers_V_Align.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSlipNumbers_V_Align.Enabled = False
        Me.txtSlipNumbers_V_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtSlipNumbers_V_Align, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtSlipNumbers_V_Align, -10)
        Me.txtSlipNumbers_V_Align.Location = New System.Drawing.Point(211, 22)
        Me.txtSlipNumbers_V_Align.MaxLength = 5
        Me.txtSlipNumbers_V_Align.Name = "txtSlipNumbers_V_Align"
        Me.txtSlipNumbers_V_Align.Size = New System.Drawing.Size(22, 13)
        Me.txtSlipNumbers_V_Align.TabIndex = 113
        Me.txtSlipNumbers_V_Align.Text = ""
        Me.txtSlipNumbers_V_Align.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtSlipNumbers_V_Align, "Enter the new Vertical Alignment for the Slip Number Alignment Blocks.  See Help " & _
                "under: Settings")
        Me.txtSlipNumbers_V_Align.WordWrap = False
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(178, 14)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 32)
        Me.Label30.TabIndex = 112
        Me.Label30.Text = "V Align:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btntxtSlipNumbersAlign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btntxtSlipNumbersAlign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btntxtSlipNumbersAlign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btntxtSlipNumbersAlign.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btntxtSlipNumbersAlign, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btntxtSlipNumbersAlign, -10)
        Me.btntxtSlipNumbersAlign.Location = New System.Drawing.Point(272, 16)
        Me.btntxtSlipNumbersAlign.Name = "btntxtSlipNumbersAlign"
        Me.btntxtSlipNumbersAlign.Size = New System.Drawing.Size(40, 23)
        Me.btntxtSlipNumbersAlign.TabIndex = 110
        Me.btntxtSlipNumbersAlign.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.btntxtSlipNumbersAlign, "Edit/Save your new  Slip Number Alignment Values")
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(50, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(60, 16)
        Me.Label37.TabIndex = 111
        Me.Label37.Text = "Alignment:"
        Me.txtSlipNumbers_H_Align.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSlipNumbers_H_Align.Enabled = False
        Me.txtSlipNumbers_H_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtSlipNumbers_H_Align, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtSlipNumbers_H_Align, -10)
        Me.txtSlipNumbers_H_Align.Location = New System.Drawing.Point(148, 22)
        Me.txtSlipNumbers_H_Align.MaxLength = 5
        Me.txtSlipNumbers_H_Align.Name = "txtSlipNumbers_H_Align"
        Me.txtSlipNumbers_H_Align.Size = New System.Drawing.Size(22, 13)
        Me.txtSlipNumbers_H_Align.TabIndex = 108
        Me.txtSlipNumbers_H_Align.Text = ""
        Me.txtSlipNumbers_H_Align.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtSlipNumbers_H_Align, "Enter the new Horizontal Alignment for theSlip Number Alignment Block.  See Help " & _
                "under: Settings")
        Me.txtSlipNumbers_H_Align.WordWrap = False
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(114, 14)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 32)
        Me.Label42.TabIndex = 106
        Me.Label42.Text = "H Align:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDeleteNumberMessage.BackColor = System.Drawing.Color.Yellow
        Me.lblDeleteNumberMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeleteNumberMessage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleteNumberMessage.Location = New System.Drawing.Point(48, 112)
        Me.lblDeleteNumberMessage.Name = "lblDeleteNumberMessage"
        Me.lblDeleteNumberMessage.Size = New System.Drawing.Size(318, 16)
        Me.lblDeleteNumberMessage.TabIndex = 122
        Me.lblDeleteNumberMessage.Text = "Settings Saved!"
        Me.lblDeleteNumberMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeleteNumberMessage.Visible = False
        Me.GroupBox3.Controls.Add(Me.txtMB_BlockHeight)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.btnMB_BlockSize)
        Me.GroupBox3.Controls.Add(Me.txtMB_BlockWidth)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.btnMB_Spacing)
        Me.GroupBox3.Controls.Add(Me.txtMB_V_Space)
        Me.GroupBox3.Controls.Add(Me.txtMB_H_Align)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.btnMB_Alignment)
        Me.GroupBox3.Controls.Add(Me.txtMB_V_Align)
        Me.GroupBox3.Controls.Add(Me.txtMB_H_Space)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(48, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(319, 96)
        Me.GroupBox3.TabIndex = 121
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Money Balls:"
        Me.txtMB_BlockHeight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_BlockHeight.Enabled = False
        Me.txtMB_BlockHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMB_BlockHeight.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_BlockHeight, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_BlockHeight, -10)
        Me.txtMB_BlockHeight.Location = New System.Drawing.Point(128, 16)
        Me.txtMB_BlockHeight.MaxLength = 5
        Me.txtMB_BlockHeight.Name = "txtMB_BlockHeight"
        Me.txtMB_BlockHeight.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_BlockHeight.TabIndex = 105
        Me.txtMB_BlockHeight.Text = ""
        Me.txtMB_BlockHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMB_BlockHeight, "Enter the new block size for the Money balls.  See Help under: Settings")
        Me.txtMB_BlockHeight.WordWrap = False
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(2, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(63, 16)
        Me.Label41.TabIndex = 108
        Me.Label41.Text = "Block Size:"
        Me.btnMB_BlockSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMB_BlockSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMB_BlockSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMB_BlockSize.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnMB_BlockSize, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnMB_BlockSize, -10)
        Me.btnMB_BlockSize.Location = New System.Drawing.Point(272, 16)
        Me.btnMB_BlockSize.Name = "btnMB_BlockSize"
        Me.btnMB_BlockSize.Size = New System.Drawing.Size(40, 23)
        Me.btnMB_BlockSize.TabIndex = 107
        Me.btnMB_BlockSize.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.btnMB_BlockSize, "Edit/Save your new Block Size Values for the MoneyBalls Blocks.")
        Me.txtMB_BlockWidth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_BlockWidth.Enabled = False
        Me.txtMB_BlockWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMB_BlockWidth.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_BlockWidth, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_BlockWidth, -10)
        Me.txtMB_BlockWidth.Location = New System.Drawing.Point(224, 16)
        Me.txtMB_BlockWidth.MaxLength = 5
        Me.txtMB_BlockWidth.Name = "txtMB_BlockWidth"
        Me.txtMB_BlockWidth.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_BlockWidth.TabIndex = 106
        Me.txtMB_BlockWidth.Text = ""
        Me.txtMB_BlockWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMB_BlockWidth, "Enter the new block size for the Money balls.  See Help under: Settings")
        Me.txtMB_BlockWidth.WordWrap = False
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(88, 16)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 16)
        Me.Label44.TabIndex = 103
        Me.Label44.Text = "Height:"
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(176, 16)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(36, 16)
        Me.Label46.TabIndex = 104
        Me.Label46.Text = "Width:"
        Me.btnMB_Spacing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMB_Spacing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMB_Spacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMB_Spacing.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnMB_Spacing, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnMB_Spacing, -10)
        Me.btnMB_Spacing.Location = New System.Drawing.Point(272, 64)
        Me.btnMB_Spacing.Name = "btnMB_Spacing"
        Me.btnMB_Spacing.Size = New System.Drawing.Size(40, 23)
        Me.btnMB_Spacing.TabIndex = 101
        Me.btnMB_Spacing.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.btnMB_Spacing, "Edit/Save your new Space Values for the MoneyBall Boxes.")
        Me.txtMB_V_Space.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_V_Space.Enabled = False
        Me.txtMB_V_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMB_V_Space.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_V_Space, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_V_Space, -10)
        Me.txtMB_V_Space.Location = New System.Drawing.Point(224, 64)
        Me.txtMB_V_Space.MaxLength = 5
        Me.txtMB_V_Space.Name = "txtMB_V_Space"
        Me.txtMB_V_Space.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_V_Space.TabIndex = 100
        Me.txtMB_V_Space.Text = ""
        Me.txtMB_V_Space.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMB_V_Space, "Enter the new Vertical Spacing for the Money balls.  See Help under: Settings")
        Me.txtMB_V_Space.WordWrap = False
        Me.txtMB_H_Align.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_H_Align.Enabled = False
        Me.txtMB_H_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMB_H_Align.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_H_Align, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_H_Align, -10)
        Me.txtMB_H_Align.Location = New System.Drawing.Point(128, 40)
        Me.txtMB_H_Align.MaxLength = 5
        Me.txtMB_H_Align.Name = "txtMB_H_Align"
        Me.txtMB_H_Align.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_H_Align.TabIndex = 93
        Me.txtMB_H_Align.Text = ""
        Me.txtMB_H_Align.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMB_H_Align, "Enter the new Horizontal Alignment for the Money balls.  See Help under: Settings")
        Me.txtMB_H_Align.WordWrap = False
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(2, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(60, 16)
        Me.Label47.TabIndex = 96
        Me.Label47.Text = "Alignment:"
        Me.btnMB_Alignment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMB_Alignment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMB_Alignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMB_Alignment.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnMB_Alignment, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnMB_Alignment, -10)
        Me.btnMB_Alignment.Location = New System.Drawing.Point(272, 40)
        Me.btnMB_Alignment.Name = "btnMB_Alignment"
        Me.btnMB_Alignment.Size = New System.Drawing.Size(40, 23)
        Me.btnMB_Alignment.TabIndex = 95
        Me.btnMB_Alignment.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.btnMB_Alignment, "Edit/Save your new Alignment Values for the MoneyBall Boxes.")
        Me.txtMB_V_Align.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_V_Align.Enabled = False
        Me.txtMB_V_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMB_V_Align.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_V_Align, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_V_Align, -10)
        Me.txtMB_V_Align.Location = New System.Drawing.Point(224, 40)
        Me.txtMB_V_Align.MaxLength = 5
        Me.txtMB_V_Align.Name = "txtMB_V_Align"
        Me.txtMB_V_Align.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_V_Align.TabIndex = 94
        Me.txtMB_V_Align.Text = ""
        Me.txtMB_V_Align.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMB_V_Align, "Enter the new Vertical Alignment for the Money balls.  See Help under: Settings")
        Me.txtMB_V_Align.WordWrap = False
        Me.txtMB_H_Space.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_H_Space.Enabled = False
        Me.txtMB_H_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMB_H_Space.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_H_Space, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_H_Space, -10)
        Me.txtMB_H_Space.Location = New System.Drawing.Point(128, 64)
        Me.txtMB_H_Space.MaxLength = 5
        Me.txtMB_H_Space.Name = "txtMB_H_Space"
        Me.txtMB_H_Space.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_H_Space.TabIndex = 99
        Me.txtMB_H_Space.Text = ""
        Me.txtMB_H_Space.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMB_H_Space, "Enter the new Horizontal Spacing for the Money balls.  See Help under: Settings")
        Me.txtMB_H_Space.WordWrap = False
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(2, 64)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(50, 16)
        Me.Label48.TabIndex = 102
        Me.Label48.Text = "Spacing:"
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(80, 64)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(51, 16)
        Me.Label49.TabIndex = 97
        Me.Label49.Text = "H-Space:"
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(88, 40)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(43, 16)
        Me.Label50.TabIndex = 91
        Me.Label50.Text = "H-align:"
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(176, 64)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(51, 16)
        Me.Label51.TabIndex = 98
        Me.Label51.Text = "V-Space:"
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(176, 40)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(43, 16)
        Me.Label52.TabIndex = 92
        Me.Label52.Text = "V-align:"
        Me.GroupBoxMultiPlay.Controls.Add(Me.btnPrintMulityPlaySpacing)
        Me.GroupBoxMultiPlay.Controls.Add(Me.txtMulityPlay_V_Space)
        Me.GroupBoxMultiPlay.Controls.Add(Me.txtMulityPlay_H_Space)
        Me.GroupBoxMultiPlay.Controls.Add(Me.lbl_H_Space)
        Me.GroupBoxMultiPlay.Controls.Add(Me.btnPrintMulityPlayAdjust)
        Me.GroupBoxMultiPlay.Controls.Add(Me.Label35)
        Me.GroupBoxMultiPlay.Controls.Add(Me.txtMultiPlay_H_Adjust)
        Me.GroupBoxMultiPlay.Controls.Add(Me.txtMultiPlay_V_Adjust)
        Me.GroupBoxMultiPlay.Controls.Add(Me.lbl_MP_Spacing)
        Me.GroupBoxMultiPlay.Controls.Add(Me.lbl_H_Adjust)
        Me.GroupBoxMultiPlay.Controls.Add(Me.lbl_V_TOP)
        Me.GroupBoxMultiPlay.Controls.Add(Me.lbl_V_Bottom)
        Me.GroupBoxMultiPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMultiPlay.ForeColor = System.Drawing.Color.Red
        Me.GroupBoxMultiPlay.Location = New System.Drawing.Point(48, 224)
        Me.GroupBoxMultiPlay.Name = "GroupBoxMultiPlay"
        Me.GroupBoxMultiPlay.Size = New System.Drawing.Size(318, 72)
        Me.GroupBoxMultiPlay.TabIndex = 114
        Me.GroupBoxMultiPlay.TabStop = False
        Me.GroupBoxMultiPlay.Text = "Multi-Play Boxes:"
        Me.btnPrintMulityPlaySpacing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintMulityPlaySpacing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintMulityPlaySpacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintMulityPlaySpacing.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnPrintMulityPlaySpacing, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnPrintMulityPlaySpacing, -10)
        Me.btnPrintMulityPlaySpacing.Location = New System.Drawing.Point(272, 43)
        Me.btnPrintMulityPlaySpacing.Name = "btnPrintMulityPlaySpacing"
        Me.btnPrintMulityPlaySpacing.Size = New System.Drawing.Size(40, 23)
        Me.btnPrintMulityPlaySpacing.TabIndex = 116
        Me.btnPrintMulityPlaySpacing.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.btnPrintMulityPlaySpacing, "Edit/Save your new Space Values for the MultiPlay Boxes.")
        Me.txtMulityPlay_V_Space.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMulityPlay_V_Space.Enabled = False
        Me.txtMulityPlay_V_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMulityPlay_V_Space.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtMulityPlay_V_Space, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMulityPlay_V_Space, -10)
        Me.txtMulityPlay_V_Space.Location = New System.Drawing.Point(243, 16)
        Me.txtMulityPlay_V_Space.MaxLength = 5
        Me.txtMulityPlay_V_Space.Name = "txtMulityPlay_V_Space"
        Me.txtMulityPlay_V_Space.Size = New System.Drawing.Size(22, 13)
        Me.txtMulityPlay_V_Space.TabIndex = 109
        Me.txtMulityPlay_V_Space.Text = ""
        Me.txtMulityPlay_V_Space.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMulityPlay_V_Space, "Enter the new Vertical Alignment for the MultiPlay Boxes.  See Help under: Settin" & _
                "gs")
        Me.txtMulityPlay_V_Space.WordWrap = False
        Me.txtMulityPlay_H_Space.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMulityPlay_H_Space.Enabled = False
        Me.txtMulityPlay_H_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMulityPlay_H_Space.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtMulityPlay_H_Space, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMulityPlay_H_Space, -10)
        Me.txtMulityPlay_H_Space.Location = New System.Drawing.Point(243, 46)
        Me.txtMulityPlay_H_Space.MaxLength = 5
        Me.txtMulityPlay_H_Space.Name = "txtMulityPlay_H_Space"
        Me.txtMulityPlay_H_Space.Size = New System.Drawing.Size(22, 13)
        Me.txtMulityPlay_H_Space.TabIndex = 114
        Me.txtMulityPlay_H_Space.Text = ""
        Me.txtMulityPlay_H_Space.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMulityPlay_H_Space, "Enter the new Horizontal Spacing between the PowerPlay balls.  See Help under: Se" & _
                "ttings")
        Me.txtMulityPlay_H_Space.WordWrap = False
        Me.lbl_H_Space.AutoSize = True
        Me.lbl_H_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_H_Space.ForeColor = System.Drawing.Color.Black
        Me.lbl_H_Space.Location = New System.Drawing.Point(192, 45)
        Me.lbl_H_Space.Name = "lbl_H_Space"
        Me.lbl_H_Space.Size = New System.Drawing.Size(51, 16)
        Me.lbl_H_Space.TabIndex = 112
        Me.lbl_H_Space.Text = "H-Space:"
        Me.btnPrintMulityPlayAdjust.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintMulityPlayAdjust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintMulityPlayAdjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintMulityPlayAdjust.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnPrintMulityPlayAdjust, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnPrintMulityPlayAdjust, -10)
        Me.btnPrintMulityPlayAdjust.Location = New System.Drawing.Point(272, 16)
        Me.btnPrintMulityPlayAdjust.Name = "btnPrintMulityPlayAdjust"
        Me.btnPrintMulityPlayAdjust.Size = New System.Drawing.Size(40, 23)
        Me.btnPrintMulityPlayAdjust.TabIndex = 110
        Me.btnPrintMulityPlayAdjust.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.btnPrintMulityPlayAdjust, "Edit/Save your new Alignment Values for the MultiPlay Boxes.")
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(2, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 16)
        Me.Label35.TabIndex = 111
        Me.Label35.Text = "Alignment:"
        Me.txtMultiPlay_H_Adjust.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMultiPlay_H_Adjust.Enabled = False
        Me.txtMultiPlay_H_Adjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtMultiPlay_H_Adjust, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMultiPlay_H_Adjust, -10)
        Me.txtMultiPlay_H_Adjust.Location = New System.Drawing.Point(176, 16)
        Me.txtMultiPlay_H_Adjust.MaxLength = 5
        Me.txtMultiPlay_H_Adjust.Name = "txtMultiPlay_H_Adjust"
        Me.txtMultiPlay_H_Adjust.Size = New System.Drawing.Size(22, 13)
        Me.txtMultiPlay_H_Adjust.TabIndex = 107
        Me.txtMultiPlay_H_Adjust.Text = ""
        Me.txtMultiPlay_H_Adjust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMultiPlay_H_Adjust, "Enter the new Horizontal Alignment for the MultiPlay Boxes.  See Help under: Sett" & _
                "ings")
        Me.txtMultiPlay_H_Adjust.WordWrap = False
        Me.txtMultiPlay_V_Adjust.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMultiPlay_V_Adjust.Enabled = False
        Me.txtMultiPlay_V_Adjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtMultiPlay_V_Adjust, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMultiPlay_V_Adjust, -10)
        Me.txtMultiPlay_V_Adjust.Location = New System.Drawing.Point(243, 16)
        Me.txtMultiPlay_V_Adjust.MaxLength = 5
        Me.txtMultiPlay_V_Adjust.Name = "txtMultiPlay_V_Adjust"
        Me.txtMultiPlay_V_Adjust.Size = New System.Drawing.Size(22, 13)
        Me.txtMultiPlay_V_Adjust.TabIndex = 108
        Me.txtMultiPlay_V_Adjust.Text = ""
        Me.txtMultiPlay_V_Adjust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtMultiPlay_V_Adjust, "Enter the Off-Set value to adjust printing from Top to Bottom.  See Help under: S" & _
                "ettings")
        Me.txtMultiPlay_V_Adjust.WordWrap = False
        Me.lbl_MP_Spacing.AutoSize = True
        Me.lbl_MP_Spacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MP_Spacing.ForeColor = System.Drawing.Color.Black
        Me.lbl_MP_Spacing.Location = New System.Drawing.Point(2, 43)
        Me.lbl_MP_Spacing.Name = "lbl_MP_Spacing"
        Me.lbl_MP_Spacing.Size = New System.Drawing.Size(50, 16)
        Me.lbl_MP_Spacing.TabIndex = 117
        Me.lbl_MP_Spacing.Text = "Spacing:"
        Me.lbl_H_Adjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_H_Adjust.ForeColor = System.Drawing.Color.Black
        Me.lbl_H_Adjust.Location = New System.Drawing.Point(138, 13)
        Me.lbl_H_Adjust.Name = "lbl_H_Adjust"
        Me.lbl_H_Adjust.Size = New System.Drawing.Size(40, 35)
        Me.lbl_H_Adjust.TabIndex = 106
        Me.lbl_H_Adjust.Text = "H adjust:"
        Me.lbl_H_Adjust.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_V_TOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_V_TOP.ForeColor = System.Drawing.Color.Black
        Me.lbl_V_TOP.Location = New System.Drawing.Point(215, 13)
        Me.lbl_V_TOP.Name = "lbl_V_TOP"
        Me.lbl_V_TOP.Size = New System.Drawing.Size(29, 32)
        Me.lbl_V_TOP.TabIndex = 113
        Me.lbl_V_TOP.Text = "V Top:"
        Me.lbl_V_TOP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_V_Bottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_V_Bottom.ForeColor = System.Drawing.Color.Black
        Me.lbl_V_Bottom.Location = New System.Drawing.Point(200, 13)
        Me.lbl_V_Bottom.Name = "lbl_V_Bottom"
        Me.lbl_V_Bottom.Size = New System.Drawing.Size(45, 35)
        Me.lbl_V_Bottom.TabIndex = 107
        Me.lbl_V_Bottom.Text = "V Bottom:"
        Me.lbl_V_Bottom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label36.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label36.Location = New System.Drawing.Point(0, 208)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 32)
        Me.Label36.TabIndex = 136
        Me.Label36.Text = "Import Settings"
        Me.btnSavePrinterSettings.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnSavePrinterSettings.Font = New System.Drawing.Font("Times New Roman", 7.0!)
        Me.btnSavePrinterSettings.Image = CType(resources.GetObject("btnSavePrinterSettings.Image"), System.Drawing.Image)
        Me.btnSavePrinterSettings.Location = New System.Drawing.Point(0, 136)
        Me.btnSavePrinterSettings.Name = "btnSavePrinterSettings"
        Me.btnSavePrinterSettings.Size = New System.Drawing.Size(32, 32)
        Me.btnSavePrinterSettings.TabIndex = 133
        Me.ToolTip2.SetToolTip(Me.btnSavePrinterSettings, "Backup your printer settings so you can use them on the next update.")
        Me.txtStateToAddToInI_FileForPrinterSettings.Location = New System.Drawing.Point(368, 320)
        Me.txtStateToAddToInI_FileForPrinterSettings.MaxLength = 2
        Me.txtStateToAddToInI_FileForPrinterSettings.Name = "txtStateToAddToInI_FileForPrinterSettings"
        Me.txtStateToAddToInI_FileForPrinterSettings.Size = New System.Drawing.Size(24, 20)
        Me.txtStateToAddToInI_FileForPrinterSettings.TabIndex = 132
        Me.txtStateToAddToInI_FileForPrinterSettings.TabStop = False
        Me.txtStateToAddToInI_FileForPrinterSettings.Text = ""
        Me.txtStateToAddToInI_FileForPrinterSettings.Visible = False
        Me.btnInI.Location = New System.Drawing.Point(400, 320)
        Me.btnInI.Name = "btnInI"
        Me.btnInI.Size = New System.Drawing.Size(184, 32)
        Me.btnInI.TabIndex = 131
        Me.btnInI.TabStop = False
        Me.btnInI.Text = "OverWrite the setting for """" with the current settings for """"."
        Me.btnInI.Visible = False
        Me.GroupBoxPayOutOptions.Controls.Add(Me.txtPayChoice_V_Align)
        Me.GroupBoxPayOutOptions.Controls.Add(Me.lblPayChoice_V_Align)
        Me.GroupBoxPayOutOptions.Controls.Add(Me.btnPrintPayoutChoices)
        Me.GroupBoxPayOutOptions.Controls.Add(Me.Label27)
        Me.GroupBoxPayOutOptions.Controls.Add(Me.txtPayChoice_H_Align)
        Me.GroupBoxPayOutOptions.Controls.Add(Me.txtPayChoice_H_Space)
        Me.GroupBoxPayOutOptions.Controls.Add(Me.lblPayChoice_H_Align)
        Me.GroupBoxPayOutOptions.Controls.Add(Me.lblPayChoice_H_Space)
        Me.GroupBoxPayOutOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxPayOutOptions.ForeColor = System.Drawing.Color.Red
        Me.GroupBoxPayOutOptions.Location = New System.Drawing.Point(48, 440)
        Me.GroupBoxPayOutOptions.Name = "GroupBoxPayOutOptions"
        Me.GroupBoxPayOutOptions.Size = New System.Drawing.Size(318, 50)
        Me.GroupBoxPayOutOptions.TabIndex = 129
        Me.GroupBoxPayOutOptions.TabStop = False
        Me.GroupBoxPayOutOptions.Text = "PayOut Choices:"
        Me.txtPayChoice_V_Align.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPayChoice_V_Align.Enabled = False
        Me.txtPayChoice_V_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtPayChoice_V_Align, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtPayChoice_V_Align, -10)
        Me.txtPayChoice_V_Align.Location = New System.Drawing.Point(176, 20)
        Me.txtPayChoice_V_Align.MaxLength = 5
        Me.txtPayChoice_V_Align.Name = "txtPayChoice_V_Align"
        Me.txtPayChoice_V_Align.Size = New System.Drawing.Size(22, 13)
        Me.txtPayChoice_V_Align.TabIndex = 113
        Me.txtPayChoice_V_Align.Text = ""
        Me.txtPayChoice_V_Align.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip2.SetToolTip(Me.txtPayChoice_V_Align, "Enter the new Vertical Alignment for the Payout options Blocks.  See Help under: " & _
                "Settings")
        Me.txtPayChoice_V_Align.WordWrap = False
        Me.lblPayChoice_V_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayChoice_V_Align.ForeColor = System.Drawing.Color.Black
        Me.lblPayChoice_V_Align.Location = New System.Drawing.Point(144, 15)
        Me.lblPayChoice_V_Align.Name = "lblPayChoice_V_Align"
        Me.lblPayChoice_V_Align.Size = New System.Drawing.Size(40, 32)
        Me.lblPayChoice_V_Align.TabIndex = 112
        Me.lblPayChoice_V_Align.Text = "V Align:"
        Me.lblPayChoice_V_Align.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrintPayoutChoices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPayoutChoices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintPayoutChoices.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPayoutChoices.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnPrintPayoutChoices, System.Windows.Forms.ErrorIconAlignment.TopLeft)
    End Sub

End Class
