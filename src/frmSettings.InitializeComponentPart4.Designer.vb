Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSettings))
        Me.btnMB_No_H_Rows.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMB_No_H_Rows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMB_No_H_Rows.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnMB_No_H_Rows, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnMB_No_H_Rows, -10)
        Me.btnMB_No_H_Rows.Location = New System.Drawing.Point(216, 64)
        Me.btnMB_No_H_Rows.Name = "btnMB_No_H_Rows"
        Me.btnMB_No_H_Rows.Size = New System.Drawing.Size(40, 23)
        Me.btnMB_No_H_Rows.TabIndex = 8
        Me.btnMB_No_H_Rows.Text = "Edit"
        Me.txtMB_No_H_Rows.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_No_H_Rows.Enabled = False
        Me.txtMB_No_H_Rows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_No_H_Rows, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_No_H_Rows, -10)
        Me.txtMB_No_H_Rows.Location = New System.Drawing.Point(168, 64)
        Me.txtMB_No_H_Rows.Name = "txtMB_No_H_Rows"
        Me.txtMB_No_H_Rows.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_No_H_Rows.TabIndex = 7
        Me.txtMB_No_H_Rows.Text = ""
        Me.txtMB_No_H_Rows.WordWrap = False
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(8, 88)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(155, 16)
        Me.Label58.TabIndex = 6
        Me.Label58.Text = "Number of Vertical Columns:"
        Me.btnMB_Initial_V_Offset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMB_Initial_V_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMB_Initial_V_Offset.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnMB_Initial_V_Offset, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnMB_Initial_V_Offset, -10)
        Me.btnMB_Initial_V_Offset.Location = New System.Drawing.Point(216, 40)
        Me.btnMB_Initial_V_Offset.Name = "btnMB_Initial_V_Offset"
        Me.btnMB_Initial_V_Offset.Size = New System.Drawing.Size(40, 23)
        Me.btnMB_Initial_V_Offset.TabIndex = 5
        Me.btnMB_Initial_V_Offset.Text = "Edit"
        Me.txtMB_Initial_V_Offset.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_Initial_V_Offset.Enabled = False
        Me.txtMB_Initial_V_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_Initial_V_Offset, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_Initial_V_Offset, -10)
        Me.txtMB_Initial_V_Offset.Location = New System.Drawing.Point(168, 40)
        Me.txtMB_Initial_V_Offset.Name = "txtMB_Initial_V_Offset"
        Me.txtMB_Initial_V_Offset.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_Initial_V_Offset.TabIndex = 4
        Me.txtMB_Initial_V_Offset.Text = ""
        Me.txtMB_Initial_V_Offset.WordWrap = False
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(8, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(113, 16)
        Me.Label59.TabIndex = 3
        Me.Label59.Text = "Initial Vertical Offset:"
        Me.btnMB_Initial_H_Offset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMB_Initial_H_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMB_Initial_H_Offset.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnMB_Initial_H_Offset, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnMB_Initial_H_Offset, -10)
        Me.btnMB_Initial_H_Offset.Location = New System.Drawing.Point(216, 16)
        Me.btnMB_Initial_H_Offset.Name = "btnMB_Initial_H_Offset"
        Me.btnMB_Initial_H_Offset.Size = New System.Drawing.Size(40, 23)
        Me.btnMB_Initial_H_Offset.TabIndex = 2
        Me.btnMB_Initial_H_Offset.Text = "Edit"
        Me.txtMB_Initial_H_Offset.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMB_Initial_H_Offset.Enabled = False
        Me.txtMB_Initial_H_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtMB_Initial_H_Offset, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtMB_Initial_H_Offset, -10)
        Me.txtMB_Initial_H_Offset.Location = New System.Drawing.Point(168, 16)
        Me.txtMB_Initial_H_Offset.Name = "txtMB_Initial_H_Offset"
        Me.txtMB_Initial_H_Offset.Size = New System.Drawing.Size(40, 13)
        Me.txtMB_Initial_H_Offset.TabIndex = 1
        Me.txtMB_Initial_H_Offset.Text = ""
        Me.txtMB_Initial_H_Offset.WordWrap = False
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(8, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(127, 16)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Initial Horizontal Offset:"
        Me.GroupBox4.Controls.Add(Me.btnWB_No_H_Rows)
        Me.GroupBox4.Controls.Add(Me.txtWB_No_V_Columns)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.btnWB_No_V_Columns)
        Me.GroupBox4.Controls.Add(Me.txtWB_No_H_Rows)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.btnWB_Initial_V_Offset)
        Me.GroupBox4.Controls.Add(Me.txtWB_Initial_V_Offset)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.btnWB_Initial_H_Offset)
        Me.GroupBox4.Controls.Add(Me.txtWB_Initial_H_Offset)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Red
        Me.GroupBox4.Location = New System.Drawing.Point(336, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(264, 120)
        Me.GroupBox4.TabIndex = 123
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "White Balls:"
        Me.GroupBox4.Visible = False
        Me.btnWB_No_H_Rows.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWB_No_H_Rows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWB_No_H_Rows.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnWB_No_H_Rows, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnWB_No_H_Rows, -10)
        Me.btnWB_No_H_Rows.Location = New System.Drawing.Point(216, 64)
        Me.btnWB_No_H_Rows.Name = "btnWB_No_H_Rows"
        Me.btnWB_No_H_Rows.Size = New System.Drawing.Size(40, 23)
        Me.btnWB_No_H_Rows.TabIndex = 11
        Me.btnWB_No_H_Rows.Text = "Edit"
        Me.txtWB_No_V_Columns.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_No_V_Columns.Enabled = False
        Me.txtWB_No_V_Columns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_No_V_Columns, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_No_V_Columns, -10)
        Me.txtWB_No_V_Columns.Location = New System.Drawing.Point(168, 88)
        Me.txtWB_No_V_Columns.Name = "txtWB_No_V_Columns"
        Me.txtWB_No_V_Columns.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_No_V_Columns.TabIndex = 10
        Me.txtWB_No_V_Columns.Text = ""
        Me.txtWB_No_V_Columns.WordWrap = False
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(8, 64)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(151, 16)
        Me.Label56.TabIndex = 9
        Me.Label56.Text = "Number of Horizontal Rows:"
        Me.btnWB_No_V_Columns.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWB_No_V_Columns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWB_No_V_Columns.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnWB_No_V_Columns, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnWB_No_V_Columns, -10)
        Me.btnWB_No_V_Columns.Location = New System.Drawing.Point(216, 88)
        Me.btnWB_No_V_Columns.Name = "btnWB_No_V_Columns"
        Me.btnWB_No_V_Columns.Size = New System.Drawing.Size(40, 23)
        Me.btnWB_No_V_Columns.TabIndex = 8
        Me.btnWB_No_V_Columns.Text = "Edit"
        Me.txtWB_No_H_Rows.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_No_H_Rows.Enabled = False
        Me.txtWB_No_H_Rows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_No_H_Rows, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_No_H_Rows, -10)
        Me.txtWB_No_H_Rows.Location = New System.Drawing.Point(168, 64)
        Me.txtWB_No_H_Rows.Name = "txtWB_No_H_Rows"
        Me.txtWB_No_H_Rows.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_No_H_Rows.TabIndex = 7
        Me.txtWB_No_H_Rows.Text = ""
        Me.txtWB_No_H_Rows.WordWrap = False
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(8, 88)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(155, 16)
        Me.Label55.TabIndex = 6
        Me.Label55.Text = "Number of Vertical Columns:"
        Me.btnWB_Initial_V_Offset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWB_Initial_V_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWB_Initial_V_Offset.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnWB_Initial_V_Offset, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnWB_Initial_V_Offset, -10)
        Me.btnWB_Initial_V_Offset.Location = New System.Drawing.Point(216, 40)
        Me.btnWB_Initial_V_Offset.Name = "btnWB_Initial_V_Offset"
        Me.btnWB_Initial_V_Offset.Size = New System.Drawing.Size(40, 23)
        Me.btnWB_Initial_V_Offset.TabIndex = 5
        Me.btnWB_Initial_V_Offset.Text = "Edit"
        Me.txtWB_Initial_V_Offset.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_Initial_V_Offset.Enabled = False
        Me.txtWB_Initial_V_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_Initial_V_Offset, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_Initial_V_Offset, -10)
        Me.txtWB_Initial_V_Offset.Location = New System.Drawing.Point(168, 40)
        Me.txtWB_Initial_V_Offset.Name = "txtWB_Initial_V_Offset"
        Me.txtWB_Initial_V_Offset.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_Initial_V_Offset.TabIndex = 4
        Me.txtWB_Initial_V_Offset.Text = ""
        Me.txtWB_Initial_V_Offset.WordWrap = False
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(8, 40)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(113, 16)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "Initial Vertical Offset:"
        Me.btnWB_Initial_H_Offset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWB_Initial_H_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWB_Initial_H_Offset.ForeColor = System.Drawing.Color.Black
        Me.ErrorProvider2.SetIconAlignment(Me.btnWB_Initial_H_Offset, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.btnWB_Initial_H_Offset, -10)
        Me.btnWB_Initial_H_Offset.Location = New System.Drawing.Point(216, 16)
        Me.btnWB_Initial_H_Offset.Name = "btnWB_Initial_H_Offset"
        Me.btnWB_Initial_H_Offset.Size = New System.Drawing.Size(40, 23)
        Me.btnWB_Initial_H_Offset.TabIndex = 2
        Me.btnWB_Initial_H_Offset.Text = "Edit"
        Me.txtWB_Initial_H_Offset.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWB_Initial_H_Offset.Enabled = False
        Me.txtWB_Initial_H_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider2.SetIconAlignment(Me.txtWB_Initial_H_Offset, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider2.SetIconPadding(Me.txtWB_Initial_H_Offset, -10)
        Me.txtWB_Initial_H_Offset.Location = New System.Drawing.Point(168, 16)
        Me.txtWB_Initial_H_Offset.Name = "txtWB_Initial_H_Offset"
        Me.txtWB_Initial_H_Offset.Size = New System.Drawing.Size(40, 13)
        Me.txtWB_Initial_H_Offset.TabIndex = 1
        Me.txtWB_Initial_H_Offset.Text = ""
        Me.txtWB_Initial_H_Offset.WordWrap = False
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(8, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(127, 16)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Initial Horizontal Offset:"
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label29.Location = New System.Drawing.Point(0, 104)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 32)
        Me.Label29.TabIndex = 135
        Me.Label29.Text = "Export Settings"
        Me.Button2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 7.0!)
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(0, 240)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 32)
        Me.Button2.TabIndex = 134
        Me.ToolTip2.SetToolTip(Me.Button2, "Restore your saved Printer settings.")
        Me.pnlArrorBox.BackColor = System.Drawing.Color.Yellow
        Me.pnlArrorBox.Controls.Add(Me.lblScrollDown)
        Me.pnlArrorBox.Controls.Add(Me.PictureBoxDownArrow4)
        Me.pnlArrorBox.Controls.Add(Me.PictureBoxDownArrow3)
        Me.pnlArrorBox.Controls.Add(Me.PictureBoxDownArrow2)
        Me.pnlArrorBox.Controls.Add(Me.PictureBoxDownArrow)
        Me.pnlArrorBox.Location = New System.Drawing.Point(368, 312)
        Me.pnlArrorBox.Name = "pnlArrorBox"
        Me.pnlArrorBox.Size = New System.Drawing.Size(32, 120)
        Me.pnlArrorBox.TabIndex = 141
        Me.lblScrollDown.BackColor = System.Drawing.Color.Yellow
        Me.lblScrollDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScrollDown.Location = New System.Drawing.Point(0, 0)
        Me.lblScrollDown.Name = "lblScrollDown"
        Me.lblScrollDown.Size = New System.Drawing.Size(33, 25)
        Me.lblScrollDown.TabIndex = 141
        Me.lblScrollDown.Text = "Scroll Down"
        Me.PictureBoxDownArrow4.Image = CType(resources.GetObject("PictureBoxDownArrow4.Image"), System.Drawing.Image)
        Me.PictureBoxDownArrow4.Location = New System.Drawing.Point(8, 24)
        Me.PictureBoxDownArrow4.Name = "PictureBoxDownArrow4"
        Me.PictureBoxDownArrow4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxDownArrow4.TabIndex = 140
        Me.PictureBoxDownArrow4.TabStop = False
        Me.PictureBoxDownArrow3.Image = CType(resources.GetObject("PictureBoxDownArrow3.Image"), System.Drawing.Image)
        Me.PictureBoxDownArrow3.Location = New System.Drawing.Point(8, 48)
        Me.PictureBoxDownArrow3.Name = "PictureBoxDownArrow3"
        Me.PictureBoxDownArrow3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxDownArrow3.TabIndex = 139
        Me.PictureBoxDownArrow3.TabStop = False
        Me.PictureBoxDownArrow2.Image = CType(resources.GetObject("PictureBoxDownArrow2.Image"), System.Drawing.Image)
        Me.PictureBoxDownArrow2.Location = New System.Drawing.Point(8, 72)
        Me.PictureBoxDownArrow2.Name = "PictureBoxDownArrow2"
        Me.PictureBoxDownArrow2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxDownArrow2.TabIndex = 138
        Me.PictureBoxDownArrow2.TabStop = False
        Me.PictureBoxDownArrow.Image = CType(resources.GetObject("PictureBoxDownArrow.Image"), System.Drawing.Image)
        Me.PictureBoxDownArrow.Location = New System.Drawing.Point(8, 96)
        Me.PictureBoxDownArrow.Name = "PictureBoxDownArrow"
        Me.PictureBoxDownArrow.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxDownArrow.TabIndex = 130
        Me.PictureBoxDownArrow.TabStop = False
        Me.TPagePayoffs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TPagePayoffs.Controls.Add(Me.btnHelpTab3)
        Me.TPagePayoffs.Controls.Add(Me.Label24)
        Me.TPagePayoffs.Controls.Add(Me.btnCancelPayoffs)
        Me.TPagePayoffs.Controls.Add(Me.PictureBox3)
        Me.TPagePayoffs.Controls.Add(Me.btnEditPayoffs)
        Me.TPagePayoffs.Controls.Add(Me.btnSavePayoffs)
        Me.TPagePayoffs.Controls.Add(Me.btnDefaults)
        Me.TPagePayoffs.Controls.Add(Me.Button1)
        Me.TPagePayoffs.Controls.Add(Me.Label23)
        Me.TPagePayoffs.Controls.Add(Me.Label22)
        Me.TPagePayoffs.Controls.Add(Me.Label21)
        Me.TPagePayoffs.Controls.Add(Me.Label20)
        Me.TPagePayoffs.Controls.Add(Me.Label19)
        Me.TPagePayoffs.Controls.Add(Me.Label18)
        Me.TPagePayoffs.Controls.Add(Me.Label17)
        Me.TPagePayoffs.Controls.Add(Me.Label16)
        Me.TPagePayoffs.Controls.Add(Me.Label15)
        Me.TPagePayoffs.Controls.Add(Me.Label14)
        Me.TPagePayoffs.Controls.Add(Me.Label13)
        Me.TPagePayoffs.Controls.Add(Me.lbl5AndMoneyBall)
        Me.TPagePayoffs.Controls.Add(Me.Label11)
        Me.TPagePayoffs.Controls.Add(Me.lbl4AndMoneyBall)
        Me.TPagePayoffs.Controls.Add(Me.Label9)
        Me.TPagePayoffs.Controls.Add(Me.lbl3AndMoneyBall)
        Me.TPagePayoffs.Controls.Add(Me.Label7)
        Me.TPagePayoffs.Controls.Add(Me.lbl2AndMoneyBall)
        Me.TPagePayoffs.Controls.Add(Me.lbl1AndMoneyBall)
        Me.TPagePayoffs.Controls.Add(Me.Label4)
        Me.TPagePayoffs.Location = New System.Drawing.Point(4, 22)
        Me.TPagePayoffs.Name = "TPagePayoffs"
        Me.TPagePayoffs.Size = New System.Drawing.Size(418, 437)
        Me.TPagePayoffs.TabIndex = 2
        Me.TPagePayoffs.Text = "Payoffs"
        Me.btnHelpTab3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelpTab3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelpTab3.Location = New System.Drawing.Point(245, 269)
        Me.btnHelpTab3.Name = "btnHelpTab3"
        Me.btnHelpTab3.TabIndex = 80
        Me.btnHelpTab3.Text = "Help"
        Me.ToolTip2.SetToolTip(Me.btnHelpTab3, "Click here for help.")
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Location = New System.Drawing.Point(8, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(248, 64)
        Me.Label24.TabIndex = 35
        Me.Label24.Text = "Below, you may edit the Payoff amounts for each winning combination of balls.  Cl" & _
        "ick the Edit button to edit.  Click the Default button to reset all amounts back" & _
        " to their default values.  Click the cancel button to Cancel all changes."
        Me.btnCancelPayoffs.BackColor = System.Drawing.Color.Green
        Me.btnCancelPayoffs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelPayoffs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelPayoffs.Location = New System.Drawing.Point(328, 203)
        Me.btnCancelPayoffs.Name = "btnCancelPayoffs"
        Me.btnCancelPayoffs.TabIndex = 34
        Me.btnCancelPayoffs.Text = "Cancel"
        Me.ToolTip2.SetToolTip(Me.btnCancelPayoffs, "Click this to cancel any changes you have made.")
        Me.btnCancelPayoffs.Visible = False
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(264, 16)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(136, 104)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 33
        Me.PictureBox3.TabStop = False
        Me.btnEditPayoffs.BackColor = System.Drawing.Color.Red
        Me.btnEditPayoffs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditPayoffs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPayoffs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditPayoffs.Location = New System.Drawing.Point(328, 139)
        Me.btnEditPayoffs.Name = "btnEditPayoffs"
        Me.btnEditPayoffs.TabIndex = 32
        Me.btnEditPayoffs.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.btnEditPayoffs, "Click this button to edit the boxes on the left.")
        Me.btnSavePayoffs.BackColor = System.Drawing.Color.Red
        Me.btnSavePayoffs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSavePayoffs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePayoffs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePayoffs.Location = New System.Drawing.Point(328, 171)
        Me.btnSavePayoffs.Name = "btnSavePayoffs"
        Me.btnSavePayoffs.TabIndex = 31
        Me.btnSavePayoffs.Text = "Save"
        Me.ToolTip2.SetToolTip(Me.btnSavePayoffs, "Click this to save all the changes you have made.")
        Me.btnSavePayoffs.Visible = False
        Me.btnDefaults.BackColor = System.Drawing.Color.Green
        Me.btnDefaults.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefaults.Location = New System.Drawing.Point(328, 235)
        Me.btnDefaults.Name = "btnDefaults"
        Me.btnDefaults.TabIndex = 30
        Me.btnDefaults.Text = "Default"
        Me.ToolTip2.SetToolTip(Me.btnDefaults, "Ckick to restore the settings to their defaults.")
        Me.btnDefaults.Visible = False
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(328, 269)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Close"
        Me.ToolTip2.SetToolTip(Me.Button1, "Close the Settings window.")
        Me.Label23.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(152, 272)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(13, 18)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "$"
        Me.Label22.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(152, 248)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 18)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "$"
        Me.Label21.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(152, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(13, 18)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "$"
        Me.Label20.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(152, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(13, 18)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "$"
        Me.Label19.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(152, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 18)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "$"
        Me.Label18.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(152, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 18)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "$"
        Me.Label17.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(152, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 18)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "$"
        Me.Label16.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(152, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 18)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "$"
        Me.Label15.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(152, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 18)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "$"
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(104, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "JackPot!"
        Me.Label13.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(232, 78)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 25)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "+"
        Me.lbl5AndMoneyBall.BackColor = System.Drawing.SystemColors.Control
        Me.lbl5AndMoneyBall.Location = New System.Drawing.Point(8, 81)
        Me.lbl5AndMoneyBall.Name = "lbl5AndMoneyBall"
    End Sub

End Class
