Partial Class frmUpdateProgress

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
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOldMessage As System.Windows.Forms.Button
    Friend WithEvents btnCheckUpdatesAgain As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdateProgress))
        Me.RTB = New System.Windows.Forms.RichTextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDownload = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnOldMessage = New System.Windows.Forms.Button
        Me.btnCheckUpdatesAgain = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'RTB
        '
        Me.RTB.Location = New System.Drawing.Point(8, 8)
        Me.RTB.Name = "RTB"
        Me.RTB.Size = New System.Drawing.Size(264, 280)
        Me.RTB.TabIndex = 0
        Me.RTB.Text = ""
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(144, 312)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Exit the Update window.")
        '
        'btnDownload
        '
        Me.btnDownload.Enabled = False
        Me.btnDownload.Location = New System.Drawing.Point(16, 312)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(120, 23)
        Me.btnDownload.TabIndex = 2
        Me.btnDownload.Text = "Download Now!"
        Me.ToolTip1.SetToolTip(Me.btnDownload, "Download new Update NOW!")
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "zip files (*.zip)|*.zip"
        Me.SaveFileDialog1.Title = "Download The Lottery Picker Update"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 288)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(264, 16)
        Me.ProgressBar1.TabIndex = 3
        Me.ProgressBar1.Visible = False
        '
        'btnOldMessage
        '
        Me.btnOldMessage.Location = New System.Drawing.Point(16, 344)
        Me.btnOldMessage.Name = "btnOldMessage"
        Me.btnOldMessage.Size = New System.Drawing.Size(120, 24)
        Me.btnOldMessage.TabIndex = 4
        Me.btnOldMessage.Text = "View old Message"
        Me.ToolTip1.SetToolTip(Me.btnOldMessage, "Check your previous message.")
        '
        'btnCheckUpdatesAgain
        '
        Me.btnCheckUpdatesAgain.Location = New System.Drawing.Point(144, 344)
        Me.btnCheckUpdatesAgain.Name = "btnCheckUpdatesAgain"
        Me.btnCheckUpdatesAgain.Size = New System.Drawing.Size(120, 23)
        Me.btnCheckUpdatesAgain.TabIndex = 5
        Me.btnCheckUpdatesAgain.Text = "Refresh Update info"
        Me.ToolTip1.SetToolTip(Me.btnCheckUpdatesAgain, "Refresh the Update informarion.")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(132, 296)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "New message above in blue.")
        Me.PictureBox1.Visible = False
        '
        'frmUpdateProgress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ClientSize = New System.Drawing.Size(280, 373)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCheckUpdatesAgain)
        Me.Controls.Add(Me.btnOldMessage)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.RTB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmUpdateProgress"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check for Updates"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
