#Region "Imports"

Imports System.Threading
Imports System.Drawing.Printing

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports System.Data.OleDb
#End Region

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    'NOTICE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrint))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RB52 = New System.Windows.Forms.RadioButton
        Me.RB24 = New System.Windows.Forms.RadioButton
        Me.RB12 = New System.Windows.Forms.RadioButton
        Me.RB26 = New System.Windows.Forms.RadioButton
        Me.RB15 = New System.Windows.Forms.RadioButton
        Me.RB20 = New System.Windows.Forms.RadioButton
        Me.RB1 = New System.Windows.Forms.RadioButton
        Me.RB10 = New System.Windows.Forms.RadioButton
        Me.RB9 = New System.Windows.Forms.RadioButton
        Me.RB8 = New System.Windows.Forms.RadioButton
        Me.RB6 = New System.Windows.Forms.RadioButton
        Me.RB5 = New System.Windows.Forms.RadioButton
        Me.RB4 = New System.Windows.Forms.RadioButton
        Me.RB3 = New System.Windows.Forms.RadioButton
        Me.RB2 = New System.Windows.Forms.RadioButton
        Me.RB7 = New System.Windows.Forms.RadioButton
        Me.RB16 = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ChkLstKeepers = New System.Windows.Forms.CheckedListBox
        Me.chkPowerPlay = New System.Windows.Forms.CheckBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTotalSelected = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPlaySlips = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnHelp = New System.Windows.Forms.Button
        Me.cboStates = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblPrinterSettings = New System.Windows.Forms.Label
        Me.chkTestPrint = New System.Windows.Forms.CheckBox
        Me.chkAdvancePlay = New System.Windows.Forms.CheckBox
        Me.btnDoneRePrinting = New System.Windows.Forms.Button
        Me.cboOptionalPlays = New System.Windows.Forms.ComboBox
        Me.lblOptionalPlays = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Topen = New System.Windows.Forms.Timer(Me.components)
        Me.lblTestPrintLabel = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.lblAskForPlaySlps = New System.Windows.Forms.Label
        Me.GroubBoxPayoutOption = New System.Windows.Forms.GroupBox
        Me.chkAnnualOption = New System.Windows.Forms.RadioButton
        Me.chkCashOption = New System.Windows.Forms.RadioButton
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lblTestPrintLabel2 = New System.Windows.Forms.Label
        Me.btnClearAll = New System.Windows.Forms.Button
        Me.lblMessageToUser = New System.Windows.Forms.Label
        Me.btnRePrint = New System.Windows.Forms.Button
        Me.RTB_RePrintList = New System.Windows.Forms.RichTextBox
        Me.pnlRePrintCheckBoxHolder = New System.Windows.Forms.Panel
        Me.btnRePrintCheck_UnCheckAll = New System.Windows.Forms.Button
        Me.lblTellHowToRePrint = New System.Windows.Forms.Label
        Me.btnRePrintMySelections = New System.Windows.Forms.Button
        Me.pnlRePrintButtons = New System.Windows.Forms.Panel
        Me.ProgressBarRePrintProgress = New System.Windows.Forms.ProgressBar
        Me.GroupBox1.SuspendLayout()
        Me.GroubBoxPayoutOption.SuspendLayout()
        Me.pnlRePrintButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB52)
        Me.GroupBox1.Controls.Add(Me.RB24)
        Me.GroupBox1.Controls.Add(Me.RB12)
        Me.GroupBox1.Controls.Add(Me.RB26)
        Me.GroupBox1.Controls.Add(Me.RB15)
        Me.GroupBox1.Controls.Add(Me.RB20)
        Me.GroupBox1.Controls.Add(Me.RB1)
        Me.GroupBox1.Controls.Add(Me.RB10)
        Me.GroupBox1.Controls.Add(Me.RB9)
        Me.GroupBox1.Controls.Add(Me.RB8)
        Me.GroupBox1.Controls.Add(Me.RB6)
        Me.GroupBox1.Controls.Add(Me.RB5)
        Me.GroupBox1.Controls.Add(Me.RB4)
        Me.GroupBox1.Controls.Add(Me.RB3)
        Me.GroupBox1.Controls.Add(Me.RB2)
        Me.GroupBox1.Controls.Add(Me.RB7)
        Me.GroupBox1.Controls.Add(Me.RB16)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Green
        Me.GroupBox1.Location = New System.Drawing.Point(160, 216)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 104)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Multi-Draw?"
        '
        'RB52
        '
        Me.RB52.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB52.ForeColor = System.Drawing.Color.Black
        Me.RB52.Location = New System.Drawing.Point(32, 44)
        Me.RB52.Name = "RB52"
        Me.RB52.Size = New System.Drawing.Size(40, 16)
        Me.RB52.TabIndex = 16
        Me.RB52.Text = "52"
        Me.ToolTip1.SetToolTip(Me.RB52, "The numbers you select will be good for 20 Drawings of you select this box.")
        Me.RB52.Visible = False
        '
        'RB24
        '
        Me.RB24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB24.ForeColor = System.Drawing.Color.Black
        Me.RB24.Location = New System.Drawing.Point(72, 24)
        Me.RB24.Name = "RB24"
        Me.RB24.Size = New System.Drawing.Size(36, 16)
        Me.RB24.TabIndex = 15
        Me.RB24.Text = "24"
        Me.ToolTip1.SetToolTip(Me.RB24, "The numbers you select will be good for 4 Drawings of you select this box.")
        '
        'RB12
        '
        Me.RB12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB12.ForeColor = System.Drawing.Color.Black
        Me.RB12.Location = New System.Drawing.Point(72, 48)
        Me.RB12.Name = "RB12"
        Me.RB12.Size = New System.Drawing.Size(36, 16)
        Me.RB12.TabIndex = 14
        Me.RB12.Text = "12"
        Me.ToolTip1.SetToolTip(Me.RB12, "The numbers you select will be good for 4 Drawings of you select this box.")
        '
        'RB26
        '
        Me.RB26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB26.ForeColor = System.Drawing.Color.Black
        Me.RB26.Location = New System.Drawing.Point(32, 24)
        Me.RB26.Name = "RB26"
        Me.RB26.Size = New System.Drawing.Size(40, 16)
        Me.RB26.TabIndex = 12
        Me.RB26.Text = "26"
        '
        'RB15
        '
        Me.RB15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB15.ForeColor = System.Drawing.Color.Black
        Me.RB15.Location = New System.Drawing.Point(32, 80)
        Me.RB15.Name = "RB15"
        Me.RB15.Size = New System.Drawing.Size(40, 16)
        Me.RB15.TabIndex = 11
        Me.RB15.Text = "15"
        Me.ToolTip1.SetToolTip(Me.RB15, "The numbers you select will be good for 20 Drawings of you select this box.")
        Me.RB15.Visible = False
        '
        'RB20
        '
        Me.RB20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB20.ForeColor = System.Drawing.Color.Black
        Me.RB20.Location = New System.Drawing.Point(24, 48)
        Me.RB20.Name = "RB20"
        Me.RB20.Size = New System.Drawing.Size(40, 16)
        Me.RB20.TabIndex = 10
        Me.RB20.Text = "20"
        Me.ToolTip1.SetToolTip(Me.RB20, "The numbers you select will be good for 20 Drawings of you select this box.")
        Me.RB20.Visible = False
        '
        'RB1
        '
        Me.RB1.Checked = True
        Me.RB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB1.ForeColor = System.Drawing.Color.Black
        Me.RB1.Location = New System.Drawing.Point(16, 16)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(40, 16)
        Me.RB1.TabIndex = 9
        Me.RB1.TabStop = True
        Me.RB1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.RB1, "The numbers you select will be good for 1 Drawing of you select this box.")
        '
        'RB10
        '
        Me.RB10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB10.ForeColor = System.Drawing.Color.Black
        Me.RB10.Location = New System.Drawing.Point(56, 80)
        Me.RB10.Name = "RB10"
        Me.RB10.Size = New System.Drawing.Size(40, 16)
        Me.RB10.TabIndex = 8
        Me.RB10.Text = "10"
        Me.ToolTip1.SetToolTip(Me.RB10, "The numbers you select will be good for 10 Drawings of you select this box.")
        '
        'RB9
        '
        Me.RB9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB9.ForeColor = System.Drawing.Color.Black
        Me.RB9.Location = New System.Drawing.Point(56, 64)
        Me.RB9.Name = "RB9"
        Me.RB9.Size = New System.Drawing.Size(32, 16)
        Me.RB9.TabIndex = 7
        Me.RB9.Text = "9"
        Me.ToolTip1.SetToolTip(Me.RB9, "The numbers you select will be good for 9 Drawings of you select this box.")
        '
        'RB8
        '
        Me.RB8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB8.ForeColor = System.Drawing.Color.Black
        Me.RB8.Location = New System.Drawing.Point(56, 48)
        Me.RB8.Name = "RB8"
        Me.RB8.Size = New System.Drawing.Size(32, 16)
        Me.RB8.TabIndex = 6
        Me.RB8.Text = "8"
        Me.ToolTip1.SetToolTip(Me.RB8, "The numbers you select will be good for 8 Drawings of you select this box.")
        '
        'RB6
        '
        Me.RB6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB6.ForeColor = System.Drawing.Color.Black
        Me.RB6.Location = New System.Drawing.Point(56, 16)
        Me.RB6.Name = "RB6"
        Me.RB6.Size = New System.Drawing.Size(32, 16)
        Me.RB6.TabIndex = 4
        Me.RB6.Text = "6"
        Me.ToolTip1.SetToolTip(Me.RB6, "The numbers you select will be good for 6 Drawings of you select this box.")
        '
        'RB5
        '
        Me.RB5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB5.ForeColor = System.Drawing.Color.Black
        Me.RB5.Location = New System.Drawing.Point(16, 80)
        Me.RB5.Name = "RB5"
        Me.RB5.Size = New System.Drawing.Size(32, 16)
        Me.RB5.TabIndex = 3
        Me.RB5.Text = "5"
        Me.ToolTip1.SetToolTip(Me.RB5, "The numbers you select will be good for 5 Drawings of you select this box.")
        '
        'RB4
        '
        Me.RB4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB4.ForeColor = System.Drawing.Color.Black
        Me.RB4.Location = New System.Drawing.Point(16, 64)
        Me.RB4.Name = "RB4"
        Me.RB4.Size = New System.Drawing.Size(32, 16)
        Me.RB4.TabIndex = 2
        Me.RB4.Text = "4"
        Me.ToolTip1.SetToolTip(Me.RB4, "The numbers you select will be good for 4 Drawings of you select this box.")
        '
        'RB3
        '
        Me.RB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB3.ForeColor = System.Drawing.Color.Black
        Me.RB3.Location = New System.Drawing.Point(16, 48)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(32, 16)
        Me.RB3.TabIndex = 1
        Me.RB3.Text = "3"
        Me.ToolTip1.SetToolTip(Me.RB3, "The numbers you select will be good for 3 Drawings of you select this box.")
        '
        'RB2
        '
        Me.RB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB2.ForeColor = System.Drawing.Color.Black
        Me.RB2.Location = New System.Drawing.Point(16, 32)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(32, 16)
        Me.RB2.TabIndex = 0
        Me.RB2.Text = "2"
        Me.ToolTip1.SetToolTip(Me.RB2, "The numbers you select will be good for 2 Drawings of you select this box.")
        '
        'RB7
        '
        Me.RB7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB7.ForeColor = System.Drawing.Color.Black
        Me.RB7.Location = New System.Drawing.Point(56, 32)
        Me.RB7.Name = "RB7"
        Me.RB7.Size = New System.Drawing.Size(32, 16)
        Me.RB7.TabIndex = 5
        Me.RB7.Text = "7"
        Me.ToolTip1.SetToolTip(Me.RB7, "The numbers you select will be good for 7 Drawings of you select this box.")
        '
        'RB16
        '
        Me.RB16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB16.ForeColor = System.Drawing.Color.Black
        Me.RB16.Location = New System.Drawing.Point(32, 32)
        Me.RB16.Name = "RB16"
        Me.RB16.Size = New System.Drawing.Size(40, 16)
        Me.RB16.TabIndex = 13
        Me.RB16.Text = "16"
        Me.ToolTip1.SetToolTip(Me.RB16, "The numbers you select will be good for 16 Drawings of you select this box.")
        Me.RB16.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.btnPrint.Location = New System.Drawing.Point(104, 360)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "Print"
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Print play Slips.")
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.btnCancel.Location = New System.Drawing.Point(192, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel and close this window.")
        '
        'ChkLstKeepers
        '
        Me.ChkLstKeepers.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ChkLstKeepers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChkLstKeepers.CheckOnClick = True
        Me.ChkLstKeepers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkLstKeepers.Location = New System.Drawing.Point(14, 72)
        Me.ChkLstKeepers.Name = "ChkLstKeepers"
        Me.ChkLstKeepers.Size = New System.Drawing.Size(130, 227)
        Me.ChkLstKeepers.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ChkLstKeepers, "List of al your Keeper numbers. UnCheck the ones you don't want.")
        '
        'chkPowerPlay
        '
        Me.chkPowerPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkPowerPlay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPowerPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPowerPlay.ForeColor = System.Drawing.Color.Green
        Me.chkPowerPlay.Location = New System.Drawing.Point(272, 250)
        Me.chkPowerPlay.Name = "chkPowerPlay"
        Me.chkPowerPlay.Size = New System.Drawing.Size(136, 16)
        Me.chkPowerPlay.TabIndex = 5
        Me.chkPowerPlay.Text = "Power Play?"
        Me.ToolTip1.SetToolTip(Me.chkPowerPlay, "PowerPlay option.  Multiply your winnings from 2 to 5 times!  Cost is $1.00 per n" & _
                "umber, per drawing.")
        '
        'lblAmount
        '
        Me.lblAmount.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblAmount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.ForeColor = System.Drawing.Color.Red
        Me.lblAmount.Location = New System.Drawing.Point(32, 334)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(104, 32)
        Me.lblAmount.TabIndex = 6
        Me.lblAmount.Text = "$$"
        Me.ToolTip1.SetToolTip(Me.lblAmount, "This is what it will cost you to play your current selections.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(32, 318)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Cost to play:"
        Me.ToolTip1.SetToolTip(Me.Label2, "This is what it will cost you to play your current selections.")
        '
        'lblTotalSelected
        '
        Me.lblTotalSelected.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblTotalSelected.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblTotalSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSelected.ForeColor = System.Drawing.Color.Magenta
        Me.lblTotalSelected.Location = New System.Drawing.Point(16, 304)
        Me.lblTotalSelected.Name = "lblTotalSelected"
        Me.lblTotalSelected.Size = New System.Drawing.Size(128, 16)
        Me.lblTotalSelected.TabIndex = 8
        Me.lblTotalSelected.Text = "22"
        Me.lblTotalSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblTotalSelected, "Number of rows selected above.")
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(-8, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(456, 64)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Place your play slips in the printer Face UP with the Top of the slip Facing Down" & _
            ".  All selected numbers will be printed.  Select all your playing options before" & _
            " printing.  Your cost is displayed in RED.  The number of play slips need is dis" & _
            "played in GREEN.  Good Luck!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label1, "Your instructions.")
        '
        'lblPlaySlips
        '
        Me.lblPlaySlips.AutoSize = True
        Me.lblPlaySlips.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblPlaySlips.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlaySlips.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblPlaySlips.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlaySlips.ForeColor = System.Drawing.Color.Green
        Me.lblPlaySlips.Location = New System.Drawing.Point(386, 331)
        Me.lblPlaySlips.Name = "lblPlaySlips"
        Me.lblPlaySlips.Size = New System.Drawing.Size(17, 25)
        Me.lblPlaySlips.TabIndex = 10
        Me.lblPlaySlips.Text = "5"
        Me.lblPlaySlips.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblPlaySlips, "You will need this many Play Slips for your currently selected numbers.")
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Location = New System.Drawing.Point(288, 328)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 32)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Number of Play Slips needed:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label4, "You will need this many Play Slips for your currently selected numbers.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(375, 336)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "="
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label3, "You will need this many Play Slips for your currently selected numbers.")
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.btnHelp.Location = New System.Drawing.Point(16, 360)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.TabIndex = 13
        Me.btnHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.btnHelp, "Click here for help.")
        '
        'cboStates
        '
        Me.cboStates.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboStates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStates.Location = New System.Drawing.Point(272, 224)
        Me.cboStates.Name = "cboStates"
        Me.cboStates.Size = New System.Drawing.Size(152, 21)
        Me.cboStates.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.cboStates, "Select a State to print your lips")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(288, 360)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 24)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "This is the game you are currently playing.")
        '
        'lblPrinterSettings
        '
        Me.lblPrinterSettings.AutoSize = True
        Me.lblPrinterSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrinterSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterSettings.ForeColor = System.Drawing.Color.Blue
        Me.lblPrinterSettings.Location = New System.Drawing.Point(322, 193)
        Me.lblPrinterSettings.Name = "lblPrinterSettings"
        Me.lblPrinterSettings.Size = New System.Drawing.Size(90, 16)
        Me.lblPrinterSettings.TabIndex = 19
        Me.lblPrinterSettings.Text = "Calibrate Printer"
        Me.ToolTip1.SetToolTip(Me.lblPrinterSettings, "Ckick here to adjust your printer alignment.")
        '
        'chkTestPrint
        '
        Me.chkTestPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTestPrint.ForeColor = System.Drawing.Color.Green
        Me.chkTestPrint.Location = New System.Drawing.Point(327, 175)
        Me.chkTestPrint.Name = "chkTestPrint"
        Me.chkTestPrint.Size = New System.Drawing.Size(97, 24)
        Me.chkTestPrint.TabIndex = 20
        Me.chkTestPrint.Text = "Print test slip"
        Me.ToolTip1.SetToolTip(Me.chkTestPrint, "Check this box to print test slips.")
        '
        'chkAdvancePlay
        '
        Me.chkAdvancePlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAdvancePlay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAdvancePlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdvancePlay.ForeColor = System.Drawing.Color.Green
        Me.chkAdvancePlay.Location = New System.Drawing.Point(200, 176)
        Me.chkAdvancePlay.Name = "chkAdvancePlay"
        Me.chkAdvancePlay.Size = New System.Drawing.Size(136, 16)
        Me.chkAdvancePlay.TabIndex = 126
        Me.chkAdvancePlay.Text = "Advance Play?"
        Me.ToolTip1.SetToolTip(Me.chkAdvancePlay, "Advance Play option.  Mark this to play for up to 26 drawings.")
        '
        'btnDoneRePrinting
        '
        Me.btnDoneRePrinting.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnDoneRePrinting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDoneRePrinting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDoneRePrinting.Location = New System.Drawing.Point(223, 55)
        Me.btnDoneRePrinting.Name = "btnDoneRePrinting"
        Me.btnDoneRePrinting.Size = New System.Drawing.Size(56, 23)
        Me.btnDoneRePrinting.TabIndex = 4
        Me.btnDoneRePrinting.Text = "Done"
        Me.ToolTip1.SetToolTip(Me.btnDoneRePrinting, "Cancel and close this window.")
        '
        'cboOptionalPlays
        '
        Me.cboOptionalPlays.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboOptionalPlays.Location = New System.Drawing.Point(384, 248)
        Me.cboOptionalPlays.Name = "cboOptionalPlays"
        Me.cboOptionalPlays.Size = New System.Drawing.Size(40, 21)
        Me.cboOptionalPlays.TabIndex = 14
        Me.cboOptionalPlays.Text = "1"
        '
        'lblOptionalPlays
        '
        Me.lblOptionalPlays.ForeColor = System.Drawing.Color.Peru
        Me.lblOptionalPlays.Location = New System.Drawing.Point(152, 64)
        Me.lblOptionalPlays.Name = "lblOptionalPlays"
        Me.lblOptionalPlays.Size = New System.Drawing.Size(288, 152)
        Me.lblOptionalPlays.TabIndex = 15
        Me.lblOptionalPlays.Text = "On the left, check the numbers you would like to print.  Under (Multi Draw), sele" & _
            "ct how many times you would like to play the numbers you have selected.  Check (P" & _
            "OWER PLAY) if you would like to multiply your winnings.  Under (State Slips to P" & _
            "rint) select the state in which you’re playing for accurate printing.  If your S" & _
            "tate is not listed, you will need to write support so your state can be added.  " & _
            "Please click HELP for additional information."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(296, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 16)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "State Slips to Print:"
        '
        'Topen
        '
        Me.Topen.Interval = 1
        '
        'lblTestPrintLabel
        '
        Me.lblTestPrintLabel.BackColor = System.Drawing.Color.White
        Me.lblTestPrintLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTestPrintLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestPrintLabel.ForeColor = System.Drawing.Color.Red
        Me.lblTestPrintLabel.Location = New System.Drawing.Point(184, 72)
        Me.lblTestPrintLabel.Name = "lblTestPrintLabel"
        Me.lblTestPrintLabel.Size = New System.Drawing.Size(216, 48)
        Me.lblTestPrintLabel.TabIndex = 21
        Me.lblTestPrintLabel.Text = "Click Print to test your printer alignment."
        Me.lblTestPrintLabel.Visible = False
        '
        'lblAskForPlaySlps
        '
        Me.lblAskForPlaySlps.BackColor = System.Drawing.Color.Yellow
        Me.lblAskForPlaySlps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAskForPlaySlps.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAskForPlaySlps.Location = New System.Drawing.Point(-8, -24)
        Me.lblAskForPlaySlps.Name = "lblAskForPlaySlps"
        Me.lblAskForPlaySlps.Size = New System.Drawing.Size(168, 88)
        Me.lblAskForPlaySlps.TabIndex = 123
        Me.lblAskForPlaySlps.Text = "POWERBALL HAS JUST CHANGED THE NUMBER MATRIX ON THE WHITE BALLS FROM (1-53) to (1" & _
            "-55)… Therefore, ALL POWERBALL STATES MUST BE REPROGRAMMED FOR PRINTING THE PLAY-" & _
            "SLIPS.  If your State is not listed in the print window list of States, have it " & _
            "added today.  Simply mail us about 100 Play-Slips for testing purposes.  I will " & _
            "add your State at no charge to you.  Shipping for the Slips is less than a buck " & _
            "so why wait?  Apply NOW at http://slips.example/FreeCopy/  TO REMOVE THIS MESSAG" & _
            "E, JUST CLICK IT."
        Me.lblAskForPlaySlps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAskForPlaySlps.Visible = False
        '
        'GroubBoxPayoutOption
        '
        Me.GroubBoxPayoutOption.Controls.Add(Me.chkAnnualOption)
        Me.GroubBoxPayoutOption.Controls.Add(Me.chkCashOption)
        Me.GroubBoxPayoutOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroubBoxPayoutOption.ForeColor = System.Drawing.Color.Green
        Me.GroubBoxPayoutOption.Location = New System.Drawing.Point(272, 267)
        Me.GroubBoxPayoutOption.Name = "GroubBoxPayoutOption"
        Me.GroubBoxPayoutOption.Size = New System.Drawing.Size(152, 56)
        Me.GroubBoxPayoutOption.TabIndex = 124
        Me.GroubBoxPayoutOption.TabStop = False
        Me.GroubBoxPayoutOption.Text = "Payout Option:"
        Me.GroubBoxPayoutOption.Visible = False
        '
        'chkAnnualOption
        '
        Me.chkAnnualOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAnnualOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnnualOption.ForeColor = System.Drawing.Color.Black
        Me.chkAnnualOption.Location = New System.Drawing.Point(8, 30)
        Me.chkAnnualOption.Name = "chkAnnualOption"
        Me.chkAnnualOption.Size = New System.Drawing.Size(112, 24)
        Me.chkAnnualOption.TabIndex = 1
        Me.chkAnnualOption.Text = "Anaual Payments"
        '
        'chkCashOption
        '
        Me.chkCashOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCashOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCashOption.ForeColor = System.Drawing.Color.Black
        Me.chkCashOption.Location = New System.Drawing.Point(8, 12)
        Me.chkCashOption.Name = "chkCashOption"
        Me.chkCashOption.TabIndex = 0
        Me.chkCashOption.Text = "Cash Payment"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(152, 336)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(126, 16)
        Me.LinkLabel1.TabIndex = 125
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Have your State Added"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTestPrintLabel2
        '
        Me.lblTestPrintLabel2.BackColor = System.Drawing.Color.Gold
        Me.lblTestPrintLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTestPrintLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestPrintLabel2.ForeColor = System.Drawing.Color.Red
        Me.lblTestPrintLabel2.Location = New System.Drawing.Point(152, 128)
        Me.lblTestPrintLabel2.Name = "lblTestPrintLabel2"
        Me.lblTestPrintLabel2.Size = New System.Drawing.Size(272, 48)
        Me.lblTestPrintLabel2.TabIndex = 127
        Me.lblTestPrintLabel2.Text = "Note:   Most Slips are cut to varying sizes. Thus, output may vary from Slip to S" & _
            "lip some due to this imperfection."
        Me.lblTestPrintLabel2.Visible = False
        '
        'btnClearAll
        '
        Me.btnClearAll.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnClearAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClearAll.Location = New System.Drawing.Point(144, 192)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(75, 24)
        Me.btnClearAll.TabIndex = 129
        Me.btnClearAll.Text = "UnCheck All"
        '
        'lblMessageToUser
        '
        Me.lblMessageToUser.BackColor = System.Drawing.Color.Yellow
        Me.lblMessageToUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessageToUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessageToUser.Location = New System.Drawing.Point(288, 264)
        Me.lblMessageToUser.Name = "lblMessageToUser"
        Me.lblMessageToUser.Size = New System.Drawing.Size(112, 56)
        Me.lblMessageToUser.TabIndex = 130
        Me.lblMessageToUser.Text = "Advanced Action On!"
        Me.lblMessageToUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessageToUser.Visible = False
        '
        'btnRePrint
        '
        Me.btnRePrint.BackColor = System.Drawing.Color.Green
        Me.btnRePrint.Location = New System.Drawing.Point(218, 193)
        Me.btnRePrint.Name = "btnRePrint"
        Me.btnRePrint.TabIndex = 131
        Me.btnRePrint.Text = "Re-Print?"
        Me.btnRePrint.Visible = False
        '
        'RTB_RePrintList
        '
        Me.RTB_RePrintList.Location = New System.Drawing.Point(14, 72)
        Me.RTB_RePrintList.Name = "RTB_RePrintList"
        Me.RTB_RePrintList.Size = New System.Drawing.Size(130, 280)
        Me.RTB_RePrintList.TabIndex = 132
        Me.RTB_RePrintList.Text = ""
        Me.RTB_RePrintList.Visible = False
        '
        'pnlRePrintCheckBoxHolder
        '
        Me.pnlRePrintCheckBoxHolder.AutoScroll = True
        Me.pnlRePrintCheckBoxHolder.Location = New System.Drawing.Point(96, 8)
        Me.pnlRePrintCheckBoxHolder.Name = "pnlRePrintCheckBoxHolder"
        Me.pnlRePrintCheckBoxHolder.Size = New System.Drawing.Size(104, 48)
        Me.pnlRePrintCheckBoxHolder.TabIndex = 133
        Me.pnlRePrintCheckBoxHolder.Visible = False
        '
        'btnRePrintCheck_UnCheckAll
        '
        Me.btnRePrintCheck_UnCheckAll.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnRePrintCheck_UnCheckAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRePrintCheck_UnCheckAll.Location = New System.Drawing.Point(4, 55)
        Me.btnRePrintCheck_UnCheckAll.Name = "btnRePrintCheck_UnCheckAll"
        Me.btnRePrintCheck_UnCheckAll.Size = New System.Drawing.Size(80, 23)
        Me.btnRePrintCheck_UnCheckAll.TabIndex = 134
        Me.btnRePrintCheck_UnCheckAll.Text = "UnCheck All"
        '
        'lblTellHowToRePrint
        '
        Me.lblTellHowToRePrint.BackColor = System.Drawing.Color.White
        Me.lblTellHowToRePrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTellHowToRePrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTellHowToRePrint.ForeColor = System.Drawing.Color.Red
        Me.lblTellHowToRePrint.Location = New System.Drawing.Point(3, 8)
        Me.lblTellHowToRePrint.Name = "lblTellHowToRePrint"
        Me.lblTellHowToRePrint.Size = New System.Drawing.Size(276, 40)
        Me.lblTellHowToRePrint.TabIndex = 133
        Me.lblTellHowToRePrint.Text = "Click on the check boxes beside the numbers of the Slips you want to  Re-Print, t" & _
            "hen click:  ""Re-Print My Selections"""
        Me.lblTellHowToRePrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRePrintMySelections
        '
        Me.btnRePrintMySelections.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnRePrintMySelections.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRePrintMySelections.Enabled = False
        Me.btnRePrintMySelections.Location = New System.Drawing.Point(89, 55)
        Me.btnRePrintMySelections.Name = "btnRePrintMySelections"
        Me.btnRePrintMySelections.Size = New System.Drawing.Size(129, 23)
        Me.btnRePrintMySelections.TabIndex = 132
        Me.btnRePrintMySelections.Text = "Re-Print My Selections"
        '
        'pnlRePrintButtons
        '
        Me.pnlRePrintButtons.BackColor = System.Drawing.Color.White
        Me.pnlRePrintButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRePrintButtons.Controls.Add(Me.ProgressBarRePrintProgress)
        Me.pnlRePrintButtons.Controls.Add(Me.btnRePrintCheck_UnCheckAll)
        Me.pnlRePrintButtons.Controls.Add(Me.btnRePrintMySelections)
        Me.pnlRePrintButtons.Controls.Add(Me.btnDoneRePrinting)
        Me.pnlRePrintButtons.Controls.Add(Me.lblTellHowToRePrint)
        Me.pnlRePrintButtons.Location = New System.Drawing.Point(33, 88)
        Me.pnlRePrintButtons.Name = "pnlRePrintButtons"
        Me.pnlRePrintButtons.Size = New System.Drawing.Size(285, 88)
        Me.pnlRePrintButtons.TabIndex = 134
        Me.pnlRePrintButtons.Visible = False
        '
        'ProgressBarRePrintProgress
        '
        Me.ProgressBarRePrintProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarRePrintProgress.Location = New System.Drawing.Point(0, 76)
        Me.ProgressBarRePrintProgress.Name = "ProgressBarRePrintProgress"
        Me.ProgressBarRePrintProgress.Size = New System.Drawing.Size(284, 8)
        Me.ProgressBarRePrintProgress.TabIndex = 135
        '
        'frmPrint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ClientSize = New System.Drawing.Size(434, 391)
        Me.Controls.Add(Me.pnlRePrintButtons)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lblPrinterSettings)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblPlaySlips)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlRePrintCheckBoxHolder)
        Me.Controls.Add(Me.RTB_RePrintList)
        Me.Controls.Add(Me.btnRePrint)
        Me.Controls.Add(Me.lblMessageToUser)
        Me.Controls.Add(Me.lblAskForPlaySlps)
        Me.Controls.Add(Me.cboStates)
        Me.Controls.Add(Me.lblTestPrintLabel)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cboOptionalPlays)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkPowerPlay)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.chkTestPrint)
        Me.Controls.Add(Me.ChkLstKeepers)
        Me.Controls.Add(Me.GroubBoxPayoutOption)
        Me.Controls.Add(Me.chkAdvancePlay)
        Me.Controls.Add(Me.lblTestPrintLabel2)
        Me.Controls.Add(Me.btnClearAll)
        Me.Controls.Add(Me.lblOptionalPlays)
        Me.Controls.Add(Me.lblTotalSelected)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPrint"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print play slips"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroubBoxPayoutOption.ResumeLayout(False)
        Me.pnlRePrintButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
