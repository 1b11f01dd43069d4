Partial Class frmLinkToUpdate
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LinkLabel1LinkToPay As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRemindToRegisterMessage As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLinkToUpdate))
        Me.LinkLabel1LinkToPay = New System.Windows.Forms.LinkLabel()
        Me.lblRemindToRegisterMessage = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LinkLabel1LinkToPay
        '
        Me.LinkLabel1LinkToPay.AutoSize = True
        Me.LinkLabel1LinkToPay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1LinkToPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1LinkToPay.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel1LinkToPay.Location = New System.Drawing.Point(112, 104)
        Me.LinkLabel1LinkToPay.Name = "LinkLabel1LinkToPay"
        Me.LinkLabel1LinkToPay.Size = New System.Drawing.Size(153, 28)
        Me.LinkLabel1LinkToPay.TabIndex = 0
        Me.LinkLabel1LinkToPay.TabStop = True
        Me.LinkLabel1LinkToPay.Text = "Upgrade Now!"
        Me.LinkLabel1LinkToPay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRemindToRegisterMessage
        '
        Me.lblRemindToRegisterMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRemindToRegisterMessage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemindToRegisterMessage.ForeColor = System.Drawing.Color.Black
        Me.lblRemindToRegisterMessage.Location = New System.Drawing.Point(0, 0)
        Me.lblRemindToRegisterMessage.Name = "lblRemindToRegisterMessage"
        Me.lblRemindToRegisterMessage.Size = New System.Drawing.Size(384, 142)
        Me.lblRemindToRegisterMessage.TabIndex = 1
        Me.lblRemindToRegisterMessage.Text = "This version of The Lottery Picker 2007 does not offer FREE upgrades.  To upgrade" & _
            " your program please click the link below."
        Me.lblRemindToRegisterMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(272, 104)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Upgrade Later"
        '
        'frmLinkToUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(384, 142)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LinkLabel1LinkToPay)
        Me.Controls.Add(Me.lblRemindToRegisterMessage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLinkToUpdate"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please Register The Lottery Picker 2007"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
