Option Strict Off
Option Explicit On
Partial Class frmRandomNumbers
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRandomNumbers))
        Me.btnAddNumbersToKeeperBox = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ChkLstKeepers = New System.Windows.Forms.CheckedListBox
        Me.lblPossibleCombinations = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCombinationsFound = New System.Windows.Forms.Label
        Me.lblDuplicatesSkipped = New System.Windows.Forms.Label
        Me.lblCombinationsFound2 = New System.Windows.Forms.Label
        Me.lblTotalLoops = New System.Windows.Forms.Label
        Me.btnCancelThread = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblNumberItemsSelected = New System.Windows.Forms.Label
        Me.lblResultsRandomNumbersAdded = New System.Windows.Forms.Label
        Me.lblGoodNumbers = New System.Windows.Forms.Label
        Me.lblBadNumbers = New System.Windows.Forms.Label
        Me.lblResultsNumbersRejected = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Topen = New System.Windows.Forms.Timer(Me.components)
        Me.lblWorkingMessage = New System.Windows.Forms.Label
        Me.txtHowManyNumbersToGenerate = New System.Windows.Forms.TextBox
        Me.cboRandomPick = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TimerDisplayLable = New System.Windows.Forms.Timer(Me.components)
        Me.btnUncheckAll = New System.Windows.Forms.Button
        Me.btnChechAll = New System.Windows.Forms.Button
        Me.btnDeleteAll = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblPercentComplete = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAddNumbersToKeeperBox
        '
        Me.btnAddNumbersToKeeperBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddNumbersToKeeperBox.Enabled = False
        Me.btnAddNumbersToKeeperBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNumbersToKeeperBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddNumbersToKeeperBox.Location = New System.Drawing.Point(152, 240)
        Me.btnAddNumbersToKeeperBox.Name = "btnAddNumbersToKeeperBox"
        Me.btnAddNumbersToKeeperBox.Size = New System.Drawing.Size(104, 48)
        Me.btnAddNumbersToKeeperBox.TabIndex = 2
        Me.btnAddNumbersToKeeperBox.TabStop = False
        Me.btnAddNumbersToKeeperBox.Text = "Add Selected Numbers To Keeper Box"
        Me.ToolTip1.SetToolTip(Me.btnAddNumbersToKeeperBox, "Add selected numbers to Keeper Box.")
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(472, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel and close this window.")
        '
        'ChkLstKeepers
        '
        Me.ChkLstKeepers.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ChkLstKeepers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChkLstKeepers.CheckOnClick = True
        Me.ChkLstKeepers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkLstKeepers.Location = New System.Drawing.Point(8, 8)
        Me.ChkLstKeepers.Name = "ChkLstKeepers"
        Me.ChkLstKeepers.Size = New System.Drawing.Size(136, 392)
        Me.ChkLstKeepers.TabIndex = 4
        Me.ChkLstKeepers.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkLstKeepers, "List of al your Keeper numbers. UnCheck the ones you don't want.")
        '
        'lblPossibleCombinations
        '
        Me.lblPossibleCombinations.AutoSize = True
        Me.lblPossibleCombinations.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblPossibleCombinations.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossibleCombinations.ForeColor = System.Drawing.Color.Red
        Me.lblPossibleCombinations.Location = New System.Drawing.Point(328, 96)
        Me.lblPossibleCombinations.Name = "lblPossibleCombinations"
        Me.lblPossibleCombinations.Size = New System.Drawing.Size(15, 22)
        Me.lblPossibleCombinations.TabIndex = 8
        Me.lblPossibleCombinations.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblPossibleCombinations, "Number of rows selected above.")
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.Blue
        Me.lbl1.Location = New System.Drawing.Point(152, 80)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(233, 19)
        Me.lbl1.TabIndex = 9
        Me.lbl1.Text = "The number of possible combinations"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbl1, "Your instructions.")
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp.Location = New System.Drawing.Point(384, 360)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.TabIndex = 13
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.btnHelp, "Click here for help.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(152, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(129, 19)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Combination Found:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label5, "Your instructions.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(152, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(221, 19)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "The total number of randomizations"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label6, "Your instructions.")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(152, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 19)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Duplicates Skipped:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label8, "Your instructions.")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(280, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 19)
        Me.Label10.TabIndex = 135
        Me.Label10.Text = "numbers was"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label10, "Your instructions.")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(152, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(184, 19)
        Me.Label16.TabIndex = 141
        Me.Label16.Text = "for the range you selected is: "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label16, "Your instructions.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(152, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 19)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "done to get these"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label1, "Your instructions.")
        '
        'lblCombinationsFound
        '
        Me.lblCombinationsFound.AutoSize = True
        Me.lblCombinationsFound.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblCombinationsFound.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCombinationsFound.ForeColor = System.Drawing.Color.Red
        Me.lblCombinationsFound.Location = New System.Drawing.Point(280, 128)
        Me.lblCombinationsFound.Name = "lblCombinationsFound"
        Me.lblCombinationsFound.Size = New System.Drawing.Size(15, 22)
        Me.lblCombinationsFound.TabIndex = 143
        Me.lblCombinationsFound.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblCombinationsFound, "Number of rows selected above.")
        '
        'lblDuplicatesSkipped
        '
        Me.lblDuplicatesSkipped.AutoSize = True
        Me.lblDuplicatesSkipped.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblDuplicatesSkipped.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuplicatesSkipped.ForeColor = System.Drawing.Color.Red
        Me.lblDuplicatesSkipped.Location = New System.Drawing.Point(280, 152)
        Me.lblDuplicatesSkipped.Name = "lblDuplicatesSkipped"
        Me.lblDuplicatesSkipped.Size = New System.Drawing.Size(15, 22)
        Me.lblDuplicatesSkipped.TabIndex = 144
        Me.lblDuplicatesSkipped.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblDuplicatesSkipped, "Number of rows selected above.")
        '
        'lblCombinationsFound2
        '
        Me.lblCombinationsFound2.AutoSize = True
        Me.lblCombinationsFound2.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblCombinationsFound2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCombinationsFound2.ForeColor = System.Drawing.Color.Red
        Me.lblCombinationsFound2.Location = New System.Drawing.Point(264, 192)
        Me.lblCombinationsFound2.Name = "lblCombinationsFound2"
        Me.lblCombinationsFound2.Size = New System.Drawing.Size(15, 22)
        Me.lblCombinationsFound2.TabIndex = 145
        Me.lblCombinationsFound2.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblCombinationsFound2, "Number of rows selected above.")
        '
        'lblTotalLoops
        '
        Me.lblTotalLoops.AutoSize = True
        Me.lblTotalLoops.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblTotalLoops.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalLoops.ForeColor = System.Drawing.Color.Red
        Me.lblTotalLoops.Location = New System.Drawing.Point(360, 192)
        Me.lblTotalLoops.Name = "lblTotalLoops"
        Me.lblTotalLoops.Size = New System.Drawing.Size(15, 22)
        Me.lblTotalLoops.TabIndex = 146
        Me.lblTotalLoops.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblTotalLoops, "Number of rows selected above.")
        '
        'btnCancelThread
        '
        Me.btnCancelThread.BackColor = System.Drawing.Color.Red
        Me.btnCancelThread.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelThread.ForeColor = System.Drawing.Color.Black
        Me.btnCancelThread.Location = New System.Drawing.Point(192, 40)
        Me.btnCancelThread.Name = "btnCancelThread"
        Me.btnCancelThread.TabIndex = 147
        Me.btnCancelThread.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancelThread, "Cancel Randomizing operation.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(152, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 19)
        Me.Label7.TabIndex = 148
        Me.Label7.Text = "Numbers Selected:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label7, "Your instructions.")
        '
        'lblNumberItemsSelected
        '
        Me.lblNumberItemsSelected.AutoSize = True
        Me.lblNumberItemsSelected.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblNumberItemsSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumberItemsSelected.ForeColor = System.Drawing.Color.Red
        Me.lblNumberItemsSelected.Location = New System.Drawing.Point(280, 216)
        Me.lblNumberItemsSelected.Name = "lblNumberItemsSelected"
        Me.lblNumberItemsSelected.Size = New System.Drawing.Size(15, 22)
        Me.lblNumberItemsSelected.TabIndex = 149
        Me.lblNumberItemsSelected.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblNumberItemsSelected, "Number of rows selected above.")
        '
        'lblResultsRandomNumbersAdded
        '
        Me.lblResultsRandomNumbersAdded.AutoSize = True
        Me.lblResultsRandomNumbersAdded.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblResultsRandomNumbersAdded.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultsRandomNumbersAdded.ForeColor = System.Drawing.Color.Green
        Me.lblResultsRandomNumbersAdded.Location = New System.Drawing.Point(8, 32)
        Me.lblResultsRandomNumbersAdded.Name = "lblResultsRandomNumbersAdded"
        Me.lblResultsRandomNumbersAdded.Size = New System.Drawing.Size(15, 22)
        Me.lblResultsRandomNumbersAdded.TabIndex = 150
        Me.lblResultsRandomNumbersAdded.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblResultsRandomNumbersAdded, "Number of rows selected above.")
        '
        'lblGoodNumbers
        '
        Me.lblGoodNumbers.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblGoodNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGoodNumbers.ForeColor = System.Drawing.Color.Black
        Me.lblGoodNumbers.Location = New System.Drawing.Point(32, 32)
        Me.lblGoodNumbers.Name = "lblGoodNumbers"
        Me.lblGoodNumbers.Size = New System.Drawing.Size(184, 24)
        Me.lblGoodNumbers.TabIndex = 151
        Me.lblGoodNumbers.Text = "Random Numbers have been added to the Keeper Box."
        Me.lblGoodNumbers.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.lblGoodNumbers, "Your instructions.")
        '
        'lblBadNumbers
        '
        Me.lblBadNumbers.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblBadNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBadNumbers.ForeColor = System.Drawing.Color.Black
        Me.lblBadNumbers.Location = New System.Drawing.Point(32, 64)
        Me.lblBadNumbers.Name = "lblBadNumbers"
        Me.lblBadNumbers.Size = New System.Drawing.Size(184, 24)
        Me.lblBadNumbers.TabIndex = 152
        Me.lblBadNumbers.Text = "Numbers were rejected due to duplicates in the Keeper Box."
        Me.lblBadNumbers.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.lblBadNumbers, "Your instructions.")
        '
        'lblResultsNumbersRejected
        '
        Me.lblResultsNumbersRejected.AutoSize = True
        Me.lblResultsNumbersRejected.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblResultsNumbersRejected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultsNumbersRejected.ForeColor = System.Drawing.Color.Red
        Me.lblResultsNumbersRejected.Location = New System.Drawing.Point(8, 64)
        Me.lblResultsNumbersRejected.Name = "lblResultsNumbersRejected"
        Me.lblResultsNumbersRejected.Size = New System.Drawing.Size(15, 22)
        Me.lblResultsNumbersRejected.TabIndex = 153
        Me.lblResultsNumbersRejected.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblResultsNumbersRejected, "Number of rows selected above.")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(16, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 16)
        Me.Label15.TabIndex = 154
        Me.Label15.Text = "Process Complete !"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label15, "Your instructions.")
        '
        'Topen
        '
        Me.Topen.Interval = 1
        '
        'lblWorkingMessage
        '
        Me.lblWorkingMessage.BackColor = System.Drawing.Color.Yellow
        Me.lblWorkingMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorkingMessage.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkingMessage.Location = New System.Drawing.Point(0, 0)
        Me.lblWorkingMessage.Name = "lblWorkingMessage"
        Me.lblWorkingMessage.Size = New System.Drawing.Size(456, 88)
        Me.lblWorkingMessage.TabIndex = 123
        Me.lblWorkingMessage.Text = "Randomizing, please wait or select cancel..."
        Me.lblWorkingMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtHowManyNumbersToGenerate
        '
        Me.txtHowManyNumbersToGenerate.Location = New System.Drawing.Point(328, 16)
        Me.txtHowManyNumbersToGenerate.MaxLength = 3
        Me.txtHowManyNumbersToGenerate.Name = "txtHowManyNumbersToGenerate"
        Me.txtHowManyNumbersToGenerate.Size = New System.Drawing.Size(32, 20)
        Me.txtHowManyNumbersToGenerate.TabIndex = 0
        Me.txtHowManyNumbersToGenerate.Text = "1"
        Me.txtHowManyNumbersToGenerate.WordWrap = False
        '
        'cboRandomPick
        '
        Me.cboRandomPick.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboRandomPick.DropDownWidth = 64
        Me.cboRandomPick.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cboRandomPick.Location = New System.Drawing.Point(504, 16)
        Me.cboRandomPick.Name = "cboRandomPick"
        Me.cboRandomPick.Size = New System.Drawing.Size(48, 21)
        Me.cboRandomPick.TabIndex = 1
        Me.cboRandomPick.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(152, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 19)
        Me.Label9.TabIndex = 125
        Me.Label9.Text = "I want to Randomly select"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(152, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 19)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "drawn balls in each column."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(368, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 19)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "number(s) from the"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(560, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 19)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "most"
        '
        'TimerDisplayLable
        '
        Me.TimerDisplayLable.Interval = 2000
        '
        'btnUncheckAll
        '
        Me.btnUncheckAll.Enabled = False
        Me.btnUncheckAll.Location = New System.Drawing.Point(152, 296)
        Me.btnUncheckAll.Name = "btnUncheckAll"
        Me.btnUncheckAll.Size = New System.Drawing.Size(104, 23)
        Me.btnUncheckAll.TabIndex = 150
        Me.btnUncheckAll.TabStop = False
        Me.btnUncheckAll.Text = "UnCheck All"
        '
        'btnChechAll
        '
        Me.btnChechAll.Enabled = False
        Me.btnChechAll.Location = New System.Drawing.Point(152, 328)
        Me.btnChechAll.Name = "btnChechAll"
        Me.btnChechAll.Size = New System.Drawing.Size(104, 23)
        Me.btnChechAll.TabIndex = 151
        Me.btnChechAll.TabStop = False
        Me.btnChechAll.Text = "Check All"
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Enabled = False
        Me.btnDeleteAll.Location = New System.Drawing.Point(152, 360)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Size = New System.Drawing.Size(104, 23)
        Me.btnDeleteAll.TabIndex = 152
        Me.btnDeleteAll.TabStop = False
        Me.btnDeleteAll.Text = "Delete All"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.lblResultsNumbersRejected)
        Me.Panel1.Controls.Add(Me.lblBadNumbers)
        Me.Panel1.Controls.Add(Me.lblGoodNumbers)
        Me.Panel1.Controls.Add(Me.lblResultsRandomNumbersAdded)
        Me.Panel1.Location = New System.Drawing.Point(272, 248)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(328, 104)
        Me.Panel1.TabIndex = 153
        Me.Panel1.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 76)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(452, 10)
        Me.ProgressBar1.TabIndex = 154
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblPercentComplete)
        Me.Panel2.Controls.Add(Me.btnCancelThread)
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Controls.Add(Me.lblWorkingMessage)
        Me.Panel2.Location = New System.Drawing.Point(152, 240)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(456, 88)
        Me.Panel2.TabIndex = 155
        Me.Panel2.Visible = False
        '
        'lblPercentComplete
        '
        Me.lblPercentComplete.AutoSize = True
        Me.lblPercentComplete.BackColor = System.Drawing.Color.Yellow
        Me.lblPercentComplete.Location = New System.Drawing.Point(296, 48)
        Me.lblPercentComplete.Name = "lblPercentComplete"
        Me.lblPercentComplete.Size = New System.Drawing.Size(104, 16)
        Me.lblPercentComplete.TabIndex = 155
        Me.lblPercentComplete.Text = "0 Percent Complete"
        '
        'frmRandomNumbers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(618, 408)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblNumberItemsSelected)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTotalLoops)
        Me.Controls.Add(Me.lblCombinationsFound2)
        Me.Controls.Add(Me.lblDuplicatesSkipped)
        Me.Controls.Add(Me.lblCombinationsFound)
        Me.Controls.Add(Me.lblPossibleCombinations)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtHowManyNumbersToGenerate)
        Me.Controls.Add(Me.cboRandomPick)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.ChkLstKeepers)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnAddNumbersToKeeperBox)
        Me.Controls.Add(Me.btnUncheckAll)
        Me.Controls.Add(Me.btnChechAll)
        Me.Controls.Add(Me.btnDeleteAll)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmRandomNumbers"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Random Numbers"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ChkLstKeepers As System.Windows.Forms.CheckedListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Topen As System.Windows.Forms.Timer
    Friend WithEvents txtHowManyNumbersToGenerate As System.Windows.Forms.TextBox
    Public WithEvents cboRandomPick As System.Windows.Forms.ComboBox 'This declaration is important because it holds the current column to randomize
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblWorkingMessage As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPossibleCombinations As System.Windows.Forms.Label
    Friend WithEvents lblCombinationsFound As System.Windows.Forms.Label
    Friend WithEvents lblDuplicatesSkipped As System.Windows.Forms.Label
    Friend WithEvents lblCombinationsFound2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalLoops As System.Windows.Forms.Label
    Friend WithEvents btnCancelThread As System.Windows.Forms.Button
    Friend WithEvents TimerDisplayLable As System.Windows.Forms.Timer
    Friend WithEvents btnAddNumbersToKeeperBox As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblNumberItemsSelected As System.Windows.Forms.Label
    Friend WithEvents btnUncheckAll As System.Windows.Forms.Button
    Friend WithEvents btnChechAll As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblResultsRandomNumbersAdded As System.Windows.Forms.Label
    Friend WithEvents lblResultsNumbersRejected As System.Windows.Forms.Label
    Friend WithEvents lblGoodNumbers As System.Windows.Forms.Label
    Friend WithEvents lblBadNumbers As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblPercentComplete As System.Windows.Forms.Label
#End Region
End Class
