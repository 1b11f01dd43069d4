Partial Class frmNewKeeperFile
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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNewKeeperFile As System.Windows.Forms.TextBox
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents btnSaveKeeper As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtNewKeeperFile = New System.Windows.Forms.TextBox
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.btnSaveKeeper = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnHelp = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtNewKeeperFile
        '
        Me.txtNewKeeperFile.Location = New System.Drawing.Point(112, 56)
        Me.txtNewKeeperFile.Name = "txtNewKeeperFile"
        Me.txtNewKeeperFile.Size = New System.Drawing.Size(136, 20)
        Me.txtNewKeeperFile.TabIndex = 0
        Me.txtNewKeeperFile.Text = ""
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(8, 8)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(336, 40)
        Me.lblInstructions.TabIndex = 1
        Me.lblInstructions.Text = "lblInstructions"
        Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSaveKeeper
        '
        Me.btnSaveKeeper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveKeeper.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveKeeper.Location = New System.Drawing.Point(256, 56)
        Me.btnSaveKeeper.Name = "btnSaveKeeper"
        Me.btnSaveKeeper.TabIndex = 2
        Me.btnSaveKeeper.Text = "Save"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "File Name:"
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Location = New System.Drawing.Point(256, 83)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.TabIndex = 4
        Me.btnHelp.Text = "Help"
        '
        'frmNewKeeperFile
        '
        Me.AcceptButton = Me.btnSaveKeeper
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(352, 109)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSaveKeeper)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.txtNewKeeperFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmNewKeeperFile"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add New Keeper File"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
