Imports System.Threading
Imports System.Reflection
Imports System.Collections

' Every test class shares one program folder and one settings store, so none may run in parallel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as a user starts it: Module1.Main on its own UI thread, from a program folder
''' that holds fresh copies of the shipped data files. A test acts on the windows through Run (waits)
''' and Post (returns at once, for actions that open a modal window), and answers the modal windows
''' the program opens.
''' </summary>
Public Class ProgramDriver
    Implements IDisposable

    ''' <summary>
    ''' Module1 fixes the PrintSet.ini path from the current directory once, so all tests share this
    ''' folder; FreshInstall puts the shipped files back before each start.
    ''' </summary>
    Public Shared ReadOnly ProgramFolder As String = MakeProgramFolder()
    Private Shared ReadOnly ShippedFolder As String = AppDomain.CurrentDomain.BaseDirectory

    Public MainForm As frmMain
    Private UiThread As Thread
    Private StartError As Exception
    ' The windows of earlier starts that did not end, which this program must leave alone.
    Private EarlierForms As Form()
    Private LastPosted As IAsyncResult
    ' A hidden window of the program's thread, through which the end of its message loop is sent.
    Private ThreadWindow As IntPtr

    Private Shared Function MakeProgramFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "LotteryPickerTests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Return Folder
    End Function

    ''' <summary>
    ''' The state of a new install: the shipped data files, no keeper files, no stored settings.
    ''' </summary>
    Public Shared Sub FreshInstall()
        Environment.CurrentDirectory = ProgramFolder
        For Each OldFile In Directory.GetFiles(ProgramFolder)
            File.Delete(OldFile)
        Next
        For Each Name In New String() {"AllNumbers.mwm", "MegaData.mwm", "PrintSet.ini", "index.htm", "PB.bmp", "MM.bmp", "MISC13.ICO", "MISC15.ICO", "PayRed.bmp", "Lottery PayPal Logo.bmp", "libuser32stub.so"}
            File.Copy(Path.Combine(ShippedFolder, Name), Path.Combine(ProgramFolder, Name), True)
        Next
        For Each Shipped In Directory.GetFiles(Path.Combine(ShippedFolder, "Test Files")).Concat(Directory.GetFiles(Path.Combine(ShippedFolder, "Lottery Help"), "*", SearchOption.AllDirectories))
            Dim Copy As String = Path.Combine(ProgramFolder, Shipped.Substring(ShippedFolder.Length).TrimStart(Path.DirectorySeparatorChar))
            Directory.CreateDirectory(Path.GetDirectoryName(Copy))
            File.Copy(Shipped, Copy, True)
        Next
        If Directory.Exists(PublishedFolder) Then Directory.Delete(PublishedFolder, True)
        Try
            DeleteSetting("The Lottery Picker")
        Catch ex As ArgumentException
        End Try
    End Sub

    ''' <summary>
    ''' A user's saved setting, written before the program starts.
    ''' </summary>
    Public Shared Sub Setting(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        SaveSetting("The Lottery Picker", Section, Key, Value)
    End Sub

    ''' <summary>
    ''' Writes the history file of a game, up to date: the given rows ("01,02,03,04,05,06,2") are
    ''' the newest drawings, dated on the last draw days up to today; the draw days between them and
    ''' the shipped history get filler rows, and the shipped history follows.
    ''' </summary>
    Public Shared Sub WriteHistory(ByVal Game As String, ByVal ParamArray NewestRows() As String)
        Dim HistoryFile As String = Path.Combine(ProgramFolder, If(Game = "PB", "AllNumbers.mwm", "MegaData.mwm"))
        Dim Shipped As String() = File.ReadAllLines(Path.Combine(ShippedFolder, Path.GetFileName(HistoryFile)))
        Dim ShippedNewest As Date = Date.ParseExact(Shipped(0).Split(","c)(7), "MM/dd/yyyy", Nothing)
        Dim DrawDays As DayOfWeek() = If(Game = "PB", {DayOfWeek.Wednesday, DayOfWeek.Saturday}, {DayOfWeek.Tuesday, DayOfWeek.Friday})
        Dim Lines As New List(Of String)
        Dim Filler As New Random(7)
        Dim Day As Date = Today
        Do While Day > ShippedNewest OrElse Lines.Count < NewestRows.Length
            If Array.IndexOf(DrawDays, Day.DayOfWeek) >= 0 Then
                Dim Row As String
                If Lines.Count < NewestRows.Length Then
                    Row = NewestRows(Lines.Count)
                Else
                    Dim Balls As New SortedSet(Of Integer)
                    Do While Balls.Count < 5
                        Balls.Add(Filler.Next(1, 56))
                    Loop
                    Row = String.Join(",", Balls.Select(Function(b) b.ToString("00"))) & "," & Filler.Next(1, 43).ToString("00") & "," & Filler.Next(2, 5)
                End If
                Lines.Add(Row & "," & Day.ToString("MM/dd/yyyy"))
            End If
            Day = Day.AddDays(-1)
        Loop
        Lines.AddRange(Shipped.Where(Function(l) Date.ParseExact(l.Split(","c)(7), "MM/dd/yyyy", Nothing) <= Day))
        File.WriteAllLines(HistoryFile, Lines)
    End Sub

    ''' <summary>
    ''' Starts Module1.Main and waits until the main window has loaded and its splash has closed.
    ''' The automatic drawing download is turned off unless a test has set it.
    ''' </summary>
    Public Shared Function Start() As ProgramDriver
        If GetSetting("The Lottery Picker", "Preferences", "AutoGetPBDrawings", "") = "" Then Setting("Preferences", "AutoGetPBDrawings", "False")
        If GetSetting("The Lottery Picker", "Preferences", "AutoGetMMDrawings", "") = "" Then Setting("Preferences", "AutoGetMMDrawings", "False")
        ' Every start is a new process to the program: Module1 begins from its declared values.
        For Each ModuleField As FieldInfo In GetType(Module1).GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If Not ModuleField.IsLiteral AndAlso Not ModuleField.IsInitOnly Then ModuleField.SetValue(Nothing, Nothing)
        Next
        GetType(Module1).TypeInitializer.Invoke(Nothing, Nothing)
        Dim Driver As New ProgramDriver
        Driver.EarlierForms = Application.OpenForms.Cast(Of Form).ToArray()
        Driver.UiThread = New Thread(Sub()
                                         Try
                                             Driver.ThreadWindow = New Control().Handle
                                             Module1.Main()
                                         Catch ex As Exception
                                             Driver.StartError = ex
                                         End Try
                                     End Sub)
        Driver.UiThread.SetApartmentState(ApartmentState.STA)
        Driver.UiThread.IsBackground = True
        Driver.UiThread.Start()
        Driver.WaitUntil(Function() Driver.FindForm(Of frmMain)() IsNot Nothing, "the main window")
        Driver.MainForm = Driver.FindForm(Of frmMain)()
        ' The splash is disposed by the timer that the end of loading starts, so loading is over.
        Driver.WaitUntil(Function() Driver.Run(Function() Driver.MainForm.Visible AndAlso Not MainFormLoading AndAlso Driver.MainForm.FS.IsDisposed), "the end of loading")
        ' With an out-of-date history the program says so once loaded; the user clicks OK.
        Dim Notice = Driver.FindForm(Of frmDB_OutOfDateMessage)()
        If Notice IsNot Nothing Then
            Driver.Run(Sub() Notice.btnOK.PerformClick())
            Driver.WaitUntil(Function() Notice.IsDisposed OrElse Not Notice.Visible, "the out-of-date notice to close")
        End If
        Return Driver
    End Function

    ''' <summary>
    ''' Runs an action on the program's UI thread and waits for it.
    ''' </summary>
    Public Function Run(Of T)(ByVal Action As Func(Of T)) As T
        Dim Target As Control = AnyForm()
        Dim Pending As IAsyncResult = Target.BeginInvoke(Action)
        ' An action that opens a modal window unexpectedly would wait for ever.
        If Not Pending.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("The program did not finish the action. Open: " & OpenFormsText())
        Return CType(Target.EndInvoke(Pending), T)
    End Function

    Public Sub Run(ByVal Action As Action)
        Run(Function()
                Action()
                Return True
            End Function)
    End Sub

    ''' <summary>
    ''' Starts an action on the UI thread without waiting, for actions that open a modal window.
    ''' </summary>
    Public Sub Post(ByVal Action As Action)
        LastPosted = AnyForm().BeginInvoke(Action)
    End Sub

    ''' <summary>
    ''' The open windows of this program, leaving out those left by earlier starts.
    ''' </summary>
    Private Function OwnForms() As Form()
        Return Application.OpenForms.Cast(Of Form).Where(Function(f) Not EarlierForms.Contains(f)).ToArray()
    End Function

    Private Function AnyForm() As Control
        If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then Return MainForm
        For Each OpenForm As Form In OwnForms()
            If OpenForm.IsHandleCreated AndAlso Not OpenForm.IsDisposed Then Return OpenForm
        Next
        Throw New InvalidOperationException("The program has no open window.")
    End Function

    ''' <summary>
    ''' The first open window of the given type, or Nothing.
    ''' </summary>
    Public Function FindForm(Of T As Form)() As T
        If StartError IsNot Nothing Then Throw New Exception("The program stopped", StartError)
        Try
            For Each OpenForm As Form In OwnForms()
                If TypeOf OpenForm Is T AndAlso OpenForm.IsHandleCreated AndAlso OpenForm.Visible Then Return CType(OpenForm, T)
            Next
        Catch ex As InvalidOperationException
            ' The list changed while it was read; the caller asks again.
        End Try
        Return Nothing
    End Function

    Public Function WaitForForm(Of T As Form)() As T
        WaitUntil(Function() FindForm(Of T)() IsNot Nothing, GetType(T).Name)
        Dim Found As T = FindForm(Of T)()
        ' Let the window finish its Load handler before the test acts on it.
        Run(Sub() Application.DoEvents())
        Return Found
    End Function

    Public Sub WaitUntil(ByVal Condition As Func(Of Boolean), ByVal What As String, Optional ByVal Seconds As Integer = 60)
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do
            If StartError IsNot Nothing Then Throw New Exception("The program stopped", StartError)
            Try
                If Condition() Then Exit Sub
            Catch ex As InvalidOperationException
                ' A window handle was not there yet.
            End Try
            If Now > Limit Then Throw New TimeoutException("Waited in vain for " & What & ". Open: " & OpenFormsText())
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Waits for a message box, presses the button with the given text and returns the message.
    ''' </summary>
    Public Function AnswerMessage(Optional ByVal ButtonText As String = "OK") As String
        Dim Box As Form = Nothing
        WaitUntil(Function()
                      Box = FindMessageBox()
                      Return Box IsNot Nothing
                  End Function, "a message box")
        Dim Message As String = MessageText(Box)
        Dim OpenBefore As Form() = Application.OpenForms.Cast(Of Form).ToArray()
        Run(Sub()
                For Each Item As Control In Box.Controls
                    If TypeOf Item Is Button AndAlso Item.Text.Replace("&", "") = ButtonText Then
                        CType(Item, Button).PerformClick()
                        Exit Sub
                    End If
                Next
                Throw New InvalidOperationException("No button " & ButtonText & " on the message: " & Message)
            End Sub)
        WaitUntil(Function() Box.IsDisposed OrElse Not Box.Visible, "the message box to close")
        ' Returns once the program has gone on: the posted action has ended, or its next message
        ' or window is open.
        WaitUntil(Function() LastPosted Is Nothing OrElse LastPosted.IsCompleted OrElse FindMessageBox() IsNot Nothing OrElse
                      Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso Not OpenBefore.Contains(f)), "the program to go on")
        Run(Sub() Application.DoEvents())
        Return Message
    End Function

    Public Function FindMessageBox() As Form
        For Each OpenForm As Form In OwnForms()
            If OpenForm.GetType().Name = "MessageBoxForm" AndAlso OpenForm.Visible Then Return OpenForm
        Next
        Return Nothing
    End Function

    Private Shared Function MessageText(ByVal Box As Form) As String
        Dim TextField As FieldInfo = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CStr(TextField.GetValue(Box))
    End Function

    Private Function OpenFormsText() As String
        Dim Names As New List(Of String)
        For Each OpenForm As Form In Application.OpenForms.Cast(Of Form).ToArray()
            Names.Add(OpenForm.GetType().Name & If(OpenForm.GetType().Name = "MessageBoxForm", "(" & MessageText(OpenForm) & ")", ""))
        Next
        Return String.Join(", ", Names)
    End Function

    ''' <summary>
    ''' Closes the program as a user does (File, Exit) and waits for Main to return.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If UiThread Is Nothing OrElse Not UiThread.IsAlive Then Exit Sub
        Try
            ' A user closes the open dialogs before the main window; they are closed the same way.
            For Attempt As Integer = 1 To 10
                Dim Dialog As Form = OwnForms().LastOrDefault(Function(f) f IsNot MainForm AndAlso f.Visible AndAlso Not TypeOf f Is frmSplash)
                If Dialog Is Nothing Then Exit For
                Post(Sub() Dialog.Close())
                WaitUntil(Function() Dialog.IsDisposed OrElse Not Dialog.Visible, "a dialog to close", 10)
            Next
            Post(Sub() MainForm.Close())
            WaitForEnd()
        Catch ex As InvalidOperationException
        End Try
    End Sub

    ''' <summary>
    ''' Closes a dialog as its close box does and waits until the program has gone on past it: the
    ''' program disposes the dialogs it shows once they return, and an action sent before that would
    ''' run inside the closing dialog's message loop, which no user can do.
    ''' </summary>
    Public Sub CloseDialog(ByVal Dialog As Form)
        Run(Sub() Dialog.Close())
        WaitUntil(Function() Dialog.IsDisposed, "the " & Dialog.Name & " to close")
    End Sub

    ''' <summary>
    ''' Waits for Main to return. A program that does not end is left to itself (aborting its
    ''' thread could leave Mono's window system locked for every later start).
    ''' </summary>
    Public Sub WaitForEnd()
        If Not UiThread.Join(5000) AndAlso Not OwnForms().Any() Then
            ' Every window is closed, but Mono may send the end of the message loop to the thread
            ' of the first start in this process (a user's run has that one thread only); it is
            ' sent to this program's thread.
            Dim XplatUI As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
            Dim MessageType As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Msg")
            Dim PostMessage = XplatUI.GetMethod("PostMessage", BindingFlags.Static Or BindingFlags.NonPublic, Nothing, {GetType(IntPtr), MessageType, GetType(IntPtr), GetType(IntPtr)}, Nothing)
            PostMessage.Invoke(Nothing, {ThreadWindow, [Enum].ToObject(MessageType, &H12), IntPtr.Zero, IntPtr.Zero})
        End If
        If Not UiThread.Join(20000) Then Throw New TimeoutException("The program did not end. Open: " & OpenFormsText())
    End Sub

    ''' <summary>
    ''' A control that a form keeps private, by its field name.
    ''' </summary>
    Public Shared Function Field(Of T)(ByVal Owner As Object, ByVal Name As String) As T
        Return CType(Owner.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(Owner), T)
    End Function

    ''' <summary>
    ''' Calls an event handler that the form joins at run time (context menu items), as a click does.
    ''' </summary>
    Public Shared Sub Handler(ByVal Owner As Object, ByVal Name As String, Optional ByVal Args As EventArgs = Nothing)
        Owner.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Owner, {Owner, If(Args, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Writes a keeper file into the program folder and makes it the last one used.
    ''' </summary>
    Public Shared Sub WriteKeepers(ByVal FileName As String, ByVal ParamArray Rows() As String)
        File.WriteAllLines(Path.Combine(ProgramFolder, FileName), Rows)
        Setting("Program Settings", "Last Keeper File", FileName)
    End Sub

    Public Function Items(ByVal List As Object) As String()
        Return Run(Function() CType(List.Items, IList).Cast(Of Object).Select(Function(i) CStr(i)).ToArray())
    End Function

    ''' <summary>
    ''' Waits for the browser stand-in to report a page or address and returns its report.
    ''' </summary>
    Public Function WaitForBrowser(ByVal Page As String) As String
        Dim Log As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "browser-stand-in.log")
        Dim Report As String = Nothing
        WaitUntil(Function()
                      If File.Exists(Log) Then Report = File.ReadAllLines(Log).LastOrDefault(Function(l) l.Contains(Page))
                      Return Report IsNot Nothing
                  End Function, "the browser to open " & Page)
        Return Report
    End Function

    ''' <summary>
    ''' The folder where the PDF printer puts its files: ~/PDF of the printing user (from
    ''' /etc/passwd, as CUPS looks the home up).
    ''' </summary>
    Public Shared Function PdfFolder() As String
        Dim Entry As String = File.ReadAllLines("/etc/passwd").First(Function(l) l.StartsWith(Environment.UserName & ":"))
        Return Path.Combine(Entry.Split(":"c)(5), "PDF")
    End Function

    ''' <summary>
    ''' Waits for the print dialog and says OK to it (the default printer, the PDF queue).
    ''' </summary>
    Public Sub AnswerPrintDialog()
        Dim Dialog As Form = Nothing
        WaitUntil(Function()
                      Dialog = OwnForms().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible)
                      Return Dialog IsNot Nothing
                  End Function, "the print dialog")
        Run(Sub() Dialog.Controls.Cast(Of Control).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick())
    End Sub

    ''' <summary>
    ''' Waits for the PDF printer to write a file newer than Since and returns its text.
    ''' </summary>
    Public Function WaitForPrintout(ByVal Since As Date) As String
        Dim Printed As FileInfo = Nothing
        WaitUntil(Function()
                      Printed = If(Directory.Exists(PdfFolder()), New DirectoryInfo(PdfFolder()).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= Since AndAlso f.Length > 0).FirstOrDefault(), Nothing)
                      Return Printed IsNot Nothing
                  End Function, "a printout", 120)
        Thread.Sleep(1000)
        Dim ToText As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Printed.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Text As String = ToText.StandardOutput.ReadToEnd()
        ToText.WaitForExit()
        Return Text
    End Function

    ''' <summary>
    ''' The folder the stand-in web server publishes from (a host's files under its name).
    ''' </summary>
    Public Shared ReadOnly PublishedFolder As String = Path.Combine(ProgramFolder & "-published")
    Private Shared Server As Process

    ''' <summary>
    ''' Starts the stand-in lottery and update server that the program reaches as its proxy.
    ''' </summary>
    Public Shared Sub StartServer()
        StopServer()
        Server = Process.Start(New ProcessStartInfo("python3", """" & Environment.GetEnvironmentVariable("LOTTERY_SERVER") & """ --port 8411 --folder """ & PublishedFolder & """") With {.UseShellExecute = False})
        Dim Limit As Date = Now.AddSeconds(20)
        Do
            Try
                Using Probe As New Net.Sockets.TcpClient("127.0.0.1", 8411)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException
                If Now > Limit Then Throw
                Thread.Sleep(200)
            End Try
        Loop
    End Sub

    Public Shared Sub StopServer()
        If Server IsNot Nothing AndAlso Not Server.HasExited Then
            Server.Kill()
            Server.WaitForExit()
        End If
        Server = Nothing
    End Sub

    ''' <summary>
    ''' Publishes a file on the stand-in server, as http://Host/UrlPath.
    ''' </summary>
    Public Shared Sub Publish(ByVal Host As String, ByVal UrlPath As String, ByVal ParamArray Lines() As String)
        Dim Target As String = Path.Combine(PublishedFolder, Host, UrlPath)
        Directory.CreateDirectory(Path.GetDirectoryName(Target))
        File.WriteAllText(Target, String.Join(vbCrLf, Lines) & vbCrLf)
    End Sub

    Public ReadOnly Property Ended As Boolean
        Get
            Return Not UiThread.IsAlive
        End Get
    End Property

End Class
