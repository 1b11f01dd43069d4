Public Class frmRegisterReminder
    ''' <summary>
    ''' Main form reference supplied by the constructor. Only btnEnterSerialNumber_Click uses it, so
    ''' a Nothing value causes a failure only when that button is pressed.
    ''' </summary>
    Dim FormMain As frmMain

    ''' <summary>
    ''' Stores the caller's main form before the controls are built, so the reference is already set
    ''' when the Load handler runs.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        FormMain = PassedFormName
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Re-applies sizes and positions already set in InitializeComponent. It then hides the account
    ''' link, the direct pay link and Label3, leaving Label2, the panel's two payment links and the
    ''' two buttons. Me.Size is the outer size, so 392x166 includes the border and title bar around
    ''' the designer's 384x132 client area. The title set at the end replaces the designer's text.
    ''' </summary>
    Private Sub frmRegisterReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Size = New Size(392, 166)
        Label2.Size = New Size(303, 13)
        Label2.Location = New Point(35, 45)
        Panel1.Size = New Size(303, 31)
        Panel1.Location = New Point(35, 58)
        LinkLabel3.Location = New Point(21, 7)
        LinkLabel_Mail_Order_Link.Location = New Point(185, 7)
        Label2.Text = "Get the SERIAL NUMBER now using one of the links below."
        Panel1.Visible = True
        Label2.Visible = True
        LinkLabelAccountLogin.Visible = False
        LinkLabel1LinkToPay.Visible = False
        Label3.Visible = False
        Me.Text = "Please Register The Lottery Picker 2007"
    End Sub

    ''' <summary>
    ''' The Load handler hides this link, so this handler runs only if the link is made visible
    ''' somewhere else.
    ''' </summary>
    Private Sub LinkLabel1LinkToPay_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1LinkToPay.LinkClicked
        ' The form is TopMost, so it is minimized first to keep it from covering the browser
        ' window. It stays minimized even when the launch fails.
        Me.WindowState = FormWindowState.Minimized
        Try
            ' Process.Start throws if IExplore.exe cannot be found or started. The catch turns any
            ' such exception into a message box and goes no further. The query value here differs
            ' from the one LinkLabel3 sends to the same page.
            System.Diagnostics.Process.Start("IExplore.exe", "http://lotto-store.example/buynow.asp?sj43f=si9c43")
        Catch ex As Exception
            MsgBox("Error opening web browser..." & vbNewLine & vbNewLine & "This link uses your web browser to connect you to Payment Page and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings and try again." & vbNewLine & "ERROR NUMBER = R939295NOS", MsgBoxStyle.Exclamation, "The Lottery Picker 2007Unable to open web browser")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' When MainFormClosing is True, the main form's Closing handler that opened this dialog
        ' ends the whole application once it closes (under Mono an Application.Exit made here,
        ' inside the dialog, would leave the main message loop running), and the Dispose below
        ' is skipped.
        If MainFormClosing = True Then
            Me.Close()
            Exit Sub
        End If
        ' Disposes the form directly, so this instance cannot be shown again afterwards.
        Me.Dispose()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Like the pay link, this link is hidden by the Load handler. It follows the same steps:
    ''' minimize, start the browser, report a failure in a message box.
    ''' </summary>
    Private Sub LinkLabelAccountLogin_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelAccountLogin.LinkClicked
        Me.WindowState = FormWindowState.Minimized
        Try
            System.Diagnostics.Process.Start("IExplore.exe", "http://lotto-store.example/MyAccount/index.asp?sj43f=si9c44")
        Catch ex As Exception
            MsgBox("Error opening web browser..." & vbNewLine & vbNewLine & "This link uses your web browser to connect you to your account login to receive your Serial Number and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings and try again." & vbNewLine & "ERROR NUMBER = R9409JF34LA9", MsgBoxStyle.Exclamation, "The Lottery Picker 2007Unable to open web browser")
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing FormMain throws a NullReferenceException on the first line here.
    ''' </summary>
    Private Sub btnEnterSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterSerialNumber.Click
        ' The main form is made visible before LoadFormRegister is called on it, and this dialog
        ' closes only after that call returns.
        FormMain.Visible = True
        FormMain.LoadFormRegister()
        Me.Close()
    End Sub
#Region "HIDE LINKS"
    ''' <summary>
    ''' MouseEnter sets red and MouseLeave restores blue. These match the ActiveLinkColor and
    ''' LinkColor that the designer gives the panel links.
    ''' </summary>
    Private Sub LinkLabel3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel3.MouseEnter
        LinkLabel3.LinkColor = Color.Red
    End Sub
    Private Sub LinkLabel3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel3.MouseLeave
        LinkLabel3.LinkColor = Color.Blue
    End Sub
    Private Sub LinkLabel_Mail_Order_Link_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel_Mail_Order_Link.MouseEnter
        LinkLabel_Mail_Order_Link.LinkColor = Color.Red
    End Sub
    Private Sub LinkLabel_Mail_Order_Link_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel_Mail_Order_Link.MouseLeave
        LinkLabel_Mail_Order_Link.LinkColor = Color.Blue
    End Sub
    Private Sub LinkLabelAccountLogin_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabelAccountLogin.MouseEnter
        LinkLabelAccountLogin.LinkColor = Color.Red
    End Sub
    Private Sub LinkLabelAccountLogin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabelAccountLogin.MouseLeave
        LinkLabelAccountLogin.LinkColor = Color.Blue
    End Sub
    Private Sub LinkLabel1LinkToPay_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1LinkToPay.MouseEnter
        LinkLabel1LinkToPay.LinkColor = Color.Red
    End Sub
    Private Sub LinkLabel1LinkToPay_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1LinkToPay.MouseLeave
        LinkLabel1LinkToPay.LinkColor = Color.Blue
    End Sub

#End Region

    ''' <summary>
    ''' "Pay by PayPal" link in the panel, one of the two links the Load handler leaves visible. It
    ''' minimizes the form, then opens the buy page in Internet Explorer.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Me.WindowState = FormWindowState.Minimized
        Try
            System.Diagnostics.Process.Start("IExplore.exe", "http://lotto-store.example/buynow.asp?sj43f=si9c44")
        Catch ex As Exception
            ' The text asks for a program restart, unlike the pay and account handlers, but the
            ' handler itself does nothing beyond showing the message.
            MsgBox("Error opening web browser..." & vbNewLine & vbNewLine & "This program uses your web browser to connect you to the registration page and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings, Restart this program, and try again." & vbNewLine & "ERROR NUMBER = 5D4GRBD", MsgBoxStyle.Exclamation, "The Lottery Picker 2007Unable to open web browser")
        End Try
    End Sub

    ''' <summary>
    ''' "Pay by Mail" panel link. It uses the same minimize, launch and catch steps, with the same
    ''' query value as LinkLabel3.
    ''' </summary>
    Private Sub LinkLabel_Mail_Order_Link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Mail_Order_Link.LinkClicked
        Me.WindowState = FormWindowState.Minimized
        Try
            System.Diagnostics.Process.Start("IExplore.exe", "http://lotto-store.example/MailOrders/index.asp?sj43f=si9c44")
        Catch ex As Exception
            MsgBox("Error opening web browser..." & vbNewLine & vbNewLine & "This program uses your web browser to connect you to the registration page and thus must be granted permission to use the browser." & vbNewLine & vbNewLine & "Check your firewall settings, Restart this program, and try again." & vbNewLine & "ERROR NUMBER = L2287V", MsgBoxStyle.Exclamation, "The Lottery Picker 2007Unable to open web browser")
        End Try
    End Sub
End Class
