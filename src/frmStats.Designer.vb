Partial Class frmStats
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabTotalHits As System.Windows.Forms.TabPage
    Friend WithEvents tabDoubles As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents C6 As System.Windows.Forms.RadioButton
    Friend WithEvents C5 As System.Windows.Forms.RadioButton
    Friend WithEvents C4 As System.Windows.Forms.RadioButton
    Friend WithEvents C3 As System.Windows.Forms.RadioButton
    Friend WithEvents C2 As System.Windows.Forms.RadioButton
    Friend WithEvents C1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSortHighToLow As System.Windows.Forms.Button
    Friend WithEvents btnSortByBallNumber As System.Windows.Forms.Button
    Friend WithEvents btnSortLowToHigh As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWB1 As System.Windows.Forms.TextBox
    Friend WithEvents txtWB2 As System.Windows.Forms.TextBox
    Friend WithEvents txtWB4 As System.Windows.Forms.TextBox
    Friend WithEvents txtWB5 As System.Windows.Forms.TextBox
    Friend WithEvents txtMoneyBall As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWB3 As System.Windows.Forms.TextBox
    Friend WithEvents lstResults As System.Windows.Forms.ListBox
    Friend WithEvents LstMoneyballs As System.Windows.Forms.ListBox
    Friend WithEvents lblGame As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSendToKeeperBox As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClearKeepers As System.Windows.Forms.Button
    Friend WithEvents lblkeeperMessage1 As System.Windows.Forms.Label
    Friend WithEvents lblkeeperMessage2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents ProgressBarDoubles As System.Windows.Forms.ProgressBar
    Friend WithEvents lstboxDoubles As System.Windows.Forms.ListBox
    Friend WithEvents btnFindDoubles As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStats))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabTotalHits = New System.Windows.Forms.TabPage
        Me.btnHelp = New System.Windows.Forms.Button
        Me.lblkeeperMessage2 = New System.Windows.Forms.Label
        Me.btnClearKeepers = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblGame = New System.Windows.Forms.Label
        Me.LstMoneyballs = New System.Windows.Forms.ListBox
        Me.lstResults = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSendToKeeperBox = New System.Windows.Forms.Button
        Me.txtMoneyBall = New System.Windows.Forms.TextBox
        Me.txtWB5 = New System.Windows.Forms.TextBox
        Me.txtWB4 = New System.Windows.Forms.TextBox
        Me.txtWB3 = New System.Windows.Forms.TextBox
        Me.txtWB2 = New System.Windows.Forms.TextBox
        Me.txtWB1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.btnSortByBallNumber = New System.Windows.Forms.Button
        Me.btnSortLowToHigh = New System.Windows.Forms.Button
        Me.btnSortHighToLow = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblkeeperMessage1 = New System.Windows.Forms.Label
        Me.tabDoubles = New System.Windows.Forms.TabPage
        Me.btnFindDoubles = New System.Windows.Forms.Button
        Me.lstboxDoubles = New System.Windows.Forms.ListBox
        Me.ProgressBarDoubles = New System.Windows.Forms.ProgressBar
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnGo = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.C6 = New System.Windows.Forms.RadioButton
        Me.C5 = New System.Windows.Forms.RadioButton
        Me.C4 = New System.Windows.Forms.RadioButton
        Me.C3 = New System.Windows.Forms.RadioButton
        Me.C2 = New System.Windows.Forms.RadioButton
        Me.C1 = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.tabTotalHits.SuspendLayout()
        Me.tabDoubles.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabTotalHits)
        Me.TabControl1.Controls.Add(Me.tabDoubles)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(664, 478)
        Me.TabControl1.TabIndex = 0
        '
        'tabTotalHits
        '
        Me.tabTotalHits.Controls.Add(Me.btnHelp)
        Me.tabTotalHits.Controls.Add(Me.lblkeeperMessage2)
        Me.tabTotalHits.Controls.Add(Me.btnClearKeepers)
        Me.tabTotalHits.Controls.Add(Me.Label6)
        Me.tabTotalHits.Controls.Add(Me.lblGame)
        Me.tabTotalHits.Controls.Add(Me.LstMoneyballs)
        Me.tabTotalHits.Controls.Add(Me.lstResults)
        Me.tabTotalHits.Controls.Add(Me.Label5)
        Me.tabTotalHits.Controls.Add(Me.btnSendToKeeperBox)
        Me.tabTotalHits.Controls.Add(Me.txtMoneyBall)
        Me.tabTotalHits.Controls.Add(Me.txtWB5)
        Me.tabTotalHits.Controls.Add(Me.txtWB4)
        Me.tabTotalHits.Controls.Add(Me.txtWB3)
        Me.tabTotalHits.Controls.Add(Me.txtWB2)
        Me.tabTotalHits.Controls.Add(Me.txtWB1)
        Me.tabTotalHits.Controls.Add(Me.Label4)
        Me.tabTotalHits.Controls.Add(Me.Label3)
        Me.tabTotalHits.Controls.Add(Me.Label2)
        Me.tabTotalHits.Controls.Add(Me.Label1)
        Me.tabTotalHits.Controls.Add(Me.lblStartDate)
        Me.tabTotalHits.Controls.Add(Me.lblEndDate)
        Me.tabTotalHits.Controls.Add(Me.btnSortByBallNumber)
        Me.tabTotalHits.Controls.Add(Me.btnSortLowToHigh)
        Me.tabTotalHits.Controls.Add(Me.btnSortHighToLow)
        Me.tabTotalHits.Controls.Add(Me.Label7)
        Me.tabTotalHits.Controls.Add(Me.lblkeeperMessage1)
        Me.tabTotalHits.Location = New System.Drawing.Point(4, 22)
        Me.tabTotalHits.Name = "tabTotalHits"
        Me.tabTotalHits.Size = New System.Drawing.Size(656, 452)
        Me.tabTotalHits.TabIndex = 0
        Me.tabTotalHits.Text = "Total Hits"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(151, 419)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(57, 23)
        Me.btnHelp.TabIndex = 143
        Me.btnHelp.Text = "Help"
        '
        'lblkeeperMessage2
        '
        Me.lblkeeperMessage2.Location = New System.Drawing.Point(29, 395)
        Me.lblkeeperMessage2.Name = "lblkeeperMessage2"
        Me.lblkeeperMessage2.Size = New System.Drawing.Size(192, 26)
        Me.lblkeeperMessage2.TabIndex = 142
        Me.lblkeeperMessage2.Text = "To delete ALL numbers above, click the ‘Clear All’ button."
        '
        'btnClearKeepers
        '
        Me.btnClearKeepers.Location = New System.Drawing.Point(151, 367)
        Me.btnClearKeepers.Name = "btnClearKeepers"
        Me.btnClearKeepers.Size = New System.Drawing.Size(57, 20)
        Me.btnClearKeepers.TabIndex = 140
        Me.btnClearKeepers.Text = "Clear All"
        Me.ToolTip1.SetToolTip(Me.btnClearKeepers, "Clear data from the 6 Keeper boxes just above")
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(254, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 14)
        Me.Label6.TabIndex = 138
        Me.Label6.Text = "Select the 5 white lottery balls"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGame
        '
        Me.lblGame.Location = New System.Drawing.Point(470, 3)
        Me.lblGame.Name = "lblGame"
        Me.lblGame.Size = New System.Drawing.Size(156, 15)
        Me.lblGame.TabIndex = 137
        Me.lblGame.Text = "P O W E R B ALL"
        Me.lblGame.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LstMoneyballs
        '
        Me.LstMoneyballs.BackColor = System.Drawing.Color.Red
        Me.LstMoneyballs.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstMoneyballs.ForeColor = System.Drawing.Color.White
        Me.LstMoneyballs.ItemHeight = 14
        Me.LstMoneyballs.Location = New System.Drawing.Point(438, 19)
        Me.LstMoneyballs.Name = "LstMoneyballs"
        Me.LstMoneyballs.Size = New System.Drawing.Size(208, 424)
        Me.LstMoneyballs.TabIndex = 136
        '
        'lstResults
        '
        Me.lstResults.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResults.ItemHeight = 14
        Me.lstResults.Location = New System.Drawing.Point(227, 19)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.Size = New System.Drawing.Size(208, 424)
        Me.lstResults.TabIndex = 135
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(48, 279)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(162, 31)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "To Save a number to the Keeper list below, just click it..."
        '
        'btnSendToKeeperBox
        '
        Me.btnSendToKeeperBox.Location = New System.Drawing.Point(28, 341)
        Me.btnSendToKeeperBox.Name = "btnSendToKeeperBox"
        Me.btnSendToKeeperBox.Size = New System.Drawing.Size(180, 23)
        Me.btnSendToKeeperBox.TabIndex = 133
        Me.btnSendToKeeperBox.Text = "Save These Balls to my Keepers"
        Me.ToolTip1.SetToolTip(Me.btnSendToKeeperBox, "Save your selected balls above into the Keepers list on the Main form.")
        '
        'txtMoneyBall
        '
        Me.txtMoneyBall.BackColor = System.Drawing.Color.Red
        Me.txtMoneyBall.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtMoneyBall.ForeColor = System.Drawing.Color.White
        Me.txtMoneyBall.Location = New System.Drawing.Point(168, 316)
        Me.txtMoneyBall.MaxLength = 2
        Me.txtMoneyBall.Name = "txtMoneyBall"
        Me.txtMoneyBall.ReadOnly = True
        Me.txtMoneyBall.Size = New System.Drawing.Size(20, 20)
        Me.txtMoneyBall.TabIndex = 132
        Me.txtMoneyBall.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtMoneyBall, "Click on the RED list box to the right to add your favorite number here to save " & _
                "and play.")
        '
        'txtWB5
        '
        Me.txtWB5.BackColor = System.Drawing.Color.White
        Me.txtWB5.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtWB5.Location = New System.Drawing.Point(144, 316)
        Me.txtWB5.MaxLength = 2
        Me.txtWB5.Name = "txtWB5"
        Me.txtWB5.ReadOnly = True
        Me.txtWB5.Size = New System.Drawing.Size(20, 20)
        Me.txtWB5.TabIndex = 131
        Me.txtWB5.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtWB5, "Click on the list box to the right to add your favorite number here to save and p" & _
                "lay.")
        '
        'txtWB4
        '
        Me.txtWB4.BackColor = System.Drawing.Color.White
        Me.txtWB4.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtWB4.Location = New System.Drawing.Point(120, 316)
        Me.txtWB4.MaxLength = 2
        Me.txtWB4.Name = "txtWB4"
        Me.txtWB4.ReadOnly = True
        Me.txtWB4.Size = New System.Drawing.Size(20, 20)
        Me.txtWB4.TabIndex = 130
        Me.txtWB4.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtWB4, "Click on the list box to the right to add your favorite number here to save and p" & _
                "lay.")
        '
        'txtWB3
        '
        Me.txtWB3.BackColor = System.Drawing.Color.White
        Me.txtWB3.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtWB3.Location = New System.Drawing.Point(96, 316)
        Me.txtWB3.MaxLength = 2
        Me.txtWB3.Name = "txtWB3"
        Me.txtWB3.ReadOnly = True
        Me.txtWB3.Size = New System.Drawing.Size(20, 20)
        Me.txtWB3.TabIndex = 129
        Me.txtWB3.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtWB3, "Click on the list box to the right to add your favorite number here to save and p" & _
                "lay.")
        '
        'txtWB2
        '
        Me.txtWB2.BackColor = System.Drawing.Color.White
        Me.txtWB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtWB2.Location = New System.Drawing.Point(72, 316)
        Me.txtWB2.MaxLength = 2
        Me.txtWB2.Name = "txtWB2"
        Me.txtWB2.ReadOnly = True
        Me.txtWB2.Size = New System.Drawing.Size(20, 20)
        Me.txtWB2.TabIndex = 128
        Me.txtWB2.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtWB2, "Click on the list box to the right to add your favorite number here to save and p" & _
                "lay.")
        '
        'txtWB1
        '
        Me.txtWB1.BackColor = System.Drawing.Color.White
        Me.txtWB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtWB1.Location = New System.Drawing.Point(48, 316)
        Me.txtWB1.MaxLength = 2
        Me.txtWB1.Name = "txtWB1"
        Me.txtWB1.ReadOnly = True
        Me.txtWB1.Size = New System.Drawing.Size(20, 20)
        Me.txtWB1.TabIndex = 127
        Me.txtWB1.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtWB1, "Click on the list box to the right to add your favorite number here to save and p" & _
                "lay.")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(30, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(182, 17)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "Please choose a sort option below:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(207, 40)
        Me.Label3.TabIndex = 125
        Me.Label3.Text = "Here you can get the Total Hits per ball for the Date Range Loaded (shown above) " & _
            "&& the Game being played."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(136, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "To"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 29)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Date Range Loaded:"
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartDate.Location = New System.Drawing.Point(68, 13)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(63, 16)
        Me.lblStartDate.TabIndex = 122
        Me.lblStartDate.Text = "12/01/2006"
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndDate.Location = New System.Drawing.Point(157, 13)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(63, 16)
        Me.lblEndDate.TabIndex = 121
        Me.lblEndDate.Text = "12/12/2006"
        '
        'btnSortByBallNumber
        '
        Me.btnSortByBallNumber.Location = New System.Drawing.Point(35, 226)
        Me.btnSortByBallNumber.Name = "btnSortByBallNumber"
        Me.btnSortByBallNumber.Size = New System.Drawing.Size(160, 23)
        Me.btnSortByBallNumber.TabIndex = 2
        Me.btnSortByBallNumber.Text = "Sort by ball number"
        Me.ToolTip1.SetToolTip(Me.btnSortByBallNumber, "Load the database of past drawings into the list boxes to the right and sort them" & _
                " according to (Ball Number) from Lowest to Highest.")
        '
        'btnSortLowToHigh
        '
        Me.btnSortLowToHigh.Location = New System.Drawing.Point(35, 202)
        Me.btnSortLowToHigh.Name = "btnSortLowToHigh"
        Me.btnSortLowToHigh.Size = New System.Drawing.Size(160, 23)
        Me.btnSortLowToHigh.TabIndex = 1
        Me.btnSortLowToHigh.Text = "Sort by Hits as low to high "
        Me.ToolTip1.SetToolTip(Me.btnSortLowToHigh, "Load the database of past drawings into the list boxes to the right and sort them" & _
                " according to (Times Draw) from Lowest to Highest.")
        '
        'btnSortHighToLow
        '
        Me.btnSortHighToLow.Location = New System.Drawing.Point(35, 178)
        Me.btnSortHighToLow.Name = "btnSortHighToLow"
        Me.btnSortHighToLow.Size = New System.Drawing.Size(160, 23)
        Me.btnSortHighToLow.TabIndex = 0
        Me.btnSortHighToLow.Text = "Sort by Hits as high to low"
        Me.ToolTip1.SetToolTip(Me.btnSortHighToLow, "Load the database of past drawings into the list boxes to the right and sort them" & _
                " according to (Times Draw) from Highest to Lowest.")
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(207, 54)
        Me.Label7.TabIndex = 139
        Me.Label7.Text = "Select 5 White balls from the White list && 1 MoneyBall from the Red list by clic" & _
            "king on your favorite numbers.  They will be added to your Keepers below."
        '
        'lblkeeperMessage1
        '
        Me.lblkeeperMessage1.Location = New System.Drawing.Point(29, 365)
        Me.lblkeeperMessage1.Name = "lblkeeperMessage1"
        Me.lblkeeperMessage1.Size = New System.Drawing.Size(133, 25)
        Me.lblkeeperMessage1.TabIndex = 141
        Me.lblkeeperMessage1.Text = "To delete a single number above, Click It."
        '
        'tabDoubles
        '
        Me.tabDoubles.Controls.Add(Me.btnFindDoubles)
        Me.tabDoubles.Controls.Add(Me.lstboxDoubles)
        Me.tabDoubles.Controls.Add(Me.ProgressBarDoubles)
        Me.tabDoubles.Controls.Add(Me.Label8)
        Me.tabDoubles.Controls.Add(Me.btnGo)
        Me.tabDoubles.Controls.Add(Me.GroupBox1)
        Me.tabDoubles.Location = New System.Drawing.Point(4, 22)
        Me.tabDoubles.Name = "tabDoubles"
        Me.tabDoubles.Size = New System.Drawing.Size(656, 452)
        Me.tabDoubles.TabIndex = 1
        Me.tabDoubles.Text = "Doubles"
        '
        'btnFindDoubles
        '
        Me.btnFindDoubles.Location = New System.Drawing.Point(169, 238)
        Me.btnFindDoubles.Name = "btnFindDoubles"
        Me.btnFindDoubles.Size = New System.Drawing.Size(123, 48)
        Me.btnFindDoubles.TabIndex = 122
        Me.btnFindDoubles.Text = "Find Doubles"
        Me.btnFindDoubles.Visible = False
        '
        'lstboxDoubles
        '
        Me.lstboxDoubles.Location = New System.Drawing.Point(424, 22)
        Me.lstboxDoubles.Name = "lstboxDoubles"
        Me.lstboxDoubles.Size = New System.Drawing.Size(216, 407)
        Me.lstboxDoubles.TabIndex = 121
        Me.lstboxDoubles.Visible = False
        '
        'ProgressBarDoubles
        '
        Me.ProgressBarDoubles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarDoubles.Location = New System.Drawing.Point(0, 439)
        Me.ProgressBarDoubles.Name = "ProgressBarDoubles"
        Me.ProgressBarDoubles.Size = New System.Drawing.Size(656, 13)
        Me.ProgressBarDoubles.TabIndex = 120
        Me.ProgressBarDoubles.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(245, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(153, 56)
        Me.Label8.TabIndex = 119
        Me.Label8.Text = "Reserved for future updates..."
        '
        'btnGo
        '
        Me.btnGo.Location = New System.Drawing.Point(67, 241)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(72, 24)
        Me.btnGo.TabIndex = 118
        Me.btnGo.Text = "Go"
        Me.btnGo.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.C6)
        Me.GroupBox1.Controls.Add(Me.C5)
        Me.GroupBox1.Controls.Add(Me.C4)
        Me.GroupBox1.Controls.Add(Me.C3)
        Me.GroupBox1.Controls.Add(Me.C2)
        Me.GroupBox1.Controls.Add(Me.C1)
        Me.GroupBox1.Location = New System.Drawing.Point(41, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 190)
        Me.GroupBox1.TabIndex = 117
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select a Column Number"
        Me.GroupBox1.Visible = False
        '
        'C6
        '
        Me.C6.Location = New System.Drawing.Point(24, 152)
        Me.C6.Name = "C6"
        Me.C6.Size = New System.Drawing.Size(96, 24)
        Me.C6.TabIndex = 5
        Me.C6.Text = "Column 6"
        '
        'C5
        '
        Me.C5.Location = New System.Drawing.Point(24, 128)
        Me.C5.Name = "C5"
        Me.C5.TabIndex = 4
        Me.C5.Text = "Column 5"
        '
        'C4
        '
        Me.C4.Location = New System.Drawing.Point(24, 104)
        Me.C4.Name = "C4"
        Me.C4.TabIndex = 3
        Me.C4.Text = "Column 4"
        '
        'C3
        '
        Me.C3.Location = New System.Drawing.Point(24, 80)
        Me.C3.Name = "C3"
        Me.C3.TabIndex = 2
        Me.C3.Text = "Column 3"
        '
        'C2
        '
        Me.C2.Location = New System.Drawing.Point(24, 56)
        Me.C2.Name = "C2"
        Me.C2.TabIndex = 1
        Me.C2.Text = "Column 2"
        '
        'C1
        '
        Me.C1.Location = New System.Drawing.Point(24, 32)
        Me.C1.Name = "C1"
        Me.C1.TabIndex = 0
        Me.C1.Text = "Column 1"
        '
        'frmStats
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(664, 478)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmStats"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Statistics & Analyzation Processes"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.tabTotalHits.ResumeLayout(False)
        Me.tabDoubles.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
