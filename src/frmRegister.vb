Imports System.ComponentModel
''' <summary>
''' Registration window that gates the rest of the program. Save validates four fields in a fixed
''' order and, only when all pass, unlocks the program through shared flags and the main form's
''' controls, persists the entries, and closes. Every other path back to the main window also goes
''' through closing this form.
''' </summary>
Public Class frmRegister

    ''' <summary>
    ''' The caller passes its main form, which is stored before InitializeComponent runs. The added
    ''' link covers characters 0 to 16 of LinkLabel1's text and carries the payment address as
    ''' LinkData; LinkLabel1_LinkClicked reads that LinkData back rather than the label text.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        MyBase.New()
        FormMain = PassedFormName
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        LinkLabel1.Links.Add(0, 16, "https://www.paypal.com/xclick/business=sales%40numbershop.example&item_name=Lottery+Picker+Registration&item_number=121131&amount=29.95&no_note=1&currency_code=USD&lc=US")
    End Sub

    ''' <summary>
    ''' Main form reference from the constructor. It is used to hide the trial reminders and stop
    ''' its timer after a successful save, and to make the main form visible again whenever this
    ''' window closes.
    ''' </summary>
    Private FormMain As frmMain

    ''' <summary>
    ''' Delays are in milliseconds. ShowAlways lets the tips appear even while this window is not
    ''' the active one. Called once from Form2_Load after the designer has attached the tip texts.
    ''' </summary>
    Public Function SetToolTips()
        ToolTip1.InitialDelay = 100
        ToolTip1.ReshowDelay = 100
        ToolTip1.AutoPopDelay = 1005000
        ToolTip1.ShowAlways = True
    End Function

    ''' <summary>
    ''' Setting an empty error string removes the blinking icon. All four boxes are cleared
    ''' together, so clearing one field's marker always clears every other field's marker as well.
    ''' </summary>
    Public Function TurnOffErrorProvider1()

        ErrorProvider1.SetError(txtFirstName, "")
        ErrorProvider1.SetError(txtLastName, "")
        ErrorProvider1.SetError(txtEmail, "")
        ErrorProvider1.SetError(txtCode, "")

    End Function

    ''' <summary>
    ''' Runs after InitializeComponent and overrides the designer's positions, sizes and texts. The
    ''' result is that the info box sits beside the picture and both payment links sit in a row
    ''' beneath it. LinkLabel2 is hidden here, so the account link is not offered in this layout.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LinkLabel3.Location = New Point(174, 112)
        LinkLabel_Mail_Order_Link.Location = New Point(306, 112)
        Label12.Text = "Trial Users Read here:"
        TextBox1.Size = New Size(242, 104)
        TextBox1.Location = New Point(165, 8)
        TextBox1.Text = "To receive the Serial Number IMMEDIATELY via eMail, Pay by using PayPal link below." & vbNewLine & vbNewLine & "PayPal is the #1 secure online payment site with over 100 MILLION members worldwide. You DO NOT need to be a PayPal member to send money and there is no fee to send money." & vbNewLine & vbNewLine & "PayPal is preferred and is by far the fastest way to register this program and receive the serial number.  Orders processed through PayPal are IMMEDIATE because everything is automated." & vbNewLine & vbNewLine & "MAIL ORDERS:" & vbNewLine & "You can also send payment by mail.  The Serial Number will be eMailed to you once your payment is received and cleared.  To order by mail, click the MAIL link below." & vbNewLine

        LinkLabel_Mail_Order_Link.Visible = True
        LinkLabel3.Visible = True
        TextBox1.Visible = True
        Label12.Visible = True
        Label9.Visible = True
        LinkLabel2.Visible = False

        txtFirstName.Focus()
        SetToolTips()

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: serial number, first name, last name, e-mail. The first failure
    ''' shows a message, marks its box, selects the box's text and exits, so at most one field is
    ''' flagged per click. Nothing is changed or saved until every check has passed. The serial
    ''' comparison trims and upper-cases both sides, so " abc-123 " matches "ABC-123".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim Mesg As String = ""
        Dim FName As String = Trim(txtFirstName.Text)
        Dim LName As String = Trim(txtLastName.Text)
        Dim eMail As String = Trim(txtEmail.Text)
        Dim PurchasedSerialNumber As String = Trim(txtCode.Text)

        'Check the Purchased Serial Number first.
        If UCase(PurchasedSerialNumber) <> UCase(RegisteredSerialNumber) Then
            ' This tests the untrimmed box text. Input made only of spaces is therefore not
            ' treated as empty and gets the mismatch message instead.
            If txtCode.Text = "" Then
                Mesg = "Serial Number Missing!" & vbNewLine & vbNewLine & "Please enter your Serial Number to Register The Lottery Picker 2007." & vbNewLine & vbNewLine & "If you don't have a Serial Number, use one of the links on this window to get yours today."
                ' Style 48 shows the exclamation icon. The same text is also attached to the box's
                ' error icon, so it stays readable after the message box is dismissed.
                MsgBox(Mesg, 48, "Invalid Registration")
                ErrorProvider1.SetError(txtCode, Mesg)
            Else
                Mesg = "There is a problem with the Serial Number you entered.  Please try again..." & vbNewLine & vbNewLine & "NOTE:, the Serial Number is case sensitive..." & vbNewLine & vbNewLine & "If you don't have a Serial Number, use one of the links on this window to get yours today."
                MsgBox(Mesg, 48, "Invalid Registration")
                ErrorProvider1.SetError(txtCode, Mesg)
            End If
            ' Selecting the whole entry means the next keystroke or paste replaces it instead of
            ' appending to it.
            Call txtCode.Focus()
            txtCode.SelectionStart = 0
            txtCode.SelectionLength = Len(txtCode.Text)
            Exit Sub
        End If

        'Then check the First name
        If NameIsValid(FName) = False Then
            Mesg = "Please enter First Name correctly."
            Call MsgBox(Mesg, 48, "Invalid First Name")
            txtFirstName.Focus()
            txtFirstName.SelectionStart = 0
            txtFirstName.SelectionLength = Len(txtFirstName.Text)
            ErrorProvider1.SetError(txtFirstName, Mesg)
            Exit Sub
        End If

        ' Writing the name back to the box raises TextChanged, whose handler clears the error
        ' markers as well.
        CapitalizeFirstLetterInString(FName)
        txtFirstName.Text = FName
        Call TurnOffErrorProvider1()


        'Then check the Last name
        If NameIsValid(LName) = False Then
            Mesg = "Please enter Last Name correctly."
            Call MsgBox(Mesg, 48, "Invalid Last Name")
            txtLastName.Focus()
            txtLastName.SelectionStart = 0
            txtLastName.SelectionLength = Len(txtLastName.Text)
            ErrorProvider1.SetError(txtLastName, Mesg)
            Exit Sub
        End If

        CapitalizeFirstLetterInString(LName)
        txtLastName.Text = LName
        Call TurnOffErrorProvider1()


        'Then check the eMail Address
        If eMailIsValid(eMail) = False Then
            Mesg = "Please enter a valid eMail Address."
            Call MsgBox(Mesg, 48, "Invalid eMail")
            txtEmail.Focus()
            txtEmail.SelectionStart = 0
            txtEmail.SelectionLength = Len(txtEmail.Text)
            ErrorProvider1.SetError(txtEmail, Mesg)
            Exit Sub
        Else
            ' Puts the trimmed address back in the box so the text shown matches what gets saved.
            txtEmail.Text = eMail
            Call TurnOffErrorProvider1()
        End If

        ' The unlock happens only after all four checks have passed. The shared flags are cleared
        ' and the main form's trial link and reminder label are hidden.
        ProgramDisabled = False
        TrialPeriodRunning = False
        FormMain.LinkLabel3.Visible = False
        FormMain.MenuHelpRegister.Visible = True
        FormMain.lblRemindToRegister.Visible = False
        ' SaveSetting writes under the current user's VB program-settings registry area, grouped
        ' by application and section. Any code reading these values back must use exactly the same
        ' application, section and key strings, including the spelling "Registeration Date".
        SaveSetting("The Lottery Picker", "Program Settings", "Serial Number", PurchasedSerialNumber)
        SaveSetting("The Lottery Picker", "User Settings", "First Name", FName)
        SaveSetting("The Lottery Picker", "User Settings", "Last Name", LName)
        SaveSetting("The Lottery Picker", "User Settings", "eMail Address", eMail)
        ' Today() is converted to text with the current culture's date format when it is stored.
        SaveSetting("The Lottery Picker", "Program Settings", "Registeration Date", Today())
        ' Stops the main form's timer as part of the registered state.
        FormMain.Timer1.Enabled = False

        Call MsgBox("Congratulations, Your product is now registered.", 64, "Registration Complete!")
        Call TurnOffErrorProvider1()
        ' The main form is shown before Close. frmRegister_Closed would also show it, so the
        ' window reappears either way.
        FormMain.Visible = True
        FormMain.Refresh()
        Me.Close()


    End Sub


    ''' <summary>
    ''' The target comes from the LinkData attached in the constructor. The window is minimized,
    ''' which keeps this TopMost form from covering the browser that opens next.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim target As String = e.Link.LinkData
        Me.WindowState = FormWindowState.Minimized
        Call TurnOffErrorProvider1()
        Try
            ' Only data starting with "https" is handed to the shell; anything else is just
            ' displayed. Because And evaluates both sides, a Nothing target throws from StartsWith
            ' and is reported by the Catch.
            If "" <> target And target.StartsWith("https") Then
                System.Diagnostics.Process.Start("IExplore.exe", target)
                Me.WindowState = FormWindowState.Minimized
            Else
                MessageBox.Show("Item clicked: " & target)
            End If
        Catch ex As Exception
            ' Any failure to start the browser ends up here, with the exception text included in
            ' the message.
            MsgBox("Can't load Web page" & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Please check your firewall settings and allow this program permission to access the internet")
        End Try
    End Sub

    Private Sub LinkLabel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.MouseEnter

        ' The relative file name is resolved against the process's current directory. The enter
        ' and leave handlers swap the link image to give a hover effect.
        Dim img As Image = Image.FromFile("PayRed.bmp")
        LinkLabel1.Image = img

    End Sub

    Private Sub LinkLabel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.MouseLeave

        Dim img As Image = Image.FromFile("Lottery PayPal Logo.bmp")
        LinkLabel1.Image = img

    End Sub

    Private Sub frmRegister_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub


    ''' <summary>
    ''' Runs however the window closes (Save, Register Later, or the title-bar button) and always
    ''' makes the main form visible again.
    ''' </summary>
    Private Sub frmRegister_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        FormMain.Visible = True
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' Starts Internet Explorer with the registration help page found under ProgramPath.
            System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Registration.htm")
        Catch ex As Exception
            MsgBox("Error opening help files..." & vbNewLine & vbNewLine & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings, Restart this program, and try again." & vbNewLine & "ERROR NUMBER = HVDTUWEFD857BF734", 48, "The Lottery Picker 2007Unable to open web browser")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Dim msg As Integer

        ' Style 4 + 32 + 4096 gives Yes and No buttons, a question icon and system-modal
        ' behaviour. The result is compared with vbYes.
        msg = MsgBox("Your Registration was not completed successfully." & vbNewLine & vbNewLine & "Would you like to try again?", 4 + 32 + 4096, "The Lottery Picker 2007")
        ' Choosing Yes leaves the window open with the cursor in the first field so entry can
        ' start again.
        If msg = vbYes Then
            txtFirstName.Focus()
            Exit Sub
        Else
            ' Close raises Closed, which already shows the main form. The next line repeats that
            ' step.
            Me.Close()
            FormMain.Visible = True
        End If

    End Sub

    '******** BEGIN TEXTBOX TURN OFF ERROR PROVIDER SECTION ********
    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        ' Typing or clicking in any of the four entry boxes clears every error marker, so a stale
        ' icon never outlives the user's next action.
        Call TurnOffErrorProvider1()
    End Sub

    Private Sub txtCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.Click
        Call TurnOffErrorProvider1()
    End Sub

    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged
        Call TurnOffErrorProvider1()

    End Sub

    Private Sub txtFirstName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.Click
        Call TurnOffErrorProvider1()
    End Sub

    Private Sub txtLastName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged
        Call TurnOffErrorProvider1()
    End Sub

    Private Sub txtLastName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.Click
        Call TurnOffErrorProvider1()
    End Sub

    Private Sub txtEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged
        Call TurnOffErrorProvider1()
    End Sub

    Private Sub txtEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.Click
        Call TurnOffErrorProvider1()
    End Sub


    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        ' Minimizing first keeps this TopMost window from hiding the browser page.
        Me.WindowState = FormWindowState.Minimized
        Try
            System.Diagnostics.Process.Start("IExplore.exe", "http://numbershop.example/MyAccount/index.asp?sj43f=si9c43")
        Catch ex As Exception
            MsgBox("Error opening web browser..." & vbNewLine & vbNewLine & "This program uses your web browser to connect you to your account thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings, Restart this program, and try again." & vbNewLine & "ERROR NUMBER = 654DFGD", 48, "The Lottery Picker 2007Unable to open web browser")
        End Try

    End Sub

    Private Sub LinkLabel_Mail_Order_Link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Mail_Order_Link.LinkClicked

        Me.WindowState = FormWindowState.Minimized
        Try
            ' Opens the mail-order page in Internet Explorer. The handler follows the same
            ' minimize-then-launch pattern as the account link.
            System.Diagnostics.Process.Start("IExplore.exe", "http://numbershop.example/MailOrders/index.asp?sj43f=si9c44")
        Catch ex As Exception
            MsgBox("Error opening web browser..." & vbNewLine & vbNewLine & "This program uses your web browser to connect you to the registration page and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings, Restart this program, and try again." & vbNewLine & "ERROR NUMBER = L2287V", 48, "The Lottery Picker 2007Unable to open web browser")
        End Try

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        Me.WindowState = FormWindowState.Minimized
        Try
            ' Opens the online purchase page. A failure is reported with its own error code so it
            ' can be told apart from the other links' failures.
            System.Diagnostics.Process.Start("IExplore.exe", "http://numbershop.example/buynow.asp?sj43f=si9c44")
        Catch ex As Exception
            MsgBox("Error opening web browser..." & vbNewLine & vbNewLine & "This program uses your web browser to connect you to the registration page and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings, Restart this program, and try again." & vbNewLine & "ERROR NUMBER = 5D4GRBD", 48, "The Lottery Picker 2007Unable to open web browser")
        End Try
    End Sub

    Private Sub LinkLabel3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel3.MouseEnter
        ' The hover colour is red. The leave handler restores blue, which matches the LinkColor
        ' the designer assigns.
        LinkLabel3.LinkColor = Color.Red
    End Sub

    Private Sub LinkLabel3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel3.MouseLeave
        LinkLabel3.LinkColor = Color.Blue
    End Sub

    Private Sub LinkLabel_Mail_Order_Link_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel_Mail_Order_Link.MouseEnter
        ' The same red/blue hover pairing is used on the mail-order link.
        Me.LinkLabel_Mail_Order_Link.LinkColor = Color.Red
    End Sub

    Private Sub LinkLabel_Mail_Order_Link_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel_Mail_Order_Link.MouseLeave
        Me.LinkLabel_Mail_Order_Link.LinkColor = Color.Blue
    End Sub

    Private Sub LinkLabel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel2.MouseEnter
        ' LinkLabel2 gets the same hover colours, although Form2_Load keeps it hidden.
        LinkLabel2.LinkColor = Color.Red
    End Sub

    Private Sub LinkLabel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel2.MouseLeave
        LinkLabel2.LinkColor = Color.Blue
    End Sub

End Class
