Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_Mail_Order_Link As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegister))
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnHelp = New System.Windows.Forms.Button
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.LinkLabel_Mail_Order_Link = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtCode
        '
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProvider1.SetIconAlignment(Me.txtCode, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.txtCode, -10)
        Me.txtCode.Location = New System.Drawing.Point(16, 248)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(392, 20)
        Me.txtCode.TabIndex = 4
        Me.txtCode.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtCode, "Enter the Registration Code you received.")
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(256, 280)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 24)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.Button1, "Click this to finish Registering this program.")
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(16, 280)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(152, 24)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Register Later"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Click this to Register Later and close this window.")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(432, 244)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 40)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "You can also send payment by mail. To order by mail, click the link below."
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(773, 187)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(151, 52)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "MMMMMMMMMMMMMMMM"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "To Register this program, Click this link to log on to PayPal to pay the require" & _
                "d fee.")
        Me.LinkLabel1.Visible = False
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Transparent
        '
        'txtFirstName
        '
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProvider1.SetIconAlignment(Me.txtFirstName, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.txtFirstName, -10)
        Me.txtFirstName.Location = New System.Drawing.Point(16, 208)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(80, 20)
        Me.txtFirstName.TabIndex = 1
        Me.txtFirstName.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtFirstName, "Enter your First Name.")
        '
        'txtLastName
        '
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProvider1.SetIconAlignment(Me.txtLastName, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.txtLastName, -10)
        Me.txtLastName.Location = New System.Drawing.Point(120, 208)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(120, 20)
        Me.txtLastName.TabIndex = 2
        Me.txtLastName.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtLastName, "Enter your Last Name.")
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErrorProvider1.SetIconAlignment(Me.txtEmail, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.txtEmail, -10)
        Me.txtEmail.Location = New System.Drawing.Point(248, 208)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(160, 20)
        Me.txtEmail.TabIndex = 3
        Me.txtEmail.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtEmail, "Enter your eMail address.  This address will be used to receive your registratio" & _
                "n number.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(16, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "First Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(120, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Last Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(256, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "eMail Address"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(16, 232)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Registration Code"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(136, 104)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Location = New System.Drawing.Point(176, 280)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(72, 24)
        Me.btnHelp.TabIndex = 16
        Me.btnHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.btnHelp, "Click here for help.")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.Red
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.Location = New System.Drawing.Point(118, 231)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(165, 16)
        Me.LinkLabel2.TabIndex = 126
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "http://numbershop.example/MyAccount/"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(455, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(430, 90)
        Me.Label9.TabIndex = 127
        Me.Label9.Text = "The SERIAL NUMBER can be found by using the link below to login to your account " & _
            "at:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(577, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(149, 19)
        Me.Label12.TabIndex = 130
        Me.Label12.Text = "Trial Users Read here:"
        '
        'LinkLabel_Mail_Order_Link
        '
        Me.LinkLabel_Mail_Order_Link.ActiveLinkColor = System.Drawing.Color.Red
        Me.LinkLabel_Mail_Order_Link.AutoSize = True
        Me.LinkLabel_Mail_Order_Link.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel_Mail_Order_Link.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel_Mail_Order_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_Mail_Order_Link.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.LinkLabel_Mail_Order_Link.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel_Mail_Order_Link.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel_Mail_Order_Link.Location = New System.Drawing.Point(306, 112)
        Me.LinkLabel_Mail_Order_Link.Name = "LinkLabel_Mail_Order_Link"
        Me.LinkLabel_Mail_Order_Link.Size = New System.Drawing.Size(71, 17)
        Me.LinkLabel_Mail_Order_Link.TabIndex = 131
        Me.LinkLabel_Mail_Order_Link.TabStop = True
        Me.LinkLabel_Mail_Order_Link.Text = "Pay by Mail"
        Me.LinkLabel_Mail_Order_Link.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.Red
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel3.Location = New System.Drawing.Point(174, 112)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(88, 17)
        Me.LinkLabel3.TabIndex = 132
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Pay by PayPal"
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(20, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(379, 27)
        Me.Label2.TabIndex = 133
        Me.Label2.Text = "Enter all information below correctly.  For best results, COPY && PASTE the Serial" & _
            " Number as it is case sensitive."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(63, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(293, 16)
        Me.Label3.TabIndex = 134
        Me.Label3.Text = "Thank you for supporting future upgrades to this program."
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(642, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(187, 43)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "To receive the Serial Number IMMEDIATELY, Pay by using one of the Payment Methods" & _
            " below."
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(644, 175)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(187, 76)
        Me.Label14.TabIndex = 138
        Me.Label14.Text = "PayPal is the #1 secure online payment site with over 100 MILLION members worldwi" & _
            "de. You DO NOT need to be a PayPal member to send money and there is no fee to s" & _
            "end money."
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(628, 235)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(187, 61)
        Me.Label15.TabIndex = 139
        Me.Label15.Text = "PayPal is preferred and is by far the fastest way to register this program.  Order" & _
            "s processed through PayPal are IMMEDIATE because everything is automated."
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Location = New System.Drawing.Point(165, 8)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(242, 104)
        Me.TextBox1.TabIndex = 140
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "TextBox1"
        '
        'frmRegister
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(428, 309)
        Me.Controls.Add(Me.LinkLabel_Mail_Order_Link)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmRegister"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
