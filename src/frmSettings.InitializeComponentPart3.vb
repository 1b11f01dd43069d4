Imports System.Data.SqlClient
Imports The_Lottery_Picker.Utilities.VS_Data
Imports The_Lottery_Picker.Utilities.Crystal_Reports
Imports The_Lottery_Picker.Utilities.File_IO

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        'errProvider
        Me.ErrorProvider2.SetIconPadding(Me.btnPrintPayoutChoices, -10)
        'btnPrintPayoutChoices
        Me.btnPrintPayoutChoices.Location = New System.Drawing.Point(272, 16)
        Me.btnPrintPayoutChoices.Name = "btnPrintPayoutChoices"
        Me.btnPrintPayoutChoices.Size = New System.Drawing.Size(40, 23)
        Me.btnPrintPayoutChoices.TabIndex = 110
        Me.btnPrintPayoutChoices.Text = "Edit"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnPrintPayoutChoices, "Edit/Save your new  Payout options Values")
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(2, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 16)
        Me.Label27.TabIndex = 111
        Me.Label27.Text = "Alignment:"
        'txtPayChoice_H_Align
        Me.txtPayChoice_H_Align.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPayChoice_H_Align.Enabled = False
        Me.txtPayChoice_H_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtPayChoice_H_Align, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtPayChoice_H_Align, -10)
        Me.txtPayChoice_H_Align.Location = New System.Drawing.Point(112, 20)
        Me.txtPayChoice_H_Align.MaxLength = 5
        Me.txtPayChoice_H_Align.Name = "txtPayChoice_H_Align"
        Me.txtPayChoice_H_Align.Size = New System.Drawing.Size(22, 13)
        Me.txtPayChoice_H_Align.TabIndex = 108
        Me.txtPayChoice_H_Align.Text = ""
        Me.txtPayChoice_H_Align.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtPayChoice_H_Align, "Enter the new Horizontal Alignment for the Payout options Blocks.  See Help under:" & _
                " Settings")
        Me.txtPayChoice_H_Align.WordWrap = False
        'txtPayChoice_H_Space
        Me.txtPayChoice_H_Space.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPayChoice_H_Space.Enabled = False
        Me.txtPayChoice_H_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtPayChoice_H_Space, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtPayChoice_H_Space, -10)
        Me.txtPayChoice_H_Space.Location = New System.Drawing.Point(243, 20)
        Me.txtPayChoice_H_Space.MaxLength = 5
        Me.txtPayChoice_H_Space.Name = "txtPayChoice_H_Space"
        Me.txtPayChoice_H_Space.Size = New System.Drawing.Size(22, 13)
        Me.txtPayChoice_H_Space.TabIndex = 109
        Me.txtPayChoice_H_Space.Text = ""
        Me.txtPayChoice_H_Space.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtPayChoice_H_Space, "Enter the new Horizontal Spacing for the Payout options Blocks.  See Help under: S" & _
                "ettings")
        Me.txtPayChoice_H_Space.WordWrap = False
        'lblPayChoice_H_Align
        Me.lblPayChoice_H_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayChoice_H_Align.ForeColor = System.Drawing.Color.Black
        Me.lblPayChoice_H_Align.Location = New System.Drawing.Point(80, 15)
        Me.lblPayChoice_H_Align.Name = "lblPayChoice_H_Align"
        Me.lblPayChoice_H_Align.Size = New System.Drawing.Size(40, 32)
        Me.lblPayChoice_H_Align.TabIndex = 106
        Me.lblPayChoice_H_Align.Text = "H Align:"
        Me.lblPayChoice_H_Align.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblPayChoice_H_Space
        Me.lblPayChoice_H_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayChoice_H_Space.ForeColor = System.Drawing.Color.Black
        Me.lblPayChoice_H_Space.Location = New System.Drawing.Point(208, 15)
        Me.lblPayChoice_H_Space.Name = "lblPayChoice_H_Space"
        Me.lblPayChoice_H_Space.Size = New System.Drawing.Size(40, 32)
        Me.lblPayChoice_H_Space.TabIndex = 107
        Me.lblPayChoice_H_Space.Text = "H Space:"
        Me.lblPayChoice_H_Space.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'GroupBoxButtons
        Me.GroupBoxButtons.Controls.Add(Me.btnPrintDefault)
        Me.GroupBoxButtons.Controls.Add(Me.btnPrintHelp)
        Me.GroupBoxButtons.Controls.Add(Me.btnPrintClose)
        Me.GroupBoxButtons.Location = New System.Drawing.Point(48, 400)
        Me.GroupBoxButtons.Name = "GroupBoxButtons"
        Me.GroupBoxButtons.Size = New System.Drawing.Size(318, 35)
        Me.GroupBoxButtons.TabIndex = 128
        Me.GroupBoxButtons.TabStop = False
        'btnPrintDefault
        Me.btnPrintDefault.BackColor = System.Drawing.Color.PaleGreen
        Me.btnPrintDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintDefault.Location = New System.Drawing.Point(0, 8)
        Me.btnPrintDefault.Name = "btnPrintDefault"
        Me.btnPrintDefault.Size = New System.Drawing.Size(144, 23)
        Me.btnPrintDefault.TabIndex = 119
        Me.btnPrintDefault.Text = "Reset Settings to Default"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnPrintDefault, "Reset Settings back to original defaults.")
        'btnPrintHelp
        Me.btnPrintHelp.BackColor = System.Drawing.Color.PaleGreen
        Me.btnPrintHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintHelp.Location = New System.Drawing.Point(160, 8)
        Me.btnPrintHelp.Name = "btnPrintHelp"
        Me.btnPrintHelp.TabIndex = 118
        Me.btnPrintHelp.Text = "Help"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnPrintHelp, "Click here to get help on these settings.")
        'btnPrintClose
        Me.btnPrintClose.BackColor = System.Drawing.Color.PaleGreen
        Me.btnPrintClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintClose.Location = New System.Drawing.Point(240, 8)
        Me.btnPrintClose.Name = "btnPrintClose"
        Me.btnPrintClose.TabIndex = 117
        Me.btnPrintClose.Text = "Close"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnPrintClose, "Close this window.")
        'lblStateForSettings
        Me.lblStateForSettings.BackColor = System.Drawing.SystemColors.Control
        Me.lblStateForSettings.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStateForSettings.ForeColor = System.Drawing.Color.Blue
        Me.lblStateForSettings.Location = New System.Drawing.Point(48, 1)
        Me.lblStateForSettings.Name = "lblStateForSettings"
        Me.lblStateForSettings.Size = New System.Drawing.Size(318, 16)
        Me.lblStateForSettings.TabIndex = 126
        Me.lblStateForSettings.Text = "State goes here"
        Me.lblStateForSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.btnSectionSpace)
        Me.GroupBox2.Controls.Add(Me.txtSectionSpace)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(48, 304)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(318, 44)
        Me.GroupBox2.TabIndex = 120
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Section Space:"
        'btnSectionSpace
        Me.btnSectionSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSectionSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSectionSpace.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnSectionSpace, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnSectionSpace, -10)
        Me.btnSectionSpace.Location = New System.Drawing.Point(272, 16)
        Me.btnSectionSpace.Name = "btnSectionSpace"
        Me.btnSectionSpace.Size = New System.Drawing.Size(40, 23)
        Me.btnSectionSpace.TabIndex = 5
        Me.btnSectionSpace.Text = "Edit"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnSectionSpace, "Edit/Save your new Section Space Values")
        'txtSectionSpace
        Me.txtSectionSpace.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSectionSpace.Enabled = False
        Me.txtSectionSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtSectionSpace, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtSectionSpace, -10)
        Me.txtSectionSpace.Location = New System.Drawing.Point(224, 19)
        Me.txtSectionSpace.Name = "txtSectionSpace"
        Me.txtSectionSpace.Size = New System.Drawing.Size(40, 13)
        Me.txtSectionSpace.TabIndex = 4
        Me.txtSectionSpace.Text = ""
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtSectionSpace, "Enter the amount of off-set for each Play Section.  See Help under: Settings")
        Me.txtSectionSpace.WordWrap = False
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(2, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Space between each section or play block. "
        'GroupBoxPowerplay
        Me.GroupBoxPowerplay.Controls.Add(Me.btnPrintPowerPlayAdjust)
        Me.GroupBoxPowerplay.Controls.Add(Me.Label38)
        Me.GroupBoxPowerplay.Controls.Add(Me.txtPP_H_Adjust)
        Me.GroupBoxPowerplay.Controls.Add(Me.txtPP_V_Adjust)
        Me.GroupBoxPowerplay.Controls.Add(Me.Label39)
        Me.GroupBoxPowerplay.Controls.Add(Me.Label40)
        Me.GroupBoxPowerplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxPowerplay.ForeColor = System.Drawing.Color.Red
        Me.GroupBoxPowerplay.Location = New System.Drawing.Point(48, 352)
        Me.GroupBoxPowerplay.Name = "GroupBoxPowerplay"
        Me.GroupBoxPowerplay.Size = New System.Drawing.Size(318, 44)
        Me.GroupBoxPowerplay.TabIndex = 116
        Me.GroupBoxPowerplay.TabStop = False
        Me.GroupBoxPowerplay.Text = "PowerPlay Box:"
        'btnPrintPowerPlayAdjust
        Me.btnPrintPowerPlayAdjust.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPowerPlayAdjust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintPowerPlayAdjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPowerPlayAdjust.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnPrintPowerPlayAdjust, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnPrintPowerPlayAdjust, -10)
        Me.btnPrintPowerPlayAdjust.Location = New System.Drawing.Point(272, 16)
        Me.btnPrintPowerPlayAdjust.Name = "btnPrintPowerPlayAdjust"
        Me.btnPrintPowerPlayAdjust.Size = New System.Drawing.Size(40, 23)
        Me.btnPrintPowerPlayAdjust.TabIndex = 110
        Me.btnPrintPowerPlayAdjust.Text = "Edit"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnPrintPowerPlayAdjust, "Edit/Save your new PowerPlay Values")
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(2, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 16)
        Me.Label38.TabIndex = 111
        Me.Label38.Text = "Alignment:"
        'txtPP_H_Adjust
        Me.txtPP_H_Adjust.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPP_H_Adjust.Enabled = False
        Me.txtPP_H_Adjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtPP_H_Adjust, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtPP_H_Adjust, -10)
        Me.txtPP_H_Adjust.Location = New System.Drawing.Point(128, 20)
        Me.txtPP_H_Adjust.MaxLength = 5
        Me.txtPP_H_Adjust.Name = "txtPP_H_Adjust"
        Me.txtPP_H_Adjust.Size = New System.Drawing.Size(40, 13)
        Me.txtPP_H_Adjust.TabIndex = 108
        Me.txtPP_H_Adjust.Text = ""
        Me.txtPP_H_Adjust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtPP_H_Adjust, "Enter the new Horizontal Alignment for the PowerPlay Block.  See Help under: Setti" & _
                "ngs")
        Me.txtPP_H_Adjust.WordWrap = False
        'txtPP_V_Adjust
        Me.txtPP_V_Adjust.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPP_V_Adjust.Enabled = False
        Me.txtPP_V_Adjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtPP_V_Adjust, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtPP_V_Adjust, -10)
        Me.txtPP_V_Adjust.Location = New System.Drawing.Point(224, 20)
        Me.txtPP_V_Adjust.MaxLength = 5
        Me.txtPP_V_Adjust.Name = "txtPP_V_Adjust"
        Me.txtPP_V_Adjust.Size = New System.Drawing.Size(40, 13)
        Me.txtPP_V_Adjust.TabIndex = 109
        Me.txtPP_V_Adjust.Text = ""
        Me.txtPP_V_Adjust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtPP_V_Adjust, "Enter the new Vertical Alignment for the PowerPlay Block.  See Help under: Settin" & _
                "gs")
        Me.txtPP_V_Adjust.WordWrap = False
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(80, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(50, 16)
        Me.Label39.TabIndex = 106
        Me.Label39.Text = "H-adjust:"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(176, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 16)
        Me.Label40.TabIndex = 107
        Me.Label40.Text = "V-adjust:"
        'GroupBoxAllBlocks
        Me.GroupBoxAllBlocks.Controls.Add(Me.txtWB_BlockHeight)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label32)
        Me.GroupBoxAllBlocks.Controls.Add(Me.btnWB_BlockSize)
        Me.GroupBoxAllBlocks.Controls.Add(Me.txtWB_BlockWidth)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label33)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label34)
        Me.GroupBoxAllBlocks.Controls.Add(Me.btnWB_Spacing)
        Me.GroupBoxAllBlocks.Controls.Add(Me.txtWB_V_Space)
        Me.GroupBoxAllBlocks.Controls.Add(Me.txtWB_H_Align)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label6)
        Me.GroupBoxAllBlocks.Controls.Add(Me.btnWB_Alignment)
        Me.GroupBoxAllBlocks.Controls.Add(Me.txtWB_V_Align)
        Me.GroupBoxAllBlocks.Controls.Add(Me.txtWB_H_Space)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label8)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label10)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label2)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label12)
        Me.GroupBoxAllBlocks.Controls.Add(Me.Label5)
        Me.GroupBoxAllBlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAllBlocks.ForeColor = System.Drawing.Color.Red
        Me.GroupBoxAllBlocks.Location = New System.Drawing.Point(48, 16)
        Me.GroupBoxAllBlocks.Name = "GroupBoxAllBlocks"
        Me.GroupBoxAllBlocks.Size = New System.Drawing.Size(318, 96)
        Me.GroupBoxAllBlocks.TabIndex = 115
        Me.GroupBoxAllBlocks.TabStop = False
        Me.GroupBoxAllBlocks.Text = "White Balls:"
        'txtWB_BlockHeight
        Me.txtWB_BlockHeight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_BlockHeight.Enabled = False
        Me.txtWB_BlockHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWB_BlockHeight.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_BlockHeight, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_BlockHeight, -10)
        Me.txtWB_BlockHeight.Location = New System.Drawing.Point(128, 16)
        Me.txtWB_BlockHeight.MaxLength = 5
        Me.txtWB_BlockHeight.Name = "txtWB_BlockHeight"
        Me.txtWB_BlockHeight.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_BlockHeight.TabIndex = 105
        Me.txtWB_BlockHeight.Text = ""
        Me.txtWB_BlockHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtWB_BlockHeight, "Enter the new block size for the white balls.  See Help under: Settings")
        Me.txtWB_BlockHeight.WordWrap = False
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(2, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(63, 16)
        Me.Label32.TabIndex = 108
        Me.Label32.Text = "Block Size:"
        'btnWB_BlockSize
        Me.btnWB_BlockSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWB_BlockSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWB_BlockSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWB_BlockSize.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnWB_BlockSize, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnWB_BlockSize, -10)
        Me.btnWB_BlockSize.Location = New System.Drawing.Point(272, 16)
        Me.btnWB_BlockSize.Name = "btnWB_BlockSize"
        Me.btnWB_BlockSize.Size = New System.Drawing.Size(40, 23)
        Me.btnWB_BlockSize.TabIndex = 107
        Me.btnWB_BlockSize.Text = "Edit"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnWB_BlockSize, "Edit/Save your new Block Size Values for the White Balls.")
        'txtWB_BlockWidth
        Me.txtWB_BlockWidth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_BlockWidth.Enabled = False
        Me.txtWB_BlockWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWB_BlockWidth.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_BlockWidth, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_BlockWidth, -10)
        Me.txtWB_BlockWidth.Location = New System.Drawing.Point(224, 16)
        Me.txtWB_BlockWidth.MaxLength = 5
        Me.txtWB_BlockWidth.Name = "txtWB_BlockWidth"
        Me.txtWB_BlockWidth.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_BlockWidth.TabIndex = 106
        Me.txtWB_BlockWidth.Text = ""
        Me.txtWB_BlockWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtWB_BlockWidth, "Enter the new block size for the white balls.  See Help under: Settings")
        Me.txtWB_BlockWidth.WordWrap = False
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(88, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 16)
        Me.Label33.TabIndex = 103
        Me.Label33.Text = "Height:"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(176, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 16)
        Me.Label34.TabIndex = 104
        Me.Label34.Text = "Width:"
        'btnWB_Spacing
        Me.btnWB_Spacing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWB_Spacing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWB_Spacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWB_Spacing.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnWB_Spacing, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnWB_Spacing, -10)
        Me.btnWB_Spacing.Location = New System.Drawing.Point(272, 64)
        Me.btnWB_Spacing.Name = "btnWB_Spacing"
        Me.btnWB_Spacing.Size = New System.Drawing.Size(40, 23)
        Me.btnWB_Spacing.TabIndex = 101
        Me.btnWB_Spacing.Text = "Edit"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnWB_Spacing, "your new Space Values for the White Ball Boxes.")
        'txtWB_V_Space
        Me.txtWB_V_Space.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_V_Space.Enabled = False
        Me.txtWB_V_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWB_V_Space.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_V_Space, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_V_Space, -10)
        Me.txtWB_V_Space.Location = New System.Drawing.Point(224, 64)
        Me.txtWB_V_Space.MaxLength = 5
        Me.txtWB_V_Space.Name = "txtWB_V_Space"
        Me.txtWB_V_Space.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_V_Space.TabIndex = 100
        Me.txtWB_V_Space.Text = ""
        Me.txtWB_V_Space.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtWB_V_Space, "Enter the new Vertical Spacing for the White balls.  See Help under: Settings")
        Me.txtWB_V_Space.WordWrap = False
        'txtWB_H_Align
        Me.txtWB_H_Align.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_H_Align.Enabled = False
        Me.txtWB_H_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWB_H_Align.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_H_Align, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_H_Align, -10)
        Me.txtWB_H_Align.Location = New System.Drawing.Point(128, 40)
        Me.txtWB_H_Align.MaxLength = 5
        Me.txtWB_H_Align.Name = "txtWB_H_Align"
        Me.txtWB_H_Align.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_H_Align.TabIndex = 93
        Me.txtWB_H_Align.Text = ""
        Me.txtWB_H_Align.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtWB_H_Align, "Enter the new Horizontal Alignment for the White balls.  See Help under: Settings" & _
                "")
        Me.txtWB_H_Align.WordWrap = False
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(2, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 16)
        Me.Label6.TabIndex = 96
        Me.Label6.Text = "Alignment:"
        'btnWB_Alignment
        Me.btnWB_Alignment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWB_Alignment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWB_Alignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWB_Alignment.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnWB_Alignment, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnWB_Alignment, -10)
        Me.btnWB_Alignment.Location = New System.Drawing.Point(272, 40)
        Me.btnWB_Alignment.Name = "btnWB_Alignment"
        Me.btnWB_Alignment.Size = New System.Drawing.Size(40, 23)
        Me.btnWB_Alignment.TabIndex = 95
        Me.btnWB_Alignment.Text = "Edit"
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.btnWB_Alignment, "Edit/Save your new Alignment Values for the White Ball Boxes.")
        'txtWB_V_Align
        Me.txtWB_V_Align.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_V_Align.Enabled = False
        Me.txtWB_V_Align.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWB_V_Align.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_V_Align, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_V_Align, -10)
        Me.txtWB_V_Align.Location = New System.Drawing.Point(224, 40)
        Me.txtWB_V_Align.MaxLength = 5
        Me.txtWB_V_Align.Name = "txtWB_V_Align"
        Me.txtWB_V_Align.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_V_Align.TabIndex = 94
        Me.txtWB_V_Align.Text = ""
        Me.txtWB_V_Align.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtWB_V_Align, "Enter the new Vertical Alignment for the White balls.  See Help under: Settings")
        Me.txtWB_V_Align.WordWrap = False
        'txtWB_H_Space
        Me.txtWB_H_Space.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_H_Space.Enabled = False
        Me.txtWB_H_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWB_H_Space.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_H_Space, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_H_Space, -10)
        Me.txtWB_H_Space.Location = New System.Drawing.Point(128, 64)
        Me.txtWB_H_Space.MaxLength = 5
        Me.txtWB_H_Space.Name = "txtWB_H_Space"
        Me.txtWB_H_Space.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_H_Space.TabIndex = 99
        Me.txtWB_H_Space.Text = ""
        Me.txtWB_H_Space.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ToolTip
        Me.ToolTip2.SetToolTip(Me.txtWB_H_Space, "Enter the new Horizontal Spacing for the White balls.  See Help under: Settings")
        Me.txtWB_H_Space.WordWrap = False
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(2, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 16)
        Me.Label8.TabIndex = 102
        Me.Label8.Text = "Spacing:"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(80, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 16)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "H-Space:"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(88, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "H-align:"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(176, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 16)
        Me.Label12.TabIndex = 98
        Me.Label12.Text = "V-Space:"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(176, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 16)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "V-align:"
        'Label31
        Me.Label31.Location = New System.Drawing.Point(336, 328)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(264, 64)
        Me.Label31.TabIndex = 127
        Me.Label31.Text = "To better align your printer to your play slips, change the values below.  The ac" & _
            "ceptable range is (+999 to –999).  Fractions may be used such as (3.6) or (-7.4)." & _
            "  "" X "" is horizontal and "" Y "" is Vertical alignment.  For more information, click hel" & _
            "p."
        Me.Label31.Visible = False
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.btnRowDifference)
        Me.GroupBox6.Controls.Add(Me.txtRowDifference)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Red
        Me.GroupBox6.Location = New System.Drawing.Point(336, 264)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(264, 44)
        Me.GroupBox6.TabIndex = 125
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Row count difference:"
        Me.GroupBox6.Visible = False
        'btnRowDifference
        Me.btnRowDifference.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRowDifference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRowDifference.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnRowDifference, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnRowDifference, -10)
        Me.btnRowDifference.Location = New System.Drawing.Point(216, 16)
        Me.btnRowDifference.Name = "btnRowDifference"
        Me.btnRowDifference.Size = New System.Drawing.Size(40, 23)
        Me.btnRowDifference.TabIndex = 5
        Me.btnRowDifference.Text = "Edit"
        'txtRowDifference
        Me.txtRowDifference.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRowDifference.Enabled = False
        Me.txtRowDifference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtRowDifference, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtRowDifference, -10)
        Me.txtRowDifference.Location = New System.Drawing.Point(168, 16)
        Me.txtRowDifference.Name = "txtRowDifference"
        Me.txtRowDifference.Size = New System.Drawing.Size(40, 13)
        Me.txtRowDifference.TabIndex = 4
        Me.txtRowDifference.Text = ""
        Me.txtRowDifference.WordWrap = False
        'Label61
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(2, 13)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(134, 24)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "Subtract rows of Money Balls from rows of White Balls:"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.btnMB_No_V_Columns)
        Me.GroupBox5.Controls.Add(Me.txtMB_No_V_Columns)
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Controls.Add(Me.btnMB_No_H_Rows)
        Me.GroupBox5.Controls.Add(Me.txtMB_No_H_Rows)
        Me.GroupBox5.Controls.Add(Me.Label58)
        Me.GroupBox5.Controls.Add(Me.btnMB_Initial_V_Offset)
        Me.GroupBox5.Controls.Add(Me.txtMB_Initial_V_Offset)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.btnMB_Initial_H_Offset)
        Me.GroupBox5.Controls.Add(Me.txtMB_Initial_H_Offset)
        Me.GroupBox5.Controls.Add(Me.Label60)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Red
        Me.GroupBox5.Location = New System.Drawing.Point(336, 136)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(264, 120)
        Me.GroupBox5.TabIndex = 124
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Money Balls:"
        Me.GroupBox5.Visible = False
        'btnMB_No_V_Columns
        Me.btnMB_No_V_Columns.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMB_No_V_Columns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMB_No_V_Columns.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnMB_No_V_Columns, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnMB_No_V_Columns, -10)
        Me.btnMB_No_V_Columns.Location = New System.Drawing.Point(216, 88)
        Me.btnMB_No_V_Columns.Name = "btnMB_No_V_Columns"
        Me.btnMB_No_V_Columns.Size = New System.Drawing.Size(40, 23)
        Me.btnMB_No_V_Columns.TabIndex = 11
        Me.btnMB_No_V_Columns.Text = "Edit"
        'txtMB_No_V_Columns
        Me.txtMB_No_V_Columns.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_No_V_Columns.Enabled = False
        Me.txtMB_No_V_Columns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_No_V_Columns, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_No_V_Columns, -10)
        Me.txtMB_No_V_Columns.Location = New System.Drawing.Point(168, 88)
        Me.txtMB_No_V_Columns.Name = "txtMB_No_V_Columns"
        Me.txtMB_No_V_Columns.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_No_V_Columns.TabIndex = 10
        Me.txtMB_No_V_Columns.Text = ""
        Me.txtMB_No_V_Columns.WordWrap = False
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(8, 64)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(151, 16)
        Me.Label57.TabIndex = 9
        Me.Label57.Text = "Number of Horizontal Rows:"
    End Sub

#End Region

End Class
