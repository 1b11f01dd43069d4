' Checks a server-hosted version line against the running program's version and shows the result
' in the rich text box, along with any newer user message posted on the same server. Load shows
' the form and starts a thread on AutomaticallyCheckForProgramUpdates, which immediately re-enters
' itself on the UI thread through the main form's Invoke, so every control update happens there.
' CheckForNewUserMessage is called from that check and keeps the last message and its date in the
' GetSetting/SaveSetting store, so a message counts as new only once. The shared
' ManuallyCheckForUpdates flag decides whether an up-to-date result with no message closes the
' form silently, and closing the form resets it. HideButtins and ShowButtins disable and re-enable
' the secondary buttons around long operations.
Imports System.Threading
Imports System.ComponentModel

Public Class frmUpdateProgress

    ''' <summary>
    ''' The passed main form is kept only as the target for Invoke in
    ''' AutomaticallyCheckForProgramUpdates. It must not be Nothing, or the InvokeRequired check
    ''' there throws before anything is shown.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        MyBase.New()

        FormMain = PassedFormName
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

    End Sub

    Private FormMain As Form
    Private frmUpgradeLink As Form

#Region "Automatically Check for Updates to Program"

    ''' <summary>
    ''' Started on a worker thread by Load and by the check-again button, but the first line hands
    ''' the whole body to the UI thread with a synchronous Invoke. The network reads below therefore
    ''' run on the UI thread while the worker waits. Close is disabled for the duration and
    ''' re-enabled on every path that leaves the form open.
    ''' </summary>
    Private Sub AutomaticallyCheckForProgramUpdates()
        ' Mono's X11 driver hangs when controls are changed off the UI thread: the check runs there.
        If FormMain.InvokeRequired Then FormMain.Invoke(New MethodInvoker(AddressOf AutomaticallyCheckForProgramUpdates)) : Exit Sub

        btnClose.Enabled = False
        HideButtins()


        'Create Fonts, Colors and such.
        Dim FS_Normal As FontStyle = FontStyle.Regular          'Regular
        Dim FS_Bold As FontStyle = FontStyle.Bold               'Bold
        Dim FS_Italic As FontStyle = FontStyle.Italic           'Italic
        Dim FS_UnderLine As FontStyle = FontStyle.Underline     'Underline
        ' The FontStyle values are bit flags: Bold is 1 and Underline is 4, so their sum is 5, the
        ' same as combining them with Or, because the bits do not overlap.
        Dim FS_BoldUnderline As FontStyle = FontStyle.Bold + FontStyle.Underline 'Bold and Underlined.
        Dim MyStream As IO.Stream
        Dim VersionString As String
        Dim FS_StrikeOut As FontStyle = FontStyle.Strikeout   'Strikeout


        'Create a new WebClient
        Dim wcMyWebClient As New System.Net.WebClient
        'Erase RTB
        RTB.Clear()
        'Reset Font and Color to Default.
        RTB.SelectionFont = New Font("Courier New", 12, FS_Bold)
        ' Each SelectionFont/SelectionColor pair sets the style of the text that the following
        ' AppendText calls add. Resetting them here keeps the header from taking on leftover
        ' formatting.
        RTB.SelectionColor = Color.Black
        RTB.AppendText("Checking for Updates... " & vbCrLf)
        RTB.AppendText(vbCrLf)
        Try
            RTB.AppendText("Waiting for connection..." & vbCrLf)
            ' OpenRead blocks until the server answers. Connection and HTTP failures surface as
            ' WebException and go to the Catch below; only the first line of the response is used
            ' as the version.
            MyStream = wcMyWebClient.OpenRead("http://www.braravio.com/LP_Messages/Version.txt")
            RTB.AppendText("Connection established!" & vbCrLf)
            Dim MyReader As New IO.StreamReader(MyStream)
            RTB.AppendText("Update information received..." & vbCrLf & vbCrLf)
            VersionString = MyReader.ReadLine
            MyReader.Close()
            wcMyWebClient.Dispose()
            RTB.SelectionFont = New Font("Courier New", 10, FS_Bold)
            RTB.SelectionColor = Color.Green
            RTB.AppendText("Your Version:       " & Application.ProductVersion & vbCrLf)
            RTB.SelectionFont = New Font("Courier New", 10, FS_BoldUnderline)
            RTB.SelectionColor = Color.Green
            RTB.AppendText("Version Available:  " & VersionString & vbCrLf & vbCrLf)
        Catch MyWebEx As System.Net.WebException
            RTB.AppendText("CONNECTION FAILED!" & vbCrLf & vbCrLf)
            RTB.SelectionColor = Color.Red
            RTB.AppendText("1.) Make sure you are connected to the internet." & vbCrLf)
            RTB.SelectionColor = Color.Red
            RTB.AppendText("2.) Are you behind a firewall?  If so, go through the proxy server." & vbCrLf)
            RTB.SelectionColor = Color.Red
            RTB.AppendText("3.) The server may be down or busy.  Try again later." & vbCrLf)
            ' Opacity 1 makes the form fully opaque, so the failure advice is visible before Close
            ' is re-enabled and focused.
            Me.Opacity = 1
            RTB.SelectionColor = Color.Black
            btnClose.Enabled = True
            btnClose.Focus()
            Exit Sub
        End Try

        ' VersionString is assigned whenever execution reaches this line, because the only path
        ' that skips its assignment exits in the Catch.
        If VersionNumberIsHigher(VersionString) Then
            Me.Opacity = 1
            RTB.SelectionFont = New Font("Courier New", 12, FS_Bold)
            RTB.SelectionColor = Color.Red
            RTB.AppendText("Newer Version is Available." & vbCrLf & "Click Download below to download NOW!" & vbCrLf)
            ' The return value is ignored on this branch, since the form stays open for the
            ' download offer whether or not a message was shown.
            CheckForNewUserMessage()
            Application.DoEvents()
            btnDownload.Enabled = True
            btnDownload.Focus()
        Else
            RTB.SelectionFont = New Font("Courier New", 10, FS_Bold)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("Congratulations!" & vbCrLf & "Your product is up to date." & vbCrLf)
            ' AndAlso evaluates CheckForNewUserMessage first, so the message check always runs and
            ' its text is appended. The form closes without ever becoming opaque only for an
            ' automatic check with nothing new. For example, matching versions with no newer
            ' message and ManuallyCheckForUpdates False closes it; a manual check keeps it open.
            If Not CheckForNewUserMessage() AndAlso Not ManuallyCheckForUpdates Then
                Me.Close()
                Exit Sub
            End If
            Me.Opacity = 1
            btnClose.Focus()
            Application.DoEvents()
        End If
        ' ShowButtins is reached on both the newer and the up-to-date branches, but not on the
        ' connection-failure or silent-close exits.
        ShowButtins()
        btnClose.Enabled = True
    End Sub

#End Region

#Region "Check for New User messages"
    ''' <summary>
    ''' Returns True only when the first line from the message file starts with a ten-character date
    ''' later than the stored one. In that case it shows the line, makes PictureBox1 visible and
    ''' saves both the line and its date prefix. Any download failure is swallowed and leaves the
    ''' string empty, which then fails the date test and prints the no-new-messages text.
    ''' </summary>
    Private Function CheckForNewUserMessage() As Boolean

        'Create Fonts, Colors and such.
        Dim FS_Normal As FontStyle = FontStyle.Regular          'Regular
        Dim FS_Bold As FontStyle = FontStyle.Bold               'Bold
        Dim FS_Italic As FontStyle = FontStyle.Italic           'Italic
        Dim FS_UnderLine As FontStyle = FontStyle.Underline     'Underline
        Dim FS_BoldUnderline As FontStyle = FontStyle.Bold + FontStyle.Underline 'Bold and Underlined.
        Dim MyStream As IO.Stream
        Dim NewMessageString As String
        Dim MsgFirstTenDigits As String
        Dim FirstName As String
        Dim LastMessageDate As Date
        Dim MessageDate As Date
        Dim FS_StrikeOut As FontStyle = FontStyle.Strikeout   'Strikeout
        'Create a new WebClient
        Dim wcMyWebClient As New System.Net.WebClient
        NewMessageString = ""

        'Get the Users firstname so we can personalize the new message.
        FirstName = GetSetting("The Lottery Picker", "User Settings", "First Name", "")

        'Get the date of the last message.
        LastMessageDate = CDate(GetSetting("The Lottery Picker", "Program Settings", "LastMessageDate", Date.MinValue.ToString("d")))

        ' Assigning 0 to the Boolean function result converts it to False, the default returned by
        ' every early exit below.
        CheckForNewUserMessage = 0
        'Get the new User Message next.
        Try
            MyStream = wcMyWebClient.OpenRead("http://www.braravio.com/LP_Messages/UserMessage.txt")
            'Create Reader and read in first line.
            Dim MyReader As New IO.StreamReader(MyStream)
            Application.DoEvents()
            'Get first line from the text file.
            NewMessageString = MyReader.ReadLine
            MyReader.Close()
            wcMyWebClient.Dispose()
        Catch ex As Exception
            'None
        End Try
        RTB.SelectionFont = New Font("Courier New", 10, FS_BoldUnderline)
        RTB.SelectionColor = Color.Blue
        RTB.AppendText(vbCrLf & "New Message for " & FirstName & vbCrLf)

        'Get the Date in the first 10 digits of the User Message.
        RTB.SelectionColor = Color.Blue
        ' Left returns the whole string when it is shorter than ten characters, and an empty
        ' string for an empty message. IsDate is False for an empty string, so a failed download
        ' lands in the outer Else.
        MsgFirstTenDigits = Microsoft.VisualBasic.Left(NewMessageString, 10)
        If IsDate(MsgFirstTenDigits) Then
            MessageDate = CDate(MsgFirstTenDigits)
            ' The comparison is strictly greater, so a message whose date equals the saved
            ' LastMessageDate is treated as already seen and is shown only once.
            If MessageDate > LastMessageDate Then
                If NewMessageString <> vbNullString Then
                    RTB.AppendText(NewMessageString & vbCrLf)
                    PictureBox1.Visible = True
                    SaveSetting("The Lottery Picker", "Program Settings", "LastMessage", NewMessageString)
                    ' The stored date is the raw ten-character prefix, so the next run parses the
                    ' same text with CDate that produced MessageDate here.
                    SaveSetting("The Lottery Picker", "Program Settings", "LastMessageDate", MsgFirstTenDigits)
                    CheckForNewUserMessage = True
                Else
                    RTB.AppendText("No new Messages..." & vbCrLf)
                    PictureBox1.Visible = False
                    CheckForNewUserMessage = False
                    Application.DoEvents()
                    Exit Function
                End If
            Else
                RTB.AppendText("No new Messages..." & vbCrLf)
                CheckForNewUserMessage = False
                Application.DoEvents()
                Exit Function
            End If
        Else
            RTB.AppendText("No new Messages..." & vbCrLf)
            CheckForNewUserMessage = False
            Application.DoEvents()
            Exit Function
        End If

        Application.DoEvents()

    End Function
#End Region

#Region "Log Users when Checking for Updates."

    ''' <summary>
    ''' Builds one comma-separated line from stored user and program settings, prefixed with the
    ''' current time, and writes it as the body of a POST opened with OpenWrite.
    ''' </summary>
    Private Function LogUserWhenCheckingForUpdates() As Boolean

        'This procedure will try to log data in the user activity file on the update server.

        'Create Fonts, Colors and such.
        Dim FS_Normal As FontStyle = FontStyle.Regular          'Regular
        Dim FS_Bold As FontStyle = FontStyle.Bold               'Bold
        Dim FS_Italic As FontStyle = FontStyle.Italic           'Italic
        Dim FS_UnderLine As FontStyle = FontStyle.Underline     'Underline
        Dim FS_BoldUnderline As FontStyle = FontStyle.Bold + FontStyle.Underline 'Bold and Underlined.
        Dim MyStream As IO.Stream
        Dim FS_StrikeOut As FontStyle = FontStyle.Strikeout   'Strikeout
        Dim sb As Text.StringBuilder
        sb = New Text.StringBuilder
        Dim TextToAppend As String
        Dim TextAsBytes() As Byte

        sb.Append("Date: " & Now.ToString & ", ")
        sb.Append("FName: " & GetSetting("The Lottery Picker", "User Settings", "First Name", "") & ", ")
        sb.Append("LName: " & GetSetting("The Lottery Picker", "User Settings", "Last Name", "") & ", ")
        sb.Append("eMail: " & GetSetting("The Lottery Picker", "User Settings", "eMail Address", "") & ", ")
        sb.Append("Ver.: " & GetSetting("The Lottery Picker", "Program Settings", "Version", "") & ", ")
        sb.Append("InstallDate: " & GetSetting("The Lottery Picker", "Program Settings", "Install Date", "") & ", ")
        sb.Append(" RegisteredDate: " & GetSetting("The Lottery Picker", "Program Settings", "Registeration Date", "") & ", ")
        TextToAppend = sb.ToString
        ' ASCII encoding replaces any character outside the 7-bit range, such as an accented
        ' letter in a name, with a question mark.
        TextAsBytes = System.Text.Encoding.ASCII.GetBytes(TextToAppend)

        'Create a new WebClient
        Dim wcMyWebClient As New System.Net.WebClient
        'Open a text file stream on the internet server.
        MyStream = wcMyWebClient.OpenWrite("http://www.braravio.com/LP_Messages/UserActivity.txt", "POST")
        MyStream.Write(TextAsBytes, 0, TextAsBytes.Length)
        MyStream.Flush()



        wcMyWebClient.Dispose()
        MsgBox(Err.Description)

    End Function
#End Region

#Region "Download Command"
    ''' <summary>
    ''' Streams the update archive into the given path in chunks of up to 1000 bytes, advancing the
    ''' progress bar with each chunk. It then reports success or failure in the text box and
    ''' restores the buttons; both exits leave Download disabled and Close enabled.
    ''' </summary>
    Private Sub DownloadNewUpdate(ByVal sFileName)

        btnClose.Enabled = False
        btnDownload.Enabled = False
        HideButtins()

        ' A VB array declared with upper bound 999 holds 1000 elements, which matches the count of
        ' 1000 passed to Read below.
        Dim ReadBuffer(999) As Byte
        Dim BytesRead As Int32
        Dim FSin As System.Net.WebClient
        FSin = New System.Net.WebClient
        Dim FileName As String
        FileName = sFileName
        'Erase RTB
        RTB.Clear()
        Dim I As Integer
        ' Eight blank lines push the status text down toward the middle of the box; the same
        ' padding is repeated for the failure and success messages.
        For I = 1 To 8
            RTB.AppendText(vbCrLf)
        Next
        'Create Fonts, Colors and such.
        Dim FS_Normal As FontStyle = FontStyle.Regular          'Regular
        Dim FS_Bold As FontStyle = FontStyle.Bold               'Bold
        Dim FS_Italic As FontStyle = FontStyle.Italic           'Italic
        Dim FS_UnderLine As FontStyle = FontStyle.Underline     'Underline
        Dim FS_BoldUnderline As FontStyle = FontStyle.Bold + FontStyle.Underline 'Bold and Underlined.
        Dim FS_StrikeOut As FontStyle = FontStyle.Strikeout
        'Reset Font and Color to Default.
        RTB.SelectionFont = New Font("Courier New", 12, FS_Bold)
        RTB.SelectionColor = Color.Red
        RTB.AppendText("       Downloading" & vbCrLf)
        'Reset Font and Color to Default.
        RTB.SelectionFont = New Font("Courier New", 12, FS_Bold)
        RTB.SelectionColor = Color.Red
        RTB.AppendText("       Please Wait..." & vbCrLf)
        Application.DoEvents()

        Dim FSOut As IO.FileStream
        ' FileMode.Create truncates an existing file or creates a new one. It runs before the Try,
        ' so an exception opening the file is not handled by the Catch below.
        FSOut = New IO.FileStream(FileName, IO.FileMode.Create)

        Try
            Me.Text = "Downloading Update..."
            Dim MyWebRequest As System.Net.HttpWebRequest
            MyWebRequest =
                CType(System.Net.HttpWebRequest.Create _
       ("http://www.braravio.com/LP2005/DOWNLOAD_PATH_PLACEHOLDER/Download.zip"),  _
                System.Net.HttpWebRequest)
            Dim MyWebResponse As System.Net.HttpWebResponse
            MyWebResponse = CType(MyWebRequest.GetResponse, System.Net.HttpWebResponse)
            Dim ResponseStream As IO.Stream
            ResponseStream = MyWebRequest.GetResponse.GetResponseStream()
            ' The bar's Maximum is the response length in bytes, so Value counts the bytes
            ' received so far.
            ProgressBar1.Maximum = CType(MyWebResponse.ContentLength, Integer)
            ProgressBar1.Visible = True
            Do
                ' Read may return fewer than 1000 bytes. It returns 0 only at end of stream, which
                ' ends the loop after a harmless zero-length write.
                BytesRead = CType(ResponseStream.Read(ReadBuffer, 0, 1000), Int32)
                FSOut.Write(ReadBuffer, 0, BytesRead)
                ' Setting Value above Maximum throws, so the sum is clamped. For example, with
                ' Maximum 2500 and Value 2000, a 1000-byte read would give 3000, so Value is set
                ' to 2500 instead.
                If ProgressBar1.Value + BytesRead <= ProgressBar1.Maximum Then
                    ProgressBar1.Value += BytesRead
                Else : ProgressBar1.Value = ProgressBar1.Maximum
                End If
                ' DoEvents lets the form repaint the bar and text between chunks.
                Application.DoEvents()
            Loop Until BytesRead = 0
            ProgressBar1.Value = ProgressBar1.Maximum
            ResponseStream.Close()
            FSOut.Close()
        Catch
            RTB.Clear()
            For I = 1 To 8
                RTB.AppendText(vbCrLf)
            Next
            CallBeeper()
            RTB.AppendText("Error downloading, please try again later.  If the problem continues, please contact support at: info@braravio.com" & vbCrLf)
            FSin.Dispose()
            btnDownload.Enabled = False
            btnClose.Enabled = True
            ShowButtins()
            Me.Text = "Download FAILED!"
            Exit Sub
        End Try
        RTB.Clear()
        For I = 1 To 8
            RTB.AppendText(vbCrLf)
        Next
        'Reset Font and Color to Default.
        RTB.SelectionFont = New Font("Courier New", 12, FS_Bold)
        RTB.SelectionColor = Color.Green
        RTB.AppendText("    Download Complete!" & vbCrLf & vbCrLf)
        RTB.AppendText(".Zip file saved to:" & vbCrLf & FileName)
        CallBeeper()
        btnDownload.Enabled = False
        btnClose.Enabled = True
        ShowButtins()
        Me.Text = "Download Complete!"
    End Sub
#End Region

    ''' <summary>
    ''' Declared as Functions without a return type but used as procedures; these two toggle only
    ''' the old-message and check-again buttons, leaving Close and Download to the callers.
    ''' </summary>
    Private Function ShowButtins()
        btnOldMessage.Enabled = True
        btnCheckUpdatesAgain.Enabled = True
    End Function
    Private Function HideButtins()
        btnOldMessage.Enabled = False
        btnCheckUpdatesAgain.Enabled = False
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Close this form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form is shown and pumped before the thread starts, so it is on screen when the check
    ''' invokes back onto the UI thread and begins writing status text.
    ''' </summary>
    Private Sub frmUpdateProgress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Show Form.
        Me.Show()
        Application.DoEvents()

        Dim g1 As New System.Threading.Thread(AddressOf AutomaticallyCheckForProgramUpdates)
        g1.Start()

    End Sub

    ''' <summary>
    ''' ProgramDisabled is checked first and ends the click with a notice when set. Otherwise the
    ''' account page is opened through Process.Start, and any failure to start the browser is
    ''' reported in a message box.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click

        If ProgramDisabled Then
            MsgBox("FREE updates are for registered customers only." & vbCrLf & vbCrLf & _
            "If you find this program useful, please register it from the Help Menu on the Main Window.", MsgBoxStyle.Information, "Trial Period has EXPIRED!")
            Exit Sub
        End If

        Try
            Process.Start("IExplore.exe", "http://braravio.com/MyAccount/")
        Catch ex As Exception
            MsgBox("Error opening web browser..." & vbCrLf & vbCrLf & _
            "This program uses your web browser to connect you to the download " & _
            "page and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & _
            "Check your firewall settings, Restart this program, and try again." & vbCrLf & _
            "ERROR NUMBER = DD55765", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & _
            "Unable to open web browser")

        End Try

    End Sub

    ''' <summary>
    ''' Redisplays the message that CheckForNewUserMessage last saved under LastMessage, or a
    ''' placeholder when nothing has been stored yet.
    ''' </summary>
    Private Sub btnOldMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOldMessage.Click

        'Create Fonts, Colors and such.
        Dim FS_Normal As FontStyle = FontStyle.Regular          'Regular
        Dim FS_Bold As FontStyle = FontStyle.Bold               'Bold
        Dim FS_Italic As FontStyle = FontStyle.Italic           'Italic
        Dim FS_UnderLine As FontStyle = FontStyle.Underline     'Underline
        Dim FS_BoldUnderline As FontStyle = FontStyle.Bold + FontStyle.Underline 'Bold and Underlined.
        Dim MyStream As IO.Stream
        Dim sLastMessage As String
        Dim FS_StrikeOut As FontStyle = FontStyle.Strikeout   'Strikeout
        sLastMessage = GetSetting("The Lottery Picker", "Program Settings", "LastMessage", "")

        RTB.Clear()
        RTB.SelectionFont = New Font("Courier New", 12, FS_BoldUnderline)
        RTB.SelectionColor = Color.Black
        RTB.AppendText(vbCrLf & "Old Message..." & vbCrLf)
        RTB.SelectionFont = New Font("Courier New", 10, FS_Normal)
        RTB.SelectionColor = Color.Blue

        If sLastMessage <> "" Then
            RTB.AppendText(sLastMessage & vbCrLf)
        Else
            RTB.AppendText("No old Messages saved." & vbCrLf)
        End If

    End Sub

    ''' <summary>
    ''' Reruns the same check on a new thread. Because the check disables this button through
    ''' HideButtins while it runs, a second check cannot be started until ShowButtins runs again.
    ''' </summary>
    Private Sub btnCheckUpdatesAgain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckUpdatesAgain.Click

        Dim g1 As New System.Threading.Thread(AddressOf AutomaticallyCheckForProgramUpdates)
        g1.Start()

    End Sub

    ''' <summary>
    ''' Assigning 0 sets the shared flag to False, so the next automatic check may close the form
    ''' silently again.
    ''' </summary>
    Private Sub frmUpdateProgress_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ManuallyCheckForUpdates = 0
    End Sub

    Private Sub RTB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB.TextChanged

    End Sub

    Private Sub RTB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles RTB.LinkClicked
        Dim LinkText As String = e.LinkText
        If LinkText Is Nothing Then Exit Sub
        If LinkText.StartsWith("www.", StringComparison.OrdinalIgnoreCase) Then
            LinkText = "http://" & LinkText
        End If
        Dim LinkUri As Uri = Nothing
        If Not Uri.TryCreate(LinkText, UriKind.Absolute, LinkUri) Then Exit Sub
        If LinkUri.Scheme <> Uri.UriSchemeHttp AndAlso LinkUri.Scheme <> Uri.UriSchemeHttps AndAlso LinkUri.Scheme <> Uri.UriSchemeMailto Then Exit Sub
        Process.Start("IExplore.exe", LinkUri.AbsoluteUri)
    End Sub
End Class
