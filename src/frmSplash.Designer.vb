<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblProgramName As System.Windows.Forms.Label
    Friend WithEvents lblStartupStatus As System.Windows.Forms.Label
    Friend WithEvents FSProgressBar As System.Windows.Forms.ProgressBar
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProgramName = New System.Windows.Forms.Label
        Me.lblStartupStatus = New System.Windows.Forms.Label
        Me.FSProgressBar = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'lblProgramName
        '
        Me.lblProgramName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramName.Location = New System.Drawing.Point(12, 20)
        Me.lblProgramName.Name = "lblProgramName"
        Me.lblProgramName.Size = New System.Drawing.Size(336, 30)
        Me.lblProgramName.TabIndex = 0
        Me.lblProgramName.Text = "The Lottery Picker 2007"
        Me.lblProgramName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStartupStatus
        '
        Me.lblStartupStatus.Location = New System.Drawing.Point(12, 70)
        Me.lblStartupStatus.Name = "lblStartupStatus"
        Me.lblStartupStatus.Size = New System.Drawing.Size(336, 18)
        Me.lblStartupStatus.TabIndex = 1
        Me.lblStartupStatus.Text = "Loading..."
        Me.lblStartupStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FSProgressBar
        '
        Me.FSProgressBar.Location = New System.Drawing.Point(12, 94)
        Me.FSProgressBar.Name = "FSProgressBar"
        Me.FSProgressBar.Size = New System.Drawing.Size(336, 18)
        Me.FSProgressBar.TabIndex = 2
        Me.FSProgressBar.Visible = False
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 130)
        Me.Controls.Add(Me.FSProgressBar)
        Me.Controls.Add(Me.lblStartupStatus)
        Me.Controls.Add(Me.lblProgramName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Lottery Picker 2007"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
