Imports System.IO
Imports System.Data
Imports System
Imports System.Threading
Imports dbDrawings_OK.dbDrawings
Imports dbUserRegistration_OK.dbUserRegistration
Imports System.Data.SqlClient
Imports System.Diagnostics.Process
Imports System.runtime.remoting
Imports CrystalDecisions.ReportSource
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim AppSettingsReader1 As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.lstShowSelected = New System.Windows.Forms.ListBox
        Me.btnAllMatching = New System.Windows.Forms.Button
        Me.lstAllNumbers = New System.Windows.Forms.ListBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.cboNumDrawToAverage = New System.Windows.Forms.ComboBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuFile = New System.Windows.Forms.MenuItem
        Me.MenuFileSave = New System.Windows.Forms.MenuItem
        Me.mnuFilePrintPreview = New System.Windows.Forms.MenuItem
        Me.mnuFilePrintKeepers = New System.Windows.Forms.MenuItem
        Me.mnuFilePrintPlaySlips = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuFileExit = New System.Windows.Forms.MenuItem
        Me.MenuSettings = New System.Windows.Forms.MenuItem
        Me.MenuSettingsSettings = New System.Windows.Forms.MenuItem
        Me.mnuKeepers = New System.Windows.Forms.MenuItem
        Me.mnuKeepersAddKeeperNumbers = New System.Windows.Forms.MenuItem
        Me.mnuKeepersMakeNewKeeperFile = New System.Windows.Forms.MenuItem
        Me.mnuKeepersClearNumbers = New System.Windows.Forms.MenuItem
        Me.mnuKeepersCheckNumbers = New System.Windows.Forms.MenuItem
        Me.mnuLottery = New System.Windows.Forms.MenuItem
        Me.mnuLotteryAddDrawing = New System.Windows.Forms.MenuItem
        Me.mnuLotteryWWWDotPowerballDotCom = New System.Windows.Forms.MenuItem
        Me.mnuGame = New System.Windows.Forms.MenuItem
        Me.mnuGamePB = New System.Windows.Forms.MenuItem
        Me.mnuGameMM = New System.Windows.Forms.MenuItem
        Me.MenuHelp = New System.Windows.Forms.MenuItem
        Me.MenuHelpHelp = New System.Windows.Forms.MenuItem
        Me.MenuHelpRegister = New System.Windows.Forms.MenuItem
        Me.mnuCheckForUpdates = New System.Windows.Forms.MenuItem
        Me.MenuHelpAbout = New System.Windows.Forms.MenuItem
        Me.cboNoNumbers = New System.Windows.Forms.ComboBox
        Me.cboFindMatchingBalls = New System.Windows.Forms.ComboBox
        Me.cboTopBalls = New System.Windows.Forms.ComboBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstKeepers = New System.Windows.Forms.ListBox
        Me.cboListOfKeepers = New System.Windows.Forms.ComboBox
        Me.txtDateStart = New System.Windows.Forms.TextBox
        Me.txtEndDate = New System.Windows.Forms.TextBox
        Me.btnDateRangeGetter = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.sep1 = New System.Windows.Forms.ToolBarButton
        Me.TBExit = New System.Windows.Forms.ToolBarButton
        Me.sep2 = New System.Windows.Forms.ToolBarButton
        Me.YB_PrintSlips = New System.Windows.Forms.ToolBarButton
        Me.sep3 = New System.Windows.Forms.ToolBarButton
        Me.TBAddKeeper = New System.Windows.Forms.ToolBarButton
        Me.AddFile = New System.Windows.Forms.ToolBarButton
        Me.TB_ImportExport = New System.Windows.Forms.ToolBarButton
        Me.sep4 = New System.Windows.Forms.ToolBarButton
        Me.TB_Add_NewDrawing = New System.Windows.Forms.ToolBarButton
        Me.TB_CheckNumbers = New System.Windows.Forms.ToolBarButton
        Me.TB_URL = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.DisplayDate = New System.Windows.Forms.StatusBarPanel
        Me.NumberOfKeepers = New System.Windows.Forms.StatusBarPanel
        Me.SelectedRows = New System.Windows.Forms.StatusBarPanel
        Me.TotalRows = New System.Windows.Forms.StatusBarPanel
        Me.ProgBar = New System.Windows.Forms.StatusBarPanel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.lblShowNumberAdded = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblDeleteNumberMessage = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblRemindToRegister = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TimerSplashClose = New System.Windows.Forms.Timer(Me.components)
        Me.cbo6 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TOpen = New System.Windows.Forms.Timer(Me.components)
        Me.TimerFlashNewNumberSelection = New System.Windows.Forms.Timer(Me.components)
        Me.lblDisplayUsersSelectedNumbers = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.btnRandomNumbers = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lblDateRange = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnTotalTimesDrawnEachBall = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TimerClearDateRangeBoxes = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DisplayDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberOfKeepers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectedRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstShowSelected
        '
        Me.lstShowSelected.AccessibleRole = System.Windows.Forms.AccessibleRole.Dialog
        Me.lstShowSelected.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstShowSelected.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lstShowSelected.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstShowSelected.ForeColor = System.Drawing.Color.Black
        Me.lstShowSelected.HorizontalScrollbar = True
        Me.lstShowSelected.ItemHeight = 14
        Me.lstShowSelected.Location = New System.Drawing.Point(3, 40)
        Me.lstShowSelected.Name = "lstShowSelected"
        Me.lstShowSelected.Size = New System.Drawing.Size(144, 170)
        Me.lstShowSelected.TabIndex = 13
        Me.lstShowSelected.TabStop = False
        '
        'btnAllMatching
        '
        Me.btnAllMatching.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.btnAllMatching.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnAllMatching.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAllMatching.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAllMatching.Location = New System.Drawing.Point(173, 261)
        Me.btnAllMatching.Name = "btnAllMatching"
        Me.btnAllMatching.Size = New System.Drawing.Size(168, 32)
        Me.btnAllMatching.TabIndex = 12
        Me.btnAllMatching.TabStop = False
        Me.btnAllMatching.Text = "Find Complete Row matches in all past Drawings"
        '
        'lstAllNumbers
        '
        Me.lstAllNumbers.ContextMenu = Me.ContextMenu1
        Me.lstAllNumbers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstAllNumbers.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAllNumbers.ForeColor = System.Drawing.Color.Black
        Me.lstAllNumbers.HorizontalScrollbar = True
        Me.lstAllNumbers.ItemHeight = 14
        Me.lstAllNumbers.Location = New System.Drawing.Point(349, 40)
        Me.lstAllNumbers.Name = "lstAllNumbers"
        Me.lstAllNumbers.Size = New System.Drawing.Size(244, 270)
        Me.lstAllNumbers.TabIndex = 14
        Me.lstAllNumbers.TabStop = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7})
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.Text = "Delete This Row"
        '
        'cboNumDrawToAverage
        '
        Me.cboNumDrawToAverage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboNumDrawToAverage.Location = New System.Drawing.Point(287, 49)
        Me.cboNumDrawToAverage.MaxDropDownItems = 15
        Me.cboNumDrawToAverage.Name = "cboNumDrawToAverage"
        Me.cboNumDrawToAverage.Size = New System.Drawing.Size(56, 21)
        Me.cboNumDrawToAverage.TabIndex = 19
        Me.cboNumDrawToAverage.TabStop = False
        Me.cboNumDrawToAverage.Text = "0"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFile, Me.MenuSettings, Me.mnuKeepers, Me.mnuLottery, Me.MenuHelp})
        '
        'MenuFile
        '
        Me.MenuFile.Index = 0
        Me.MenuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFileSave, Me.mnuFilePrintPreview, Me.mnuFilePrintKeepers, Me.mnuFilePrintPlaySlips, Me.MenuItem1, Me.MenuFileExit})
        Me.MenuFile.Text = "File"
        '
        'MenuFileSave
        '
        Me.MenuFileSave.Index = 0
        Me.MenuFileSave.Text = "&Save"
        Me.MenuFileSave.Visible = CType(AppSettingsReader1.GetValue("MenuItem4.Visible", GetType(System.Boolean)), Boolean)
        '
        'mnuFilePrintPreview
        '
        Me.mnuFilePrintPreview.Index = 1
        Me.mnuFilePrintPreview.Text = "Print Preview"
        '
        'mnuFilePrintKeepers
        '
        Me.mnuFilePrintKeepers.Index = 2
        Me.mnuFilePrintKeepers.Text = "Print All"
        '
        'mnuFilePrintPlaySlips
        '
        Me.mnuFilePrintPlaySlips.Index = 3
        Me.mnuFilePrintPlaySlips.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.mnuFilePrintPlaySlips.Text = "Print Slips"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.MenuItem1.Text = "Import/Export"
        '
        'MenuFileExit
        '
        Me.MenuFileExit.Enabled = CType(AppSettingsReader1.GetValue("MenuItem3.Enabled", GetType(System.Boolean)), Boolean)
        Me.MenuFileExit.Index = 5
        Me.MenuFileExit.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.MenuFileExit.Text = CType(AppSettingsReader1.GetValue("MenuItem3.Text", GetType(System.String)), String)
        Me.MenuFileExit.Visible = CType(AppSettingsReader1.GetValue("MenuItem3.Visible", GetType(System.Boolean)), Boolean)
        '
        'MenuSettings
        '
        Me.MenuSettings.Index = 1
        Me.MenuSettings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuSettingsSettings})
        Me.MenuSettings.Text = "Settings"
        '
        'MenuSettingsSettings
        '
        Me.MenuSettingsSettings.Index = 0
        Me.MenuSettingsSettings.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuSettingsSettings.Text = "Settings"
        '
        'mnuKeepers
        '
        Me.mnuKeepers.Index = 2
        Me.mnuKeepers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuKeepersAddKeeperNumbers, Me.mnuKeepersMakeNewKeeperFile, Me.mnuKeepersClearNumbers, Me.mnuKeepersCheckNumbers})
        Me.mnuKeepers.Text = "Keepers"
        '
        'mnuKeepersAddKeeperNumbers
        '
        Me.mnuKeepersAddKeeperNumbers.Index = 0
        Me.mnuKeepersAddKeeperNumbers.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuKeepersAddKeeperNumbers.Text = "Add Numbers"
        '
        'mnuKeepersMakeNewKeeperFile
        '
        Me.mnuKeepersMakeNewKeeperFile.Index = 1
        Me.mnuKeepersMakeNewKeeperFile.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuKeepersMakeNewKeeperFile.Text = "New Keeper File"
        '
        'mnuKeepersClearNumbers
        '
        Me.mnuKeepersClearNumbers.Index = 2
        Me.mnuKeepersClearNumbers.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.mnuKeepersClearNumbers.Text = "Delete Current Keeper File"
        '
        'mnuKeepersCheckNumbers
        '
        Me.mnuKeepersCheckNumbers.Index = 3
        Me.mnuKeepersCheckNumbers.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuKeepersCheckNumbers.Text = "Check Numbers"
        '
        'mnuLottery
        '
        Me.mnuLottery.Index = 3
        Me.mnuLottery.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLotteryAddDrawing, Me.mnuLotteryWWWDotPowerballDotCom, Me.mnuGame})
        Me.mnuLottery.Text = "Lottery"
        '
        'mnuLotteryAddDrawing
        '
        Me.mnuLotteryAddDrawing.Index = 0
        Me.mnuLotteryAddDrawing.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.mnuLotteryAddDrawing.Text = "Add Drawing Manually"
        '
        'mnuLotteryWWWDotPowerballDotCom
        '
        Me.mnuLotteryWWWDotPowerballDotCom.Index = 1
        Me.mnuLotteryWWWDotPowerballDotCom.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.mnuLotteryWWWDotPowerballDotCom.Text = "www.Powerball.com"
        '
        'mnuGame
        '
        Me.mnuGame.Index = 2
        Me.mnuGame.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGamePB, Me.mnuGameMM})
        Me.mnuGame.Text = "Select Game"
        '
        'mnuGamePB
        '
        Me.mnuGamePB.Index = 0
        Me.mnuGamePB.Shortcut = System.Windows.Forms.Shortcut.F7
        Me.mnuGamePB.Text = "Powerball"
        '
        'mnuGameMM
        '
        Me.mnuGameMM.Index = 1
        Me.mnuGameMM.Shortcut = System.Windows.Forms.Shortcut.F8
        Me.mnuGameMM.Text = "Mega Millions"
        '
        'MenuHelp
        '
        Me.MenuHelp.Index = 4
        Me.MenuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuHelpHelp, Me.MenuHelpRegister, Me.mnuCheckForUpdates, Me.MenuHelpAbout})
        Me.MenuHelp.Text = "Help"
        '
        'MenuHelpHelp
        '
        Me.MenuHelpHelp.Index = 0
        Me.MenuHelpHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuHelpHelp.Text = "Help"
        Me.MenuHelpHelp.Visible = CType(AppSettingsReader1.GetValue("MenuItem8.Visible", GetType(System.Boolean)), Boolean)
        '
        'MenuHelpRegister
        '
        Me.MenuHelpRegister.Index = 1
        Me.MenuHelpRegister.Text = "Register"
        Me.MenuHelpRegister.Visible = False
        '
        'mnuCheckForUpdates
        '
        Me.mnuCheckForUpdates.Index = 2
        Me.mnuCheckForUpdates.Text = "Check for Updates"
        '
        'MenuHelpAbout
        '
        Me.MenuHelpAbout.Index = 3
        Me.MenuHelpAbout.Text = "About"
        '
        'cboNoNumbers
        '
        Me.cboNoNumbers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboNoNumbers.DropDownWidth = 80
        Me.cboNoNumbers.Location = New System.Drawing.Point(263, 110)
        Me.cboNoNumbers.Name = "cboNoNumbers"
        Me.cboNoNumbers.Size = New System.Drawing.Size(80, 21)
        Me.cboNoNumbers.TabIndex = 40
        Me.cboNoNumbers.TabStop = False
        Me.cboNoNumbers.Text = "Select"
        '
        'cboFindMatchingBalls
        '
        Me.cboFindMatchingBalls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFindMatchingBalls.Location = New System.Drawing.Point(263, 78)
        Me.cboFindMatchingBalls.MaxDropDownItems = 15
        Me.cboFindMatchingBalls.Name = "cboFindMatchingBalls"
        Me.cboFindMatchingBalls.Size = New System.Drawing.Size(80, 21)
        Me.cboFindMatchingBalls.TabIndex = 41
        Me.cboFindMatchingBalls.TabStop = False
        Me.cboFindMatchingBalls.Text = "Select"
        '
        'cboTopBalls
        '
        Me.cboTopBalls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTopBalls.Location = New System.Drawing.Point(279, 149)
        Me.cboTopBalls.MaxDropDownItems = 25
        Me.cboTopBalls.Name = "cboTopBalls"
        Me.cboTopBalls.Size = New System.Drawing.Size(64, 21)
        Me.cboTopBalls.TabIndex = 45
        Me.cboTopBalls.TabStop = False
        Me.cboTopBalls.Text = "Select"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.Location = New System.Drawing.Point(136, 24)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(33, 18)
        Me.LinkLabel2.TabIndex = 10
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Help"
        Me.LinkLabel2.Visible = False
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.LavenderBlush
        '
        'LinkLabel3
        '
        Me.LinkLabel3.BackColor = System.Drawing.Color.White
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel3.Location = New System.Drawing.Point(353, 283)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(220, 24)
        Me.LinkLabel3.TabIndex = 0
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Enter Serial Number"
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinkLabel3.Visible = False
        '
        'lstKeepers
        '
        Me.lstKeepers.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lstKeepers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstKeepers.ContextMenu = Me.ContextMenu1
        Me.lstKeepers.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lstKeepers.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstKeepers.ForeColor = System.Drawing.Color.Black
        Me.lstKeepers.ItemHeight = 14
        Me.lstKeepers.Location = New System.Drawing.Point(3, 250)
        Me.lstKeepers.Name = "lstKeepers"
        Me.lstKeepers.Size = New System.Drawing.Size(144, 86)
        Me.lstKeepers.TabIndex = 72
        Me.lstKeepers.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lstKeepers, "Your selected Numbers to Keep.")
        '
        'cboListOfKeepers
        '
        Me.cboListOfKeepers.ContextMenu = Me.ContextMenu1
        Me.cboListOfKeepers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboListOfKeepers.Location = New System.Drawing.Point(8, 229)
        Me.cboListOfKeepers.Name = "cboListOfKeepers"
        Me.cboListOfKeepers.Size = New System.Drawing.Size(136, 21)
        Me.cboListOfKeepers.Sorted = True
        Me.cboListOfKeepers.TabIndex = 86
        Me.cboListOfKeepers.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cboListOfKeepers, "Pick or create a new Keeper File to use.")
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(40, 4)
        Me.txtDateStart.MaxLength = 10
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(64, 20)
        Me.txtDateStart.TabIndex = 105
        Me.txtDateStart.TabStop = False
        Me.txtDateStart.Text = "8/31/05"
        Me.ToolTip1.SetToolTip(Me.txtDateStart, "Enter the Starting and Ending dates then click the GO button to re-load the Datab" & _
                "ase.")
        '
        'txtEndDate
        '
        Me.txtEndDate.Location = New System.Drawing.Point(122, 4)
        Me.txtEndDate.MaxLength = 10
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Size = New System.Drawing.Size(64, 20)
        Me.txtEndDate.TabIndex = 106
        Me.txtEndDate.TabStop = False
        Me.txtEndDate.Text = "9/20/06"
        Me.ToolTip1.SetToolTip(Me.txtEndDate, "Enter the Starting and Ending dates then click the GO button to re-load the Datab" & _
                "ase.")
        '
        'btnDateRangeGetter
        '
        Me.btnDateRangeGetter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDateRangeGetter.Location = New System.Drawing.Point(187, 5)
        Me.btnDateRangeGetter.Name = "btnDateRangeGetter"
        Me.btnDateRangeGetter.Size = New System.Drawing.Size(28, 20)
        Me.btnDateRangeGetter.TabIndex = 107
        Me.btnDateRangeGetter.TabStop = False
        Me.btnDateRangeGetter.Text = "Go"
        Me.ToolTip1.SetToolTip(Me.btnDateRangeGetter, "Enter the Starting and Ending dates then click the GO button to re-load the Datab" & _
                "ase.")
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(218, 5)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 20)
        Me.Button4.TabIndex = 110
        Me.Button4.TabStop = False
        Me.Button4.Text = "R"
        Me.ToolTip1.SetToolTip(Me.Button4, "This will reset database date changes made using the go button to the left.")
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.sep1, Me.TBExit, Me.sep2, Me.YB_PrintSlips, Me.sep3, Me.TBAddKeeper, Me.AddFile, Me.TB_ImportExport, Me.sep4, Me.TB_Add_NewDrawing, Me.TB_CheckNumbers, Me.TB_URL})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(12, 12)
        Me.ToolBar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(594, 28)
        Me.ToolBar1.TabIndex = 84
        Me.ToolBar1.Wrappable = False
        '
        'sep1
        '
        Me.sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TBExit
        '
        Me.TBExit.ImageIndex = 19
        Me.TBExit.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.TBExit.ToolTipText = "Exit the Lottery Picker"
        '
        'sep2
        '
        Me.sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'YB_PrintSlips
        '
        Me.YB_PrintSlips.ImageIndex = 26
        Me.YB_PrintSlips.ToolTipText = "Print your Play Slips."
        '
        'sep3
        '
        Me.sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TBAddKeeper
        '
        Me.TBAddKeeper.ImageIndex = 13
        Me.TBAddKeeper.ToolTipText = "Add numbers to your saved Keeper list."
        '
        'AddFile
        '
        Me.AddFile.ImageIndex = 27
        Me.AddFile.ToolTipText = "Create a New Keeper File"
        '
        'TB_ImportExport
        '
        Me.TB_ImportExport.ImageIndex = 28
        Me.TB_ImportExport.ToolTipText = "Import/Export Keeper Number files"
        '
        'sep4
        '
        Me.sep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TB_Add_NewDrawing
        '
        Me.TB_Add_NewDrawing.ImageIndex = 1
        Me.TB_Add_NewDrawing.ToolTipText = "Add new Drawing Automatically by downloading."
        '
        'TB_CheckNumbers
        '
        Me.TB_CheckNumbers.ImageIndex = 24
        Me.TB_CheckNumbers.ToolTipText = "Check your saved Keeper numbers against past Drawings."
        '
        'TB_URL
        '
        Me.TB_URL.ImageIndex = 18
        Me.TB_URL.ToolTipText = "Logon to the lottery home page"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Label5
        '
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(173, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 32)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Average #'s from the last - Drawings"
        '
        'Label6
        '
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(173, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 24)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "Find #'s drawn most ea. column"
        '
        'Label7
        '
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(173, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 24)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "Find #'s Never drawn"
        '
        'Label8
        '
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(173, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 32)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Most drawn #'s  Complete Row..."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(150, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 25)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "1."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(150, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 25)
        Me.Label11.TabIndex = 65
        Me.Label11.Text = "2."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(150, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 25)
        Me.Label12.TabIndex = 66
        Me.Label12.Text = "3."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(150, 148)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 25)
        Me.Label13.TabIndex = 67
        Me.Label13.Text = "4."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(150, 182)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 25)
        Me.Label14.TabIndex = 68
        Me.Label14.Text = "5."
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 339)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.DisplayDate, Me.NumberOfKeepers, Me.SelectedRows, Me.TotalRows, Me.ProgBar})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(594, 16)
        Me.StatusBar1.TabIndex = 79
        Me.StatusBar1.Text = "StatusBar1"
        '
        'DisplayDate
        '
        Me.DisplayDate.Text = "##"
        Me.DisplayDate.Width = 85
        '
        'NumberOfKeepers
        '
        Me.NumberOfKeepers.Text = "0"
        Me.NumberOfKeepers.Width = 85
        '
        'SelectedRows
        '
        Me.SelectedRows.Text = "0"
        Me.SelectedRows.Width = 85
        '
        'TotalRows
        '
        Me.TotalRows.Text = "0"
        Me.TotalRows.Width = 85
        '
        'ProgBar
        '
        Me.ProgBar.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProgBar.Icon = CType(resources.GetObject("ProgBar.Icon"), System.Drawing.Icon)
        Me.ProgBar.Width = 300
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(342, 341)
        Me.ProgressBar1.Maximum = 1500
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(281, 16)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 81
        Me.ProgressBar1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblShowNumberAdded
        '
        Me.lblShowNumberAdded.BackColor = System.Drawing.Color.Yellow
        Me.lblShowNumberAdded.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShowNumberAdded.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblShowNumberAdded.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowNumberAdded.Location = New System.Drawing.Point(15, 165)
        Me.lblShowNumberAdded.Name = "lblShowNumberAdded"
        Me.lblShowNumberAdded.Size = New System.Drawing.Size(120, 72)
        Me.lblShowNumberAdded.TabIndex = 82
        Me.lblShowNumberAdded.Text = "New Number Added!"
        Me.lblShowNumberAdded.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblShowNumberAdded.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'lblDeleteNumberMessage
        '
        Me.lblDeleteNumberMessage.BackColor = System.Drawing.Color.Yellow
        Me.lblDeleteNumberMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeleteNumberMessage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDeleteNumberMessage.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleteNumberMessage.Location = New System.Drawing.Point(351, 42)
        Me.lblDeleteNumberMessage.Name = "lblDeleteNumberMessage"
        Me.lblDeleteNumberMessage.Size = New System.Drawing.Size(224, 24)
        Me.lblDeleteNumberMessage.TabIndex = 83
        Me.lblDeleteNumberMessage.Text = "Deleted!"
        Me.lblDeleteNumberMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeleteNumberMessage.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(404, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 85
        Me.Button1.Text = "ReArrange"
        Me.Button1.Visible = False
        '
        'lblRemindToRegister
        '
        Me.lblRemindToRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemindToRegister.ForeColor = System.Drawing.Color.Red
        Me.lblRemindToRegister.Location = New System.Drawing.Point(280, 8)
        Me.lblRemindToRegister.Name = "lblRemindToRegister"
        Me.lblRemindToRegister.Size = New System.Drawing.Size(71, 16)
        Me.lblRemindToRegister.TabIndex = 88
        Me.lblRemindToRegister.Text = "Trial Version"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(456, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 23)
        Me.PictureBox1.TabIndex = 90
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(352, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Past Drawings:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Results:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "Keepers:"
        '
        'TimerSplashClose
        '
        Me.TimerSplashClose.Interval = 3000
        '
        'cbo6
        '
        Me.cbo6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo6.DropDownWidth = 64
        Me.cbo6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbo6.Location = New System.Drawing.Point(215, 196)
        Me.cbo6.Name = "cbo6"
        Me.cbo6.Size = New System.Drawing.Size(54, 21)
        Me.cbo6.TabIndex = 94
        Me.cbo6.TabStop = False
        Me.cbo6.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(150, 226)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 25)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "6."
        '
        'Label15
        '
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(173, 182)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(181, 32)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = "Show me the most drawn balls for the last "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(270, 195)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 16)
        Me.Label16.TabIndex = 97
        Me.Label16.Text = "drawings."
        '
        'TOpen
        '
        Me.TOpen.Interval = 1
        '
        'TimerFlashNewNumberSelection
        '
        Me.TimerFlashNewNumberSelection.Interval = 300
        '
        'lblDisplayUsersSelectedNumbers
        '
        Me.lblDisplayUsersSelectedNumbers.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.lblDisplayUsersSelectedNumbers.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayUsersSelectedNumbers.ForeColor = System.Drawing.Color.Black
        Me.lblDisplayUsersSelectedNumbers.Location = New System.Drawing.Point(4, 110)
        Me.lblDisplayUsersSelectedNumbers.Name = "lblDisplayUsersSelectedNumbers"
        Me.lblDisplayUsersSelectedNumbers.Size = New System.Drawing.Size(142, 16)
        Me.lblDisplayUsersSelectedNumbers.TabIndex = 100
        Me.lblDisplayUsersSelectedNumbers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDisplayUsersSelectedNumbers.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(156, 34)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(144, 23)
        Me.Button3.TabIndex = 103
        Me.Button3.Text = "Registration Reminder"
        Me.Button3.Visible = False
        '
        'btnRandomNumbers
        '
        Me.btnRandomNumbers.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnRandomNumbers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRandomNumbers.Location = New System.Drawing.Point(173, 223)
        Me.btnRandomNumbers.Name = "btnRandomNumbers"
        Me.btnRandomNumbers.Size = New System.Drawing.Size(168, 32)
        Me.btnRandomNumbers.TabIndex = 104
        Me.btnRandomNumbers.TabStop = False
        Me.btnRandomNumbers.Text = "Generate Random Numbers"
        '
        'lblDateRange
        '
        Me.lblDateRange.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblDateRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateRange.Location = New System.Drawing.Point(4, 2)
        Me.lblDateRange.Name = "lblDateRange"
        Me.lblDateRange.Size = New System.Drawing.Size(40, 26)
        Me.lblDateRange.TabIndex = 108
        Me.lblDateRange.Text = "Date Range"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(104, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 16)
        Me.Label9.TabIndex = 109
        Me.Label9.Text = "To"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.btnDateRangeGetter)
        Me.Panel1.Controls.Add(Me.txtEndDate)
        Me.Panel1.Controls.Add(Me.txtDateStart)
        Me.Panel1.Controls.Add(Me.lblDateRange)
        Me.Panel1.Location = New System.Drawing.Point(349, 308)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(243, 30)
        Me.Panel1.TabIndex = 111
        '
        'btnTotalTimesDrawnEachBall
        '
        Me.btnTotalTimesDrawnEachBall.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnTotalTimesDrawnEachBall.Location = New System.Drawing.Point(173, 300)
        Me.btnTotalTimesDrawnEachBall.Name = "btnTotalTimesDrawnEachBall"
        Me.btnTotalTimesDrawnEachBall.Size = New System.Drawing.Size(168, 32)
        Me.btnTotalTimesDrawnEachBall.TabIndex = 112
        Me.btnTotalTimesDrawnEachBall.TabStop = False
        Me.btnTotalTimesDrawnEachBall.Text = "More Statistical Information && Analyzation on Past Drawings"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(150, 264)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 25)
        Me.Label17.TabIndex = 113
        Me.Label17.Text = "7."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(150, 303)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 25)
        Me.Label18.TabIndex = 114
        Me.Label18.Text = "8."
        '
        'TimerClearDateRangeBoxes
        '
        Me.TimerClearDateRangeBoxes.Interval = 8000
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(594, 355)
        Me.Controls.Add(Me.btnTotalTimesDrawnEachBall)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnRandomNumbers)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lblDisplayUsersSelectedNumbers)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblRemindToRegister)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cbo6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cboListOfKeepers)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblDeleteNumberMessage)
        Me.Controls.Add(Me.lblShowNumberAdded)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cboTopBalls)
        Me.Controls.Add(Me.cboFindMatchingBalls)
        Me.Controls.Add(Me.cboNoNumbers)
        Me.Controls.Add(Me.cboNumDrawToAverage)
        Me.Controls.Add(Me.lstKeepers)
        Me.Controls.Add(Me.btnAllMatching)
        Me.Controls.Add(Me.lstShowSelected)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.lstAllNumbers)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Lottery Picker 2007"
        CType(Me.DisplayDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberOfKeepers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelectedRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
