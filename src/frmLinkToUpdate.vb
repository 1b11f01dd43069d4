Imports The_Lottery_Picker.XMLDatabaseConnection
Imports The_Lottery_Picker.CrossApplication
Imports System.Net.NetworkInformation

''' <summary>
''' Upgrade prompt built around a frmUpdateProgress passed in at construction. The link tries to
''' open the upgrade page in Internet Explorer and reports any failure in a message box. Clicking
''' the message label or the Upgrade Later button closes the prompt. When MainFormClosing is True,
''' that click exits the whole application; otherwise only this form is disposed.
''' </summary>
Public Class frmLinkToUpdate
    Private FormUPGrade As frmUpdateProgress

    ''' <summary>
    ''' The passed form is stored before InitializeComponent, so the field is already set by the
    ''' time any designer-created control exists.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmUpdateProgress)
        FormUPGrade = PassedFormName

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmRegisterReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LinkLabel1LinkToPay_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1LinkToPay.LinkClicked

        Try
            ' Internet Explorer is named directly and the page address is its argument, so this
            ' does not depend on the default browser. Any exception, including IExplore.exe not
            ' being found, goes to the catch block.
            Process.Start("IExplore.exe", "http://www.upgrade-site.example/Upgrade.asp")
        Catch ex As Exception                  'if unable to open browser.
            MsgBox("Error opening web browser..." & ControlChars.NewLine & ControlChars.NewLine & _
                "This program uses your web browser to connect you to the upgrade page and thus must be granted permission to use the browser." & _
                ControlChars.NewLine & ControlChars.NewLine & _
                "Check your firewall settings, Restart this program, and try again." & _
                ControlChars.NewLine & _
                "ERROR NUMBER = 55GDD3", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "The Lottery Picker 2007Unable to open web browser")
            Exit Sub
        End Try

    End Sub

    Private Sub lblRemindToRegisterMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRemindToRegisterMessage.Click
        ' When the main form is already closing, disposing only this prompt would leave the
        ' program running, so the whole application exits instead.
        If MainFormClosing = True Then
            Application.Exit()
        Else
            ' ControlBox is off for this form, so this handler and the button handler are the only
            ' ways shown to close it.
            Me.Dispose()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Same closing rule as a click on the message label.
        If MainFormClosing = True Then
            Application.Exit()
        Else
            Me.Dispose()
        End If

    End Sub
End Class
