<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegisterReminder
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

    Friend WithEvents LinkLabel1LinkToPay As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelAccountLogin As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEnterSerialNumber As System.Windows.Forms.Button
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_Mail_Order_Link As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegisterReminder))
        Me.LinkLabel1LinkToPay = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabelAccountLogin = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEnterSerialNumber = New System.Windows.Forms.Button
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_Mail_Order_Link = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LinkLabel1LinkToPay
        '
        Me.LinkLabel1LinkToPay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1LinkToPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1LinkToPay.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel1LinkToPay.Location = New System.Drawing.Point(12, 108)
        Me.LinkLabel1LinkToPay.Name = "LinkLabel1LinkToPay"
        Me.LinkLabel1LinkToPay.Size = New System.Drawing.Size(166, 13)
        Me.LinkLabel1LinkToPay.TabIndex = 0
        Me.LinkLabel1LinkToPay.TabStop = True
        Me.LinkLabel1LinkToPay.Text = "http://lotto-store.example/buynow.asp"
        Me.LinkLabel1LinkToPay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(75, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "You must enter the Serial Number to continue using this program."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabelAccountLogin
        '
        Me.LinkLabelAccountLogin.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabelAccountLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabelAccountLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelAccountLogin.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabelAccountLogin.Location = New System.Drawing.Point(136, 96)
        Me.LinkLabelAccountLogin.Name = "LinkLabelAccountLogin"
        Me.LinkLabelAccountLogin.Size = New System.Drawing.Size(172, 12)
        Me.LinkLabelAccountLogin.TabIndex = 3
        Me.LinkLabelAccountLogin.TabStop = True
        Me.LinkLabelAccountLogin.Text = "http://lotto-store.example/MyAccount/"
        Me.LinkLabelAccountLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(35, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(303, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Get the SERIAL NUMBER now using one of the links below."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(354, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(376, 56)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "If you have requested a refund and the request has already been processed, then t" & _
            "he Serial Number is not available to you.  In this case you must repurchase the " & _
            "software.  Use the following like to repurchase:"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(346, 110)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 21)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'btnEnterSerialNumber
        '
        Me.btnEnterSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnterSerialNumber.Location = New System.Drawing.Point(241, 110)
        Me.btnEnterSerialNumber.Name = "btnEnterSerialNumber"
        Me.btnEnterSerialNumber.Size = New System.Drawing.Size(99, 21)
        Me.btnEnterSerialNumber.TabIndex = 7
        Me.btnEnterSerialNumber.Text = "Enter Serial Number"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.Red
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel3.Location = New System.Drawing.Point(21, 7)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(117, 22)
        Me.LinkLabel3.TabIndex = 133
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Pay by PayPal"
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'LinkLabel_Mail_Order_Link
        '
        Me.LinkLabel_Mail_Order_Link.ActiveLinkColor = System.Drawing.Color.Red
        Me.LinkLabel_Mail_Order_Link.AutoSize = True
        Me.LinkLabel_Mail_Order_Link.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel_Mail_Order_Link.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel_Mail_Order_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_Mail_Order_Link.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.LinkLabel_Mail_Order_Link.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel_Mail_Order_Link.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel_Mail_Order_Link.Location = New System.Drawing.Point(185, 7)
        Me.LinkLabel_Mail_Order_Link.Name = "LinkLabel_Mail_Order_Link"
        Me.LinkLabel_Mail_Order_Link.Size = New System.Drawing.Size(94, 22)
        Me.LinkLabel_Mail_Order_Link.TabIndex = 134
        Me.LinkLabel_Mail_Order_Link.TabStop = True
        Me.LinkLabel_Mail_Order_Link.Text = "Pay by Mail"
        Me.LinkLabel_Mail_Order_Link.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinkLabel_Mail_Order_Link.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LinkLabel3)
        Me.Panel1.Controls.Add(Me.LinkLabel_Mail_Order_Link)
        Me.Panel1.Location = New System.Drawing.Point(35, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(303, 31)
        Me.Panel1.TabIndex = 135
        '
        'frmRegisterReminder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(384, 132)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnEnterSerialNumber)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.LinkLabel1LinkToPay)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabelAccountLogin)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegisterReminder"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hello lottery players"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
