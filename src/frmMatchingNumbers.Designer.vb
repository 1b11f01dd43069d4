Imports System.Resources
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
 Partial Class frmMatchingNumbers
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboDateToCheck As System.Windows.Forms.ComboBox
    Friend WithEvents lblCheck As System.Windows.Forms.Label
    Public WithEvents rtb3 As System.Windows.Forms.RichTextBox
    Friend WithEvents lblWin As System.Windows.Forms.Label
    Friend WithEvents T1 As System.Windows.Forms.Timer
    Friend WithEvents lblDollar1 As System.Windows.Forms.Label
    Friend WithEvents lblDollar2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblPowerPlay As System.Windows.Forms.Label
    Friend WithEvents chkPowerPlay As System.Windows.Forms.CheckBox
    Friend WithEvents lblPP As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboFileName As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnCompareWithAll As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnStopFlashing As System.Windows.Forms.Button
    Friend WithEvents lblPPLabel As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container

        Dim resources As System.Resources.ResourceManager = _
  New ResourceManager(GetType(frmMatchingNumbers))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.cboDateToCheck = New System.Windows.Forms.ComboBox
        Me.lblCheck = New System.Windows.Forms.Label
        Me.rtb3 = New System.Windows.Forms.RichTextBox
        Me.lblWin = New System.Windows.Forms.Label
        Me.T1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblDollar1 = New System.Windows.Forms.Label
        Me.lblDollar2 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblPowerPlay = New System.Windows.Forms.Label
        Me.chkPowerPlay = New System.Windows.Forms.CheckBox
        Me.lblPP = New System.Windows.Forms.Label
        Me.cboFileName = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblPPLabel = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnCompareWithAll = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnStopFlashing = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New Drawing.Font("Microsoft Sans Serif", 20.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(67, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "22"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New Drawing.Font("Microsoft Sans Serif", 20.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(127, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New Drawing.Font("Microsoft Sans Serif", 20.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(188, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 32)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New Drawing.Font("Microsoft Sans Serif", 20.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(250, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 32)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "1"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New Drawing.Font("Microsoft Sans Serif", 20.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(311, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 32)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New Drawing.Font("Microsoft Sans Serif", 20.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(383, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 32)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(416, 374)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 24)
        Me.btnClose.TabIndex = 8
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this form.")
        '
        'cboDateToCheck
        '
        Me.cboDateToCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDateToCheck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateToCheck.Location = New System.Drawing.Point(254, 8)
        Me.cboDateToCheck.Name = "cboDateToCheck"
        Me.cboDateToCheck.Size = New System.Drawing.Size(192, 21)
        Me.cboDateToCheck.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cboDateToCheck, "Select a past drawing date to check your numbers.")
        '
        'lblCheck
        '
        Me.lblCheck.AutoSize = True
        Me.lblCheck.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheck.ForeColor = System.Drawing.Color.White
        Me.lblCheck.Location = New System.Drawing.Point(73, 10)
        Me.lblCheck.Name = "lblCheck"
        Me.lblCheck.Size = New System.Drawing.Size(177, 16)
        Me.lblCheck.TabIndex = 10
        Me.lblCheck.Text = "Select Date for drawing to check:"
        '
        'rtb3
        '
        Me.rtb3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtb3.Font = New Drawing.Font("Courier New", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtb3.Location = New System.Drawing.Point(0, 112)
        Me.rtb3.Name = "rtb3"
        Me.rtb3.ReadOnly = True
        Me.rtb3.Size = New System.Drawing.Size(496, 256)
        Me.rtb3.TabIndex = 15
        Me.rtb3.TabStop = False
        Me.rtb3.Text = ""
        '
        'lblWin
        '
        Me.lblWin.AutoSize = True
        Me.lblWin.Font = New Drawing.Font("Microsoft Sans Serif", 15.75!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWin.ForeColor = System.Drawing.Color.Red
        Me.lblWin.Location = New System.Drawing.Point(108, 374)
        Me.lblWin.Name = "lblWin"
        Me.lblWin.Size = New System.Drawing.Size(285, 27)
        Me.lblWin.TabIndex = 16
        Me.lblWin.Text = "You may have Won a Prize!"
        Me.lblWin.Visible = False
        '
        'T1
        '
        Me.T1.Interval = 300
        '
        'lblDollar1
        '
        Me.lblDollar1.AutoSize = True
        Me.lblDollar1.BackColor = System.Drawing.Color.Transparent
        Me.lblDollar1.Font = New Drawing.Font("Microsoft Sans Serif", 15.75!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDollar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDollar1.Location = New System.Drawing.Point(93, 374)
        Me.lblDollar1.Name = "lblDollar1"
        Me.lblDollar1.Size = New System.Drawing.Size(20, 27)
        Me.lblDollar1.TabIndex = 17
        Me.lblDollar1.Text = "$"
        Me.lblDollar1.Visible = False
        '
        'lblDollar2
        '
        Me.lblDollar2.AutoSize = True
        Me.lblDollar2.BackColor = System.Drawing.Color.Transparent
        Me.lblDollar2.Font = New Drawing.Font("Microsoft Sans Serif", 15.75!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDollar2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDollar2.Location = New System.Drawing.Point(392, 374)
        Me.lblDollar2.Name = "lblDollar2"
        Me.lblDollar2.Size = New System.Drawing.Size(20, 27)
        Me.lblDollar2.TabIndex = 18
        Me.lblDollar2.Text = "$"
        Me.lblDollar2.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'lblPowerPlay
        '
        Me.lblPowerPlay.AutoSize = True
        Me.lblPowerPlay.Font = New Drawing.Font("Microsoft Sans Serif", 12.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPowerPlay.ForeColor = System.Drawing.Color.Yellow
        Me.lblPowerPlay.Location = New System.Drawing.Point(432, 78)
        Me.lblPowerPlay.Name = "lblPowerPlay"
        Me.lblPowerPlay.Size = New System.Drawing.Size(24, 22)
        Me.lblPowerPlay.TabIndex = 20
        Me.lblPowerPlay.Text = "x5"
        Me.lblPowerPlay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblPowerPlay, "This is the current PowerPlay multiplier for the selected date.")
        '
        'chkPowerPlay
        '
        Me.chkPowerPlay.Checked = True
        Me.chkPowerPlay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPowerPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkPowerPlay.Location = New System.Drawing.Point(472, 80)
        Me.chkPowerPlay.Name = "chkPowerPlay"
        Me.chkPowerPlay.Size = New System.Drawing.Size(16, 24)
        Me.chkPowerPlay.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.chkPowerPlay, "The number to the left is the current PowerPlay Multiplier for the current date." & _
                "  Check this box for it to be used in on your calculations.")
        '
        'lblPP
        '
        Me.lblPP.BackColor = System.Drawing.Color.Yellow
        Me.lblPP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPP.Font = New Drawing.Font("Arial Black", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPP.Location = New System.Drawing.Point(453, 96)
        Me.lblPP.Name = "lblPP"
        Me.lblPP.Size = New System.Drawing.Size(32, 16)
        Me.lblPP.TabIndex = 22
        Me.lblPP.Text = "ON"
        Me.lblPP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboFileName
        '
        Me.cboFileName.BackColor = System.Drawing.Color.White
        Me.cboFileName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFileName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFileName.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFileName.Location = New System.Drawing.Point(288, 88)
        Me.cboFileName.Name = "cboFileName"
        Me.cboFileName.Size = New System.Drawing.Size(136, 21)
        Me.cboFileName.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.cboFileName, "This is your list of keeper files.  Pick a different one to check other numbers you" & _
                " have saved.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Font = New Drawing.Font("Microsoft Sans Serif", 9.75!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(102, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 18)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Viewing Numbers from File:  "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPPLabel
        '
        Me.lblPPLabel.AutoSize = True
        Me.lblPPLabel.ForeColor = System.Drawing.Color.Yellow
        Me.lblPPLabel.Location = New System.Drawing.Point(440, 68)
        Me.lblPPLabel.Name = "lblPPLabel"
        Me.lblPPLabel.Size = New System.Drawing.Size(58, 16)
        Me.lblPPLabel.TabIndex = 25
        Me.lblPPLabel.Text = "PowerPlay"
        Me.ToolTip1.ShowAlways = True
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.White
        Me.btnHelp.Location = New System.Drawing.Point(330, 374)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.TabIndex = 26
        Me.btnHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.btnHelp, "Click here for help.")
        '
        'btnCompareWithAll
        '
        Me.btnCompareWithAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCompareWithAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompareWithAll.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompareWithAll.ForeColor = System.Drawing.Color.White
        Me.btnCompareWithAll.Location = New System.Drawing.Point(8, 374)
        Me.btnCompareWithAll.Name = "btnCompareWithAll"
        Me.btnCompareWithAll.Size = New System.Drawing.Size(264, 23)
        Me.btnCompareWithAll.TabIndex = 27
        Me.btnCompareWithAll.Text = "Compare these numbers with all past drawings."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(-3, 344)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(496, 23)
        Me.ProgressBar1.TabIndex = 28
        Me.ProgressBar1.Visible = False
        '
        'btnStopFlashing
        '
        Me.btnStopFlashing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStopFlashing.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStopFlashing.ForeColor = System.Drawing.Color.White
        Me.btnStopFlashing.Location = New System.Drawing.Point(5, 374)
        Me.btnStopFlashing.Name = "btnStopFlashing"
        Me.btnStopFlashing.Size = New System.Drawing.Size(88, 23)
        Me.btnStopFlashing.TabIndex = 29
        Me.btnStopFlashing.Text = "Stop Flashing"
        Me.btnStopFlashing.Visible = False
        '
        'frmMatchingNumbers
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(498, 402)
        Me.Controls.Add(Me.lblPP)
        Me.Controls.Add(Me.lblPowerPlay)
        Me.Controls.Add(Me.lblPPLabel)
        Me.Controls.Add(Me.lblDollar2)
        Me.Controls.Add(Me.lblDollar1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblCheck)
        Me.Controls.Add(Me.lblWin)
        Me.Controls.Add(Me.btnStopFlashing)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cboFileName)
        Me.Controls.Add(Me.chkPowerPlay)
        Me.Controls.Add(Me.cboDateToCheck)
        Me.Controls.Add(Me.rtb3)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCompareWithAll)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMatchingNumbers"
        Me.Opacity = 0
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Compare your picks to past drawn numbers"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
