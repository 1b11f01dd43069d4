Partial Class frmSettings
#Region " Windows Form Designer generated code "

    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSettings))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblUsePowerfallURLToGetDrawings = New System.Windows.Forms.Label()
        Me.chkUsePowerfallURLToGetDrawings = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkMMNewDrawingsUpdate = New System.Windows.Forms.CheckBox()
        Me.chkPBNewDrawingsUpdate = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkUpdates = New System.Windows.Forms.CheckBox()
        Me.btnHelpTab1 = New System.Windows.Forms.Button()
        Me.btnSaveURL = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.ChkAutolaunch = New System.Windows.Forms.CheckBox()
        Me.chkKeepOnTop = New System.Windows.Forms.CheckBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chkToolTip = New System.Windows.Forms.CheckBox()
        Me.TabLotterySettings = New System.Windows.Forms.TabPage()
        Me.grpboxLoadDataBaseSettings = New System.Windows.Forms.GroupBox()
        Me.lblLoadingDayabaseMessage = New System.Windows.Forms.Label()
        Me.btnCancelDatabaseLoadDate = New System.Windows.Forms.Button()
        Me.btnDefaultToDatabaseLoadDate = New System.Windows.Forms.Button()
        Me.txtDateToSave = New System.Windows.Forms.TextBox()
        Me.optLoadFullDatabase = New System.Windows.Forms.RadioButton()
        Me.optLoadPartialDatabase = New System.Windows.Forms.RadioButton()
        Me.btnEditDatabaseLoadDate = New System.Windows.Forms.Button()
        Me.btnCancelSettings = New System.Windows.Forms.Button()
        Me.btnHelpTab2 = New System.Windows.Forms.Button()
        Me.btnClose2 = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblMaxLotteryBalls = New System.Windows.Forms.Label()
        Me.lblMaxMoneyBall = New System.Windows.Forms.Label()
        Me.txtMaxPowerball = New System.Windows.Forms.TextBox()
        Me.txtMaxi5LotteryNumbers = New System.Windows.Forms.TextBox()
        Me.TPagePrinterSettings = New System.Windows.Forms.TabPage()
        Me.GroupBoxSlipNumbers = New System.Windows.Forms.GroupBox()
        Me.txtSlipNumbers_V_Align = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btntxtSlipNumbersAlign = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSlipNumbers_H_Align = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblDeleteNumberMessage = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtMB_BlockHeight = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.btnMB_BlockSize = New System.Windows.Forms.Button()
        Me.txtMB_BlockWidth = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.btnMB_Spacing = New System.Windows.Forms.Button()
        Me.txtMB_V_Space = New System.Windows.Forms.TextBox()
        Me.txtMB_H_Align = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.btnMB_Alignment = New System.Windows.Forms.Button()
        Me.txtMB_V_Align = New System.Windows.Forms.TextBox()
        Me.txtMB_H_Space = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.GroupBoxMultiPlay = New System.Windows.Forms.GroupBox()
        Me.btnPrintMulityPlaySpacing = New System.Windows.Forms.Button()
        Me.txtMulityPlay_V_Space = New System.Windows.Forms.TextBox()
        Me.txtMulityPlay_H_Space = New System.Windows.Forms.TextBox()
        Me.lbl_H_Space = New System.Windows.Forms.Label()
        Me.btnPrintMulityPlayAdjust = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtMultiPlay_H_Adjust = New System.Windows.Forms.TextBox()
        Me.txtMultiPlay_V_Adjust = New System.Windows.Forms.TextBox()
        Me.lbl_MP_Spacing = New System.Windows.Forms.Label()
        Me.lbl_H_Adjust = New System.Windows.Forms.Label()
        Me.lbl_V_TOP = New System.Windows.Forms.Label()
        Me.lbl_V_Bottom = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btnSavePrinterSettings = New System.Windows.Forms.Button()
        Me.txtStateToAddToInI_FileForPrinterSettings = New System.Windows.Forms.TextBox()
        Me.btnInI = New System.Windows.Forms.Button()
        Me.GroupBoxPayOutOptions = New System.Windows.Forms.GroupBox()
        Me.txtPayChoice_V_Align = New System.Windows.Forms.TextBox()
        Me.lblPayChoice_V_Align = New System.Windows.Forms.Label()
        Me.btnPrintPayoutChoices = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtPayChoice_H_Align = New System.Windows.Forms.TextBox()
        Me.txtPayChoice_H_Space = New System.Windows.Forms.TextBox()
        Me.lblPayChoice_H_Align = New System.Windows.Forms.Label()
        Me.lblPayChoice_H_Space = New System.Windows.Forms.Label()
        Me.GroupBoxButtons = New System.Windows.Forms.GroupBox()
        Me.btnPrintDefault = New System.Windows.Forms.Button()
        Me.btnPrintHelp = New System.Windows.Forms.Button()
        Me.btnPrintClose = New System.Windows.Forms.Button()
        Me.lblStateForSettings = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSectionSpace = New System.Windows.Forms.Button()
        Me.txtSectionSpace = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxPowerplay = New System.Windows.Forms.GroupBox()
        Me.btnPrintPowerPlayAdjust = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtPP_H_Adjust = New System.Windows.Forms.TextBox()
        Me.txtPP_V_Adjust = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBoxAllBlocks = New System.Windows.Forms.GroupBox()
        Me.txtWB_BlockHeight = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btnWB_BlockSize = New System.Windows.Forms.Button()
        Me.txtWB_BlockWidth = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btnWB_Spacing = New System.Windows.Forms.Button()
        Me.txtWB_V_Space = New System.Windows.Forms.TextBox()
        Me.txtWB_H_Align = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnWB_Alignment = New System.Windows.Forms.Button()
        Me.txtWB_V_Align = New System.Windows.Forms.TextBox()
        Me.txtWB_H_Space = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnRowDifference = New System.Windows.Forms.Button()
        Me.txtRowDifference = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnMB_No_V_Columns = New System.Windows.Forms.Button()
        Me.txtMB_No_V_Columns = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.btnMB_No_H_Rows = New System.Windows.Forms.Button()
        Me.txtMB_No_H_Rows = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.btnMB_Initial_V_Offset = New System.Windows.Forms.Button()
        Me.txtMB_Initial_V_Offset = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.btnMB_Initial_H_Offset = New System.Windows.Forms.Button()
        Me.txtMB_Initial_H_Offset = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnWB_No_H_Rows = New System.Windows.Forms.Button()
        Me.txtWB_No_V_Columns = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.btnWB_No_V_Columns = New System.Windows.Forms.Button()
        Me.txtWB_No_H_Rows = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.btnWB_Initial_V_Offset = New System.Windows.Forms.Button()
        Me.txtWB_Initial_V_Offset = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.btnWB_Initial_H_Offset = New System.Windows.Forms.Button()
        Me.txtWB_Initial_H_Offset = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pnlArrorBox = New System.Windows.Forms.Panel()
        Me.lblScrollDown = New System.Windows.Forms.Label()
        Me.PictureBoxDownArrow4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDownArrow3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDownArrow2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDownArrow = New System.Windows.Forms.PictureBox()
        Me.TPagePayoffs = New System.Windows.Forms.TabPage()
        Me.btnHelpTab3 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnCancelPayoffs = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.btnEditPayoffs = New System.Windows.Forms.Button()
        Me.btnSavePayoffs = New System.Windows.Forms.Button()
        Me.btnDefaults = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbl5AndMoneyBall = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl4AndMoneyBall = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl3AndMoneyBall = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl2AndMoneyBall = New System.Windows.Forms.Label()
        Me.lbl1AndMoneyBall = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPageSound = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnChecksound = New System.Windows.Forms.Button()
        Me.cboSoundForMatch = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnHelpSounds = New System.Windows.Forms.Button()
        Me.ErrorProvider2 = New System.Windows.Forms.ErrorProvider()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabLotterySettings.SuspendLayout()
        Me.grpboxLoadDataBaseSettings.SuspendLayout()
        Me.TPagePrinterSettings.SuspendLayout()
        Me.GroupBoxSlipNumbers.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxMultiPlay.SuspendLayout()
        Me.GroupBoxPayOutOptions.SuspendLayout()
        Me.GroupBoxButtons.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxPowerplay.SuspendLayout()
        Me.GroupBoxAllBlocks.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.pnlArrorBox.SuspendLayout()
        Me.TPagePayoffs.SuspendLayout()
        Me.TPageSound.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabLotterySettings)
        Me.TabControl1.Controls.Add(Me.TPagePrinterSettings)
        Me.TabControl1.Controls.Add(Me.TPagePayoffs)
        Me.TabControl1.Controls.Add(Me.TPageSound)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(426, 463)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.lblUsePowerfallURLToGetDrawings)
        Me.TabPage1.Controls.Add(Me.chkUsePowerfallURLToGetDrawings)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.btnHelpTab1)
        Me.TabPage1.Controls.Add(Me.btnSaveURL)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.txtURL)
        Me.TabPage1.Controls.Add(Me.ChkAutolaunch)
        Me.TabPage1.Controls.Add(Me.chkKeepOnTop)
        Me.TabPage1.Controls.Add(Me.btnClose)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.chkToolTip)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(418, 437)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Program Settings"
        '
        'lblUsePowerfallURLToGetDrawings
        '
        Me.lblUsePowerfallURLToGetDrawings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUsePowerfallURLToGetDrawings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblUsePowerfallURLToGetDrawings.Location = New System.Drawing.Point(8, 344)
        Me.lblUsePowerfallURLToGetDrawings.Name = "lblUsePowerfallURLToGetDrawings"
        Me.lblUsePowerfallURLToGetDrawings.Size = New System.Drawing.Size(392, 80)
        Me.lblUsePowerfallURLToGetDrawings.TabIndex = 86
        Me.lblUsePowerfallURLToGetDrawings.Text = "You should only use the above CheckBox if for some reason the program stops getti" & _
        "ng the numbers as it should from the default link.  You can’t save this setting." & _
        "  So the next time you automatically check for numbers it will go back to the defa" & _
        "ult link.  This is just for a back up.  Since numbers for this alternate link ar" & _
        "e entered by hand, there is always the possibility for human error."
        Me.lblUsePowerfallURLToGetDrawings.Visible = False
        '
        'chkUsePowerfallURLToGetDrawings
        '
        Me.chkUsePowerfallURLToGetDrawings.Location = New System.Drawing.Point(16, 320)
        Me.chkUsePowerfallURLToGetDrawings.Name = "chkUsePowerfallURLToGetDrawings"
        Me.chkUsePowerfallURLToGetDrawings.Size = New System.Drawing.Size(384, 24)
        Me.chkUsePowerfallURLToGetDrawings.TabIndex = 85
        Me.chkUsePowerfallURLToGetDrawings.Text = "Use alternate link to automatically get numbers for Powerball drawings."
        Me.chkUsePowerfallURLToGetDrawings.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkMMNewDrawingsUpdate)
        Me.GroupBox8.Controls.Add(Me.chkPBNewDrawingsUpdate)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Red
        Me.GroupBox8.Location = New System.Drawing.Point(160, 64)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(232, 64)
        Me.GroupBox8.TabIndex = 84
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Lottery Drawings Preferences:"
        '
        'chkMMNewDrawingsUpdate
        '
        Me.chkMMNewDrawingsUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMMNewDrawingsUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMMNewDrawingsUpdate.ForeColor = System.Drawing.Color.Black
        Me.chkMMNewDrawingsUpdate.Location = New System.Drawing.Point(8, 40)
        Me.chkMMNewDrawingsUpdate.Name = "chkMMNewDrawingsUpdate"
        Me.chkMMNewDrawingsUpdate.Size = New System.Drawing.Size(216, 16)
        Me.chkMMNewDrawingsUpdate.TabIndex = 82
        Me.chkMMNewDrawingsUpdate.Text = "Auto check for Mega Millions Updates"
        Me.ToolTip2.SetToolTip(Me.chkMMNewDrawingsUpdate, "Check this box if you want the program to automatically check for new or past Meg" & _
        "a Millions drawings when loading.")
        '
        'chkPBNewDrawingsUpdate
        '
        Me.chkPBNewDrawingsUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPBNewDrawingsUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPBNewDrawingsUpdate.ForeColor = System.Drawing.Color.Black
        Me.chkPBNewDrawingsUpdate.Location = New System.Drawing.Point(8, 16)
        Me.chkPBNewDrawingsUpdate.Name = "chkPBNewDrawingsUpdate"
        Me.chkPBNewDrawingsUpdate.Size = New System.Drawing.Size(192, 16)
        Me.chkPBNewDrawingsUpdate.TabIndex = 81
        Me.chkPBNewDrawingsUpdate.Text = "Auto check for Powerball Updates"
        Me.ToolTip2.SetToolTip(Me.chkPBNewDrawingsUpdate, "Check this box if you want the program to automatically check for new or past Powe" & _
        "rball drawings when loading.")
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkUpdates)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Red
        Me.GroupBox7.Location = New System.Drawing.Point(160, 16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(232, 40)
        Me.GroupBox7.TabIndex = 83
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Program Updates:"
        '
        'chkUpdates
        '
        Me.chkUpdates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUpdates.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpdates.ForeColor = System.Drawing.Color.Black
        Me.chkUpdates.Location = New System.Drawing.Point(8, 16)
        Me.chkUpdates.Name = "chkUpdates"
        Me.chkUpdates.Size = New System.Drawing.Size(184, 16)
        Me.chkUpdates.TabIndex = 80
        Me.chkUpdates.Text = "Auto check for program updates"
        Me.ToolTip2.SetToolTip(Me.chkUpdates, "Check this box if you want the program to automatically check for program updates" & _
        " and news or information from the author.")
        '
        'btnHelpTab1
        '
        Me.btnHelpTab1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelpTab1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelpTab1.Location = New System.Drawing.Point(245, 269)
        Me.btnHelpTab1.Name = "btnHelpTab1"
        Me.btnHelpTab1.TabIndex = 78
        Me.btnHelpTab1.Text = "Help"
        Me.ToolTip2.SetToolTip(Me.btnHelpTab1, "Click here for help.")
        '
        'btnSaveURL
        '
        Me.btnSaveURL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveURL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveURL.Location = New System.Drawing.Point(17, 269)
        Me.btnSaveURL.Name = "btnSaveURL"
        Me.btnSaveURL.TabIndex = 77
        Me.btnSaveURL.Text = "Edit URL"
        Me.ToolTip2.SetToolTip(Me.btnSaveURL, "URL to the Lottery web site so you can get the latest drawings.")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(16, 231)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(123, 16)
        Me.Label25.TabIndex = 76
        Me.Label25.Text = "Default URL for Lottery:"
        '
        'txtURL
        '
        Me.txtURL.Enabled = False
        Me.txtURL.Location = New System.Drawing.Point(16, 248)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(384, 20)
        Me.txtURL.TabIndex = 75
        Me.txtURL.Text = ""
        Me.ToolTip2.SetToolTip(Me.txtURL, "Enter the URL to the Lottery web site so you can get the latest drawings.")
        '
        'ChkAutolaunch
        '
        Me.ChkAutolaunch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkAutolaunch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkAutolaunch.Location = New System.Drawing.Point(19, 216)
        Me.ChkAutolaunch.Name = "ChkAutolaunch"
        Me.ChkAutolaunch.Size = New System.Drawing.Size(381, 16)
        Me.ChkAutolaunch.TabIndex = 74
        Me.ChkAutolaunch.Text = "Automatically Launch browser when MANUALLY adding new drawing?"
        Me.ToolTip2.SetToolTip(Me.ChkAutolaunch, "Check this to have your browser to log-on to the URL below when you choose Add Ne" & _
        "w Drawing from the Main Form.")
        '
        'chkKeepOnTop
        '
        Me.chkKeepOnTop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkKeepOnTop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkKeepOnTop.Location = New System.Drawing.Point(19, 176)
        Me.chkKeepOnTop.Name = "chkKeepOnTop"
        Me.chkKeepOnTop.Size = New System.Drawing.Size(160, 16)
        Me.chkKeepOnTop.TabIndex = 73
        Me.chkKeepOnTop.Text = "Keep Main Window on Top."
        Me.ToolTip2.SetToolTip(Me.chkKeepOnTop, "Check this box to keep your Main Window always on top.")
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(328, 269)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.ToolTip2.SetToolTip(Me.btnClose, "Close the Settings window.")
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(136, 104)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'chkToolTip
        '
        Me.chkToolTip.Checked = True
        Me.chkToolTip.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkToolTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkToolTip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkToolTip.Location = New System.Drawing.Point(19, 160)
        Me.chkToolTip.Name = "chkToolTip"
        Me.chkToolTip.Size = New System.Drawing.Size(109, 16)
        Me.chkToolTip.TabIndex = 0
        Me.chkToolTip.Text = "Pop UP Tool Tips."
        '
        'TabLotterySettings
        '
        Me.TabLotterySettings.BackColor = System.Drawing.SystemColors.Control
        Me.TabLotterySettings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabLotterySettings.Controls.Add(Me.grpboxLoadDataBaseSettings)
        Me.TabLotterySettings.Controls.Add(Me.btnCancelSettings)
        Me.TabLotterySettings.Controls.Add(Me.btnHelpTab2)
        Me.TabLotterySettings.Controls.Add(Me.btnClose2)
        Me.TabLotterySettings.Controls.Add(Me.btnSave)
        Me.TabLotterySettings.Controls.Add(Me.btnEdit)
        Me.TabLotterySettings.Controls.Add(Me.PictureBox1)
        Me.TabLotterySettings.Controls.Add(Me.Label3)
        Me.TabLotterySettings.Controls.Add(Me.lblMaxLotteryBalls)
        Me.TabLotterySettings.Controls.Add(Me.lblMaxMoneyBall)
        Me.TabLotterySettings.Controls.Add(Me.txtMaxPowerball)
        Me.TabLotterySettings.Controls.Add(Me.txtMaxi5LotteryNumbers)
        Me.TabLotterySettings.Location = New System.Drawing.Point(4, 22)
        Me.TabLotterySettings.Name = "TabLotterySettings"
        Me.TabLotterySettings.Size = New System.Drawing.Size(418, 437)
        Me.TabLotterySettings.TabIndex = 1
        Me.TabLotterySettings.Text = "Lottery Settings"
        '
        'grpboxLoadDataBaseSettings
        '
        Me.grpboxLoadDataBaseSettings.Controls.Add(Me.lblLoadingDayabaseMessage)
        Me.grpboxLoadDataBaseSettings.Controls.Add(Me.btnCancelDatabaseLoadDate)
        Me.grpboxLoadDataBaseSettings.Controls.Add(Me.btnDefaultToDatabaseLoadDate)
        Me.grpboxLoadDataBaseSettings.Controls.Add(Me.txtDateToSave)
        Me.grpboxLoadDataBaseSettings.Controls.Add(Me.optLoadFullDatabase)
        Me.grpboxLoadDataBaseSettings.Controls.Add(Me.optLoadPartialDatabase)
        Me.grpboxLoadDataBaseSettings.Controls.Add(Me.btnEditDatabaseLoadDate)
        Me.grpboxLoadDataBaseSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpboxLoadDataBaseSettings.ForeColor = System.Drawing.Color.Red
        Me.grpboxLoadDataBaseSettings.Location = New System.Drawing.Point(160, 16)
        Me.grpboxLoadDataBaseSettings.Name = "grpboxLoadDataBaseSettings"
        Me.grpboxLoadDataBaseSettings.Size = New System.Drawing.Size(240, 120)
        Me.grpboxLoadDataBaseSettings.TabIndex = 81
        Me.grpboxLoadDataBaseSettings.TabStop = False
        Me.grpboxLoadDataBaseSettings.Text = "Database Loading Preferences:"
        '
        'lblLoadingDayabaseMessage
        '
        Me.lblLoadingDayabaseMessage.BackColor = System.Drawing.Color.Yellow
        Me.lblLoadingDayabaseMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLoadingDayabaseMessage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLoadingDayabaseMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadingDayabaseMessage.Location = New System.Drawing.Point(0, 8)
        Me.lblLoadingDayabaseMessage.Name = "lblLoadingDayabaseMessage"
        Me.lblLoadingDayabaseMessage.Size = New System.Drawing.Size(224, 56)
        Me.lblLoadingDayabaseMessage.TabIndex = 82
        Me.lblLoadingDayabaseMessage.Text = "lblLoadingDayabaseMessage"
        Me.lblLoadingDayabaseMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLoadingDayabaseMessage.Visible = False
        '
        'btnCancelDatabaseLoadDate
        '
        Me.btnCancelDatabaseLoadDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelDatabaseLoadDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelDatabaseLoadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelDatabaseLoadDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancelDatabaseLoadDate.Location = New System.Drawing.Point(128, 88)
        Me.btnCancelDatabaseLoadDate.Name = "btnCancelDatabaseLoadDate"
        Me.btnCancelDatabaseLoadDate.Size = New System.Drawing.Size(48, 24)
        Me.btnCancelDatabaseLoadDate.TabIndex = 6
        Me.btnCancelDatabaseLoadDate.Text = "Cancel"
        Me.ToolTip2.SetToolTip(Me.btnCancelDatabaseLoadDate, "Click this to cancel any unsaved changes.")
        Me.btnCancelDatabaseLoadDate.Visible = False
        '
        'btnDefaultToDatabaseLoadDate
        '
        Me.btnDefaultToDatabaseLoadDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDefaultToDatabaseLoadDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefaultToDatabaseLoadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefaultToDatabaseLoadDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDefaultToDatabaseLoadDate.Location = New System.Drawing.Point(184, 88)
        Me.btnDefaultToDatabaseLoadDate.Name = "btnDefaultToDatabaseLoadDate"
        Me.btnDefaultToDatabaseLoadDate.Size = New System.Drawing.Size(48, 24)
        Me.btnDefaultToDatabaseLoadDate.TabIndex = 5
        Me.btnDefaultToDatabaseLoadDate.Text = "Default"
        Me.ToolTip2.SetToolTip(Me.btnDefaultToDatabaseLoadDate, "Click this to restore the correct date of the ball matrix change and load future " & _
        "sessions using this date.")
        Me.btnDefaultToDatabaseLoadDate.Visible = False
        '
        'txtDateToSave
        '
        Me.txtDateToSave.BackColor = System.Drawing.Color.White
        Me.txtDateToSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateToSave.Enabled = False
        Me.txtDateToSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateToSave.Location = New System.Drawing.Point(8, 90)
        Me.txtDateToSave.MaxLength = 10
        Me.txtDateToSave.Name = "txtDateToSave"
        Me.txtDateToSave.Size = New System.Drawing.Size(64, 20)
        Me.txtDateToSave.TabIndex = 2
        Me.txtDateToSave.TabStop = False
        Me.txtDateToSave.Text = ""
        Me.ToolTip2.SetToolTip(Me.txtDateToSave, "When you type a date hear The Lottery Picker will use that date as the beginning " & _
        "date for all future sessions when loading the database.")
        '
        'optLoadFullDatabase
        '
        Me.optLoadFullDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optLoadFullDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLoadFullDatabase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoadFullDatabase.Location = New System.Drawing.Point(8, 24)
        Me.optLoadFullDatabase.Name = "optLoadFullDatabase"
        Me.optLoadFullDatabase.Size = New System.Drawing.Size(224, 24)
        Me.optLoadFullDatabase.TabIndex = 1
        Me.optLoadFullDatabase.Text = "Always load complete lottery database."
        Me.ToolTip2.SetToolTip(Me.optLoadFullDatabase, "Select this to Always load complete lottery database.")
        '
        'optLoadPartialDatabase
        '
        Me.optLoadPartialDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optLoadPartialDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLoadPartialDatabase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoadPartialDatabase.Location = New System.Drawing.Point(8, 48)
        Me.optLoadPartialDatabase.Name = "optLoadPartialDatabase"
        Me.optLoadPartialDatabase.Size = New System.Drawing.Size(224, 32)
        Me.optLoadPartialDatabase.TabIndex = 0
        Me.optLoadPartialDatabase.Text = "Always load database starting from last ball matrix change, or my custom date."
        Me.ToolTip2.SetToolTip(Me.optLoadPartialDatabase, "Select this to Always load a Custom Starting Date when first loading the Database" & _
        ".")
        '
        'btnEditDatabaseLoadDate
        '
        Me.btnEditDatabaseLoadDate.BackColor = System.Drawing.Color.Red
        Me.btnEditDatabaseLoadDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditDatabaseLoadDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditDatabaseLoadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditDatabaseLoadDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditDatabaseLoadDate.Location = New System.Drawing.Point(80, 88)
        Me.btnEditDatabaseLoadDate.Name = "btnEditDatabaseLoadDate"
        Me.btnEditDatabaseLoadDate.Size = New System.Drawing.Size(40, 24)
        Me.btnEditDatabaseLoadDate.TabIndex = 4
        Me.btnEditDatabaseLoadDate.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.btnEditDatabaseLoadDate, "You must click this Edit button to change the database starting date.")
        Me.btnEditDatabaseLoadDate.Visible = False
        '
        'btnCancelSettings
        '
        Me.btnCancelSettings.BackColor = System.Drawing.Color.Green
        Me.btnCancelSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelSettings.Location = New System.Drawing.Point(104, 264)
        Me.btnCancelSettings.Name = "btnCancelSettings"
        Me.btnCancelSettings.Size = New System.Drawing.Size(56, 24)
        Me.btnCancelSettings.TabIndex = 80
        Me.btnCancelSettings.Text = "Cancel"
        Me.btnCancelSettings.Visible = False
        '
        'btnHelpTab2
        '
        Me.btnHelpTab2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelpTab2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelpTab2.Location = New System.Drawing.Point(224, 264)
        Me.btnHelpTab2.Name = "btnHelpTab2"
        Me.btnHelpTab2.TabIndex = 79
        Me.btnHelpTab2.Text = "Help"
        Me.ToolTip2.SetToolTip(Me.btnHelpTab2, "Click here for help.")
        '
        'btnClose2
        '
        Me.btnClose2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose2.Location = New System.Drawing.Point(304, 264)
        Me.btnClose2.Name = "btnClose2"
        Me.btnClose2.TabIndex = 8
        Me.btnClose2.Text = "Close"
        Me.ToolTip2.SetToolTip(Me.btnClose2, "Close the Settings window.")
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Red
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(160, 264)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(48, 24)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Red
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Location = New System.Drawing.Point(64, 264)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(40, 24)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "Edit"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(136, 104)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(24, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(352, 40)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Text Loaded in Form Load"
        '
        'lblMaxLotteryBalls
        '
        Me.lblMaxLotteryBalls.AutoSize = True
        Me.lblMaxLotteryBalls.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxLotteryBalls.CausesValidation = False
        Me.lblMaxLotteryBalls.Location = New System.Drawing.Point(64, 227)
        Me.lblMaxLotteryBalls.Name = "lblMaxLotteryBalls"
        Me.lblMaxLotteryBalls.Size = New System.Drawing.Size(338, 16)
        Me.lblMaxLotteryBalls.TabIndex = 3
        Me.lblMaxLotteryBalls.Text = "Enter the Maximum number of the first 5 lottery balls (Default = 55)"
        Me.lblMaxLotteryBalls.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaxMoneyBall
        '
        Me.lblMaxMoneyBall.AutoSize = True
        Me.lblMaxMoneyBall.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxMoneyBall.CausesValidation = False
        Me.lblMaxMoneyBall.Location = New System.Drawing.Point(64, 251)
        Me.lblMaxMoneyBall.Name = "lblMaxMoneyBall"
        Me.lblMaxMoneyBall.Size = New System.Drawing.Size(120, 16)
        Me.lblMaxMoneyBall.TabIndex = 2
        Me.lblMaxMoneyBall.Text = "TEXT load in form load"
        Me.lblMaxMoneyBall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMaxPowerball
        '
        Me.txtMaxPowerball.AutoSize = False
        Me.txtMaxPowerball.BackColor = System.Drawing.Color.White
        Me.txtMaxPowerball.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxPowerball.Enabled = False
        Me.txtMaxPowerball.Location = New System.Drawing.Point(24, 251)
        Me.txtMaxPowerball.MaxLength = 2
        Me.txtMaxPowerball.Multiline = True
        Me.txtMaxPowerball.Name = "txtMaxPowerball"
        Me.txtMaxPowerball.Size = New System.Drawing.Size(32, 24)
        Me.txtMaxPowerball.TabIndex = 2
        Me.txtMaxPowerball.Text = ""
        '
        'txtMaxi5LotteryNumbers
        '
        Me.txtMaxi5LotteryNumbers.AutoSize = False
        Me.txtMaxi5LotteryNumbers.BackColor = System.Drawing.Color.White
        Me.txtMaxi5LotteryNumbers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxi5LotteryNumbers.Enabled = False
        Me.txtMaxi5LotteryNumbers.Location = New System.Drawing.Point(24, 219)
        Me.txtMaxi5LotteryNumbers.MaxLength = 2
        Me.txtMaxi5LotteryNumbers.Multiline = True
        Me.txtMaxi5LotteryNumbers.Name = "txtMaxi5LotteryNumbers"
        Me.txtMaxi5LotteryNumbers.Size = New System.Drawing.Size(32, 24)
        Me.txtMaxi5LotteryNumbers.TabIndex = 1
        Me.txtMaxi5LotteryNumbers.Text = ""
        '
        'TPagePrinterSettings
        '
        Me.TPagePrinterSettings.AutoScroll = True
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBoxSlipNumbers)
        Me.TPagePrinterSettings.Controls.Add(Me.lblDeleteNumberMessage)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBox3)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBoxMultiPlay)
        Me.TPagePrinterSettings.Controls.Add(Me.Label36)
        Me.TPagePrinterSettings.Controls.Add(Me.btnSavePrinterSettings)
        Me.TPagePrinterSettings.Controls.Add(Me.txtStateToAddToInI_FileForPrinterSettings)
        Me.TPagePrinterSettings.Controls.Add(Me.btnInI)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBoxPayOutOptions)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBoxButtons)
        Me.TPagePrinterSettings.Controls.Add(Me.lblStateForSettings)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBox2)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBoxPowerplay)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBoxAllBlocks)
        Me.TPagePrinterSettings.Controls.Add(Me.Label31)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBox6)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBox5)
        Me.TPagePrinterSettings.Controls.Add(Me.GroupBox4)
        Me.TPagePrinterSettings.Controls.Add(Me.Label29)
        Me.TPagePrinterSettings.Controls.Add(Me.Button2)
        Me.TPagePrinterSettings.Controls.Add(Me.pnlArrorBox)
        Me.TPagePrinterSettings.Location = New System.Drawing.Point(4, 22)
        Me.TPagePrinterSettings.Name = "TPagePrinterSettings"
        Me.TPagePrinterSettings.Size = New System.Drawing.Size(418, 437)
        Me.TPagePrinterSettings.TabIndex = 3
        Me.TPagePrinterSettings.Text = "Printer Settings"
        '
        'GroupBoxSlipNumbers
        '
        Me.GroupBoxSlipNumbers.Controls.Add(Me.txtSlipNumbers_V_Align)
        Me.GroupBoxSlipNumbers.Controls.Add(Me.Label30)
        Me.GroupBoxSlipNumbers.Controls.Add(Me.btntxtSlipNumbersAlign)
        Me.GroupBoxSlipNumbers.Controls.Add(Me.Label37)
        Me.GroupBoxSlipNumbers.Controls.Add(Me.txtSlipNumbers_H_Align)
        Me.GroupBoxSlipNumbers.Controls.Add(Me.Label42)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
#End Region

End Class
