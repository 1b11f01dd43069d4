Partial Class frmLiveDrawingsUpdater
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents RTB As System.Windows.Forms.RichTextBox
    Friend WithEvents lstDatesNeeded As System.Windows.Forms.ListBox
    Friend WithEvents btnInstallNewNumbers As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lstHiddenListBox As System.Windows.Forms.ListBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCheckNumbers As System.Windows.Forms.Button
    Friend WithEvents chkAutoRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownAutoRefresh As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAutoRefresh As System.Windows.Forms.Label
    Friend WithEvents timerAutoRefresh As System.Windows.Forms.Timer
    Friend WithEvents lblTimesRefreshed As System.Windows.Forms.Label
    Friend WithEvents lblTimePassedMessage As System.Windows.Forms.Label
    Friend WithEvents pnlAutoRefreshControls As System.Windows.Forms.Panel
    Friend WithEvents btnAutoRefresh As System.Windows.Forms.Button
    Friend WithEvents btnManualRefresh As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTimeLastRefreshed As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLiveDrawingsUpdater))
        Me.RTB = New System.Windows.Forms.RichTextBox
        Me.lstDatesNeeded = New System.Windows.Forms.ListBox
        Me.btnInstallNewNumbers = New System.Windows.Forms.Button
        Me.btnManualRefresh = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lstHiddenListBox = New System.Windows.Forms.ListBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnCheckNumbers = New System.Windows.Forms.Button
        Me.chkAutoRefresh = New System.Windows.Forms.CheckBox
        Me.NumericUpDownAutoRefresh = New System.Windows.Forms.NumericUpDown
        Me.lblAutoRefresh = New System.Windows.Forms.Label
        Me.timerAutoRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.lblTimePassedMessage = New System.Windows.Forms.Label
        Me.lblTimesRefreshed = New System.Windows.Forms.Label
        Me.pnlAutoRefreshControls = New System.Windows.Forms.Panel
        Me.lblTimeLastRefreshed = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAutoRefresh = New System.Windows.Forms.Button
        CType(Me.NumericUpDownAutoRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAutoRefreshControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'RTB
        '
        Me.RTB.BackColor = System.Drawing.Color.Green
        Me.RTB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTB.Dock = System.Windows.Forms.DockStyle.Top
        Me.RTB.ForeColor = System.Drawing.Color.GhostWhite
        Me.RTB.Location = New System.Drawing.Point(0, 0)
        Me.RTB.Name = "RTB"
        Me.RTB.ReadOnly = True
        Me.RTB.Size = New System.Drawing.Size(456, 128)
        Me.RTB.TabIndex = 0
        Me.RTB.Text = "RichTextBox1"
        '
        'lstDatesNeeded
        '
        Me.lstDatesNeeded.BackColor = System.Drawing.Color.Green
        Me.lstDatesNeeded.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDatesNeeded.ForeColor = System.Drawing.Color.GhostWhite
        Me.lstDatesNeeded.ItemHeight = 14
        Me.lstDatesNeeded.Location = New System.Drawing.Point(4, 136)
        Me.lstDatesNeeded.Name = "lstDatesNeeded"
        Me.lstDatesNeeded.Size = New System.Drawing.Size(288, 102)
        Me.lstDatesNeeded.TabIndex = 1
        '
        'btnInstallNewNumbers
        '
        Me.btnInstallNewNumbers.BackColor = System.Drawing.SystemColors.Control
        Me.btnInstallNewNumbers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInstallNewNumbers.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInstallNewNumbers.ForeColor = System.Drawing.Color.Green
        Me.btnInstallNewNumbers.Location = New System.Drawing.Point(296, 135)
        Me.btnInstallNewNumbers.Name = "btnInstallNewNumbers"
        Me.btnInstallNewNumbers.Size = New System.Drawing.Size(152, 102)
        Me.btnInstallNewNumbers.TabIndex = 2
        Me.btnInstallNewNumbers.Text = "INSTALL"
        '
        'btnManualRefresh
        '
        Me.btnManualRefresh.BackColor = System.Drawing.Color.Red
        Me.btnManualRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnManualRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManualRefresh.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnManualRefresh.Location = New System.Drawing.Point(356, 8)
        Me.btnManualRefresh.Name = "btnManualRefresh"
        Me.btnManualRefresh.Size = New System.Drawing.Size(96, 23)
        Me.btnManualRefresh.TabIndex = 3
        Me.btnManualRefresh.Text = "Manual Refresh"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 120)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(456, 8)
        Me.ProgressBar1.TabIndex = 4
        Me.ProgressBar1.Visible = False
        '
        'lstHiddenListBox
        '
        Me.lstHiddenListBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHiddenListBox.ForeColor = System.Drawing.Color.Black
        Me.lstHiddenListBox.ItemHeight = 14
        Me.lstHiddenListBox.Location = New System.Drawing.Point(240, 184)
        Me.lstHiddenListBox.Name = "lstHiddenListBox"
        Me.lstHiddenListBox.Size = New System.Drawing.Size(208, 116)
        Me.lstHiddenListBox.TabIndex = 5
        Me.lstHiddenListBox.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Green
        Me.btnClose.Location = New System.Drawing.Point(356, 32)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.Visible = False
        '
        'btnCheckNumbers
        '
        Me.btnCheckNumbers.BackColor = System.Drawing.SystemColors.Control
        Me.btnCheckNumbers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCheckNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckNumbers.ForeColor = System.Drawing.Color.Black
        Me.btnCheckNumbers.Location = New System.Drawing.Point(280, 96)
        Me.btnCheckNumbers.Name = "btnCheckNumbers"
        Me.btnCheckNumbers.Size = New System.Drawing.Size(160, 23)
        Me.btnCheckNumbers.TabIndex = 7
        Me.btnCheckNumbers.Text = "Check my numbers NOW!"
        Me.btnCheckNumbers.Visible = False
        '
        'chkAutoRefresh
        '
        Me.chkAutoRefresh.ForeColor = System.Drawing.Color.Lime
        Me.chkAutoRefresh.Location = New System.Drawing.Point(8, -1)
        Me.chkAutoRefresh.Name = "chkAutoRefresh"
        Me.chkAutoRefresh.Size = New System.Drawing.Size(120, 24)
        Me.chkAutoRefresh.TabIndex = 8
        Me.chkAutoRefresh.Text = "Auto Refresh every"
        '
        'NumericUpDownAutoRefresh
        '
        Me.NumericUpDownAutoRefresh.Location = New System.Drawing.Point(120, 0)
        Me.NumericUpDownAutoRefresh.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDownAutoRefresh.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAutoRefresh.Name = "NumericUpDownAutoRefresh"
        Me.NumericUpDownAutoRefresh.Size = New System.Drawing.Size(32, 20)
        Me.NumericUpDownAutoRefresh.TabIndex = 9
        Me.NumericUpDownAutoRefresh.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAutoRefresh
        '
        Me.lblAutoRefresh.AutoSize = True
        Me.lblAutoRefresh.ForeColor = System.Drawing.Color.Lime
        Me.lblAutoRefresh.Location = New System.Drawing.Point(152, 4)
        Me.lblAutoRefresh.Name = "lblAutoRefresh"
        Me.lblAutoRefresh.Size = New System.Drawing.Size(47, 16)
        Me.lblAutoRefresh.TabIndex = 10
        Me.lblAutoRefresh.Text = "minutes."
        '
        'timerAutoRefresh
        '
        Me.timerAutoRefresh.Interval = 60000
        '
        'lblTimePassedMessage
        '
        Me.lblTimePassedMessage.AutoSize = True
        Me.lblTimePassedMessage.ForeColor = System.Drawing.Color.Lime
        Me.lblTimePassedMessage.Location = New System.Drawing.Point(200, 4)
        Me.lblTimePassedMessage.Name = "lblTimePassedMessage"
        Me.lblTimePassedMessage.Size = New System.Drawing.Size(93, 16)
        Me.lblTimePassedMessage.TabIndex = 11
        Me.lblTimePassedMessage.Text = "Times Refreshed:"
        '
        'lblTimesRefreshed
        '
        Me.lblTimesRefreshed.AutoSize = True
        Me.lblTimesRefreshed.ForeColor = System.Drawing.Color.Snow
        Me.lblTimesRefreshed.Location = New System.Drawing.Point(288, 4)
        Me.lblTimesRefreshed.Name = "lblTimesRefreshed"
        Me.lblTimesRefreshed.Size = New System.Drawing.Size(17, 16)
        Me.lblTimesRefreshed.TabIndex = 12
        Me.lblTimesRefreshed.Text = "15"
        '
        'pnlAutoRefreshControls
        '
        Me.pnlAutoRefreshControls.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAutoRefreshControls.Controls.Add(Me.lblTimeLastRefreshed)
        Me.pnlAutoRefreshControls.Controls.Add(Me.Label1)
        Me.pnlAutoRefreshControls.Controls.Add(Me.lblTimesRefreshed)
        Me.pnlAutoRefreshControls.Controls.Add(Me.NumericUpDownAutoRefresh)
        Me.pnlAutoRefreshControls.Controls.Add(Me.lblTimePassedMessage)
        Me.pnlAutoRefreshControls.Controls.Add(Me.lblAutoRefresh)
        Me.pnlAutoRefreshControls.Controls.Add(Me.chkAutoRefresh)
        Me.pnlAutoRefreshControls.Location = New System.Drawing.Point(0, 104)
        Me.pnlAutoRefreshControls.Name = "pnlAutoRefreshControls"
        Me.pnlAutoRefreshControls.Size = New System.Drawing.Size(456, 24)
        Me.pnlAutoRefreshControls.TabIndex = 13
        Me.pnlAutoRefreshControls.Visible = False
        '
        'lblTimeLastRefreshed
        '
        Me.lblTimeLastRefreshed.AutoSize = True
        Me.lblTimeLastRefreshed.ForeColor = System.Drawing.Color.Snow
        Me.lblTimeLastRefreshed.Location = New System.Drawing.Point(392, 4)
        Me.lblTimeLastRefreshed.Name = "lblTimeLastRefreshed"
        Me.lblTimeLastRefreshed.Size = New System.Drawing.Size(48, 16)
        Me.lblTimeLastRefreshed.TabIndex = 14
        Me.lblTimeLastRefreshed.Text = "12:22:05"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Lime
        Me.Label1.Location = New System.Drawing.Point(319, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Last Refresh:"
        '
        'btnAutoRefresh
        '
        Me.btnAutoRefresh.BackColor = System.Drawing.Color.Red
        Me.btnAutoRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutoRefresh.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnAutoRefresh.Location = New System.Drawing.Point(356, 56)
        Me.btnAutoRefresh.Name = "btnAutoRefresh"
        Me.btnAutoRefresh.Size = New System.Drawing.Size(96, 40)
        Me.btnAutoRefresh.TabIndex = 14
        Me.btnAutoRefresh.Text = "Start Auto Refresh"
        '
        'frmLiveDrawingsUpdater
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Green
        Me.ClientSize = New System.Drawing.Size(456, 243)
        Me.Controls.Add(Me.btnAutoRefresh)
        Me.Controls.Add(Me.pnlAutoRefreshControls)
        Me.Controls.Add(Me.lstHiddenListBox)
        Me.Controls.Add(Me.btnCheckNumbers)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnInstallNewNumbers)
        Me.Controls.Add(Me.btnManualRefresh)
        Me.Controls.Add(Me.lstDatesNeeded)
        Me.Controls.Add(Me.RTB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLiveDrawingsUpdater"
        Me.Opacity = 0
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Automatically Add Drawings"
        CType(Me.NumericUpDownAutoRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAutoRefreshControls.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
