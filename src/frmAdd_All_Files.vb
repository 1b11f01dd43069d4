#Region "IMPORTS DECLARATIONS"
Imports System.ComponentModel
#End Region

#Region "FORM frmAdd_All_Files"
''' <summary>
''' Form that records one new drawing. The user picks a date on the calendar, which the handlers
''' check against the last stored drawing. Then the ball boxes built at load time are validated and
''' the result is pushed into the main form's lists and saved. Date_OK gates Save, and after a save
''' the form either resets for another drawing or closes.
''' </summary>
Public Class frmAdd_All_Files
    Inherits System.Windows.Forms.Form
#Region "FORM Declarations"
    ''' <summary>
    ''' Main window whose lists, combo boxes and save routine this form updates; it is stored before
    ''' InitializeComponent so Load can already read it.
    ''' </summary>
    Dim FormMain As frmMain     'gets passed by mainform when called
    ''' <summary>
    ''' Highest index of TB in use, not a count: 6 for PB (seven boxes, the last for Power Play) and
    ''' 5 for MM (six boxes). Every loop over the boxes runs 0 To this value, so TB(6) is only
    ''' touched when it was created.
    ''' </summary>
    Dim NumberOfBoxesToCreate As Integer
    ''' <summary>
    ''' Becomes True only at the end of a successful MonthCalendar1_DateSelected; Save refuses while
    ''' it is False and sets it back to False when the form stays open for another entry.
    ''' </summary>
    Dim Date_OK As Boolean = False
    ''' <summary>
    ''' Upper bound 6 gives seven slots: 0-4 are the main balls, 5 the Powerball or Mega Ball, 6 the
    ''' Power Play digit. Under MM slot 6 stays Nothing.
    ''' </summary>
    Dim TB(6) As TextBox
#End Region
    Public Sub New(ByVal PassedFormName As frmMain)
        MyBase.New()

        FormMain = PassedFormName

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Reports a failed check on box Index: message box first, then the hint label and focus move
    ''' to the box and its text is selected so typing replaces it. The ErrorProvider text is set
    ''' last, after the focus change, and only a click or text change on that box clears it. Index
    ''' must be a box that was created.
    ''' </summary>
    Public Function ShowErrorAndReset(ByVal Index, ByVal ErrorProviderMessage, ByVal MessageBoxMessage)
        'Display message box with message passed in NewMessage
        MsgBox(MessageBoxMessage, MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
        MoveANdColorLAbels(Index)
        TB(Index).Focus()
        TB(Index).SelectionStart = 0
        If TB(Index).Text <> "" Then TB(Index).SelectionLength = Len(TB(Index).Text)
        'Display messahe in ErrorProvider
        ErrorProvider1.SetError(TB(Index), ErrorProviderMessage)
    End Function
    ''' <summary>
    ''' Array.IndexOf maps the sender back to its slot in TB, so this one handler serves every box
    ''' added in Load.
    ''' </summary>
    Private Sub TextBoxArray_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Integer
        Index = Array.IndexOf(TB, sender)
        MoveANdColorLAbels(Index)

        Dim IndexOfTextBoxCalledThis As Integer
        IndexOfTextBoxCalledThis = Array.IndexOf(TB, sender)
        ErrorProvider1.SetError(TB(IndexOfTextBoxCalledThis), "")

        ' Selecting the whole entry means the next keystroke overwrites the old number instead of
        ' appending, which matters because MaxLength blocks a third digit.
        If sender.text <> "" Then
            sender.SelectionStart = 0
            sender.SelectionLength = Len(sender.Text)
        End If
    End Sub
    ''' <summary>
    ''' Auto-advances once a box holds two characters: focus goes to the next box (or to Save) and
    ''' Label1 moves above it. It runs on every text change, including when code clears a box.
    ''' </summary>
    Private Sub TextBoxArray_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim IndexOfTextBoxCalledThis As Integer
        IndexOfTextBoxCalledThis = Array.IndexOf(TB, sender)
        ErrorProvider1.SetError(sender, "")
        Select Case IndexOfTextBoxCalledThis
            Case Is = 0
                If Len(sender.text) = 2 Then
                    TB(IndexOfTextBoxCalledThis + 1).Focus()
                    Label1.Left = TB(IndexOfTextBoxCalledThis + 1).Left
                    Label1.ForeColor = Color.Yellow
                    Label1.Text = "Enter ball 2 number"
                End If
            Case Is = 1
                If Len(sender.text) = 2 Then
                    TB(IndexOfTextBoxCalledThis + 1).Focus()
                    Label1.Left = TB(IndexOfTextBoxCalledThis + 1).Left
                    Label1.ForeColor = Color.LawnGreen
                    Label1.Text = "Enter ball 3 number"
                End If
            Case Is = 2
                If Len(sender.Text) = 2 Then
                    TB(IndexOfTextBoxCalledThis + 1).Focus()
                    Label1.Left = TB(IndexOfTextBoxCalledThis + 1).Left
                    Label1.ForeColor = Color.Turquoise
                    Label1.Text = "Enter ball 4 number"
                End If
            Case Is = 3
                If Len(sender.Text) = 2 Then
                    TB(IndexOfTextBoxCalledThis + 1).Focus()
                    Label1.Left = TB(IndexOfTextBoxCalledThis + 1).Left
                    Label1.ForeColor = Color.DeepSkyBlue
                    Label1.Text = "Enter ball 5 number"
                End If
            Case Is = 4
                If Len(sender.Text) = 2 Then
                    TB(IndexOfTextBoxCalledThis + 1).Focus()
                    Label1.Left = TB(IndexOfTextBoxCalledThis + 1).Left
                    Label1.ForeColor = Color.Red
                    Label1.Text = "Enter the " & GameInPlay & " number."
                End If
            ' Under MM box 5 is the last box, so focus jumps straight to Save; under PB it moves
            ' on to the Power Play box.
            Case Is = 5
                Select Case gGAME
                    Case Is = "PB"
                        If Len(sender.Text) = 2 Then
                            TB(IndexOfTextBoxCalledThis + 1).Focus()
                            Label1.Left = TB(IndexOfTextBoxCalledThis + 1).Left
                            Label1.ForeColor = Color.White
                            Label1.Text = "Enter POWER-PLAY No.."
                        End If
                    Case Is = "MM"
                        If Len(sender.Text) = 2 Then
                            btnEnterMoreNumbers.Focus()
                            Label1.Left = btnEnterMoreNumbers.Left
                            Label1.ForeColor = Color.Magenta
                            Label1.Text = "Click Enter."
                        End If
                End Select
            ' The Power Play box has MaxLength 1, so any change, even clearing it from btnClear or
            ' after a save, sends focus to Save; those callers focus TB(0) after their loops,
            ' which brings focus back to the first box.
            Case Is = 6
                ' If the user got to the power play box then set button location
                btnEnterMoreNumbers.Focus()
                Label1.Left = btnEnterMoreNumbers.Left
                Label1.ForeColor = Color.Magenta
                Label1.Text = "Click Enter."
        End Select
    End Sub
    ''' <summary>
    ''' Same highlighting as a click, but the error is not cleared here, so the message
    ''' ShowErrorAndReset sets after its Focus call stays visible.
    ''' </summary>
    Private Sub TextBoxArray_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Dim Index As Integer
        Index = Array.IndexOf(TB, sender)
        MoveANdColorLAbels(Index)

        If sender.Text <> "" Then
            sender.SelectionStart = 0
            sender.SelectionLength = Len(sender.Text)
        End If
    End Sub
    ''' <summary>
    ''' F1 in any ball box starts IExplore.exe on the local help page; if the process cannot start,
    ''' the exception is caught and only a message box is shown.
    ''' </summary>
    Private Sub textboxarray_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim intKeyCode As Integer = e.KeyValue
        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Try
                Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Add Keeper.htm")
            Catch ex As Exception
                MsgBox("Error opening help files..." & vbCrLf & vbCrLf & _
                "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & _
                "Check your firewall settings, Restart this program, and try again." & vbCrLf & _
                "ERROR NUMBER = H654C65R54R54", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows the PP caption only for PB, the one game that gets a Power Play box.
    ''' </summary>
    Function LoadGame()
        Select Case gGAME
            Case Is = "PB"
                ' Powerball Drawing Form
                SwitchToPowerball()
            Case Is = "MM"
                ' MegaMillions Drawing Form
                SwitchToMegaMillions()
        End Select
    End Function
    Function SwitchToPowerball()
        lblPP.Visible = True
    End Function
    Function SwitchToMegaMillions()
        lblPP.Visible = False
    End Function
    ''' <summary>
    ''' Reapplies the designer's delays, then gives each created box its tip; it reads TB, so it
    ''' must run after Load has built the boxes. Main balls read "Lottery Ball" Index + 1, e.g.
    ''' TB(2) says Ball 3; index 5 names the Powerball or Mega Ball and index 6 Power Play.
    ''' </summary>
    Function ToolTips()
        ToolTip1.InitialDelay = 100
        ToolTip1.ReshowDelay = 100
        ToolTip1.AutoPopDelay = 1005000
        ToolTip1.ShowAlways = True

        For Index As Integer = 0 To NumberOfBoxesToCreate
            Select Case gGAME
                Case Is = "PB"
                    If Index = 5 Then
                        ToolTip1.SetToolTip(TB(5), "Enter the Powerball Number")
                    ElseIf Index = 6 Then
                        ToolTip1.SetToolTip(TB(6), "Enter the Power Play Number")
                    Else
                        ToolTip1.SetToolTip(TB(Index), "Enter the number for Lottery Ball " & Index + 1)
                    End If
                Case Is = "MM"
                    If Index = 5 Then
                        ToolTip1.SetToolTip(TB(5), "Enter the Mega Ball Number")
                    Else
                        ToolTip1.SetToolTip(TB(Index), "Enter the number for Lottery Ball " & Index + 1)
                    End If
            End Select
        Next
    End Function
    ''' <summary>
    ''' Focuses box Index and puts Label1 above it with that ball's prompt and colour, e.g. Index 3
    ''' gives LemonChiffon and "ball 4". An Index outside 0-6 changes nothing.
    ''' </summary>
    Function MoveANdColorLAbels(ByVal Index)
        Select Case Index
            Case Is = 0
                TB(0).Focus()
                Label1.Left = TB(0).Left
                Label1.ForeColor = Color.Yellow
                Label1.Text = "Enter ball 1 number'"
            Case Is = 1
                TB(1).Focus()
                Label1.Left = TB(1).Left
                Label1.ForeColor = Color.LawnGreen
                Label1.Text = "Enter ball 2 number'"
            Case Is = 2
                TB(2).Focus()
                Label1.Left = TB(2).Left
                Label1.ForeColor = Color.Turquoise
                Label1.Text = "Enter ball 3 number'"
            Case Is = 3
                TB(3).Focus()
                Label1.Left = TB(3).Left
                Label1.ForeColor = Color.LemonChiffon
                Label1.Text = "Enter ball 4 number'"
            Case Is = 4
                TB(4).Focus()
                Label1.Left = TB(4).Left
                Label1.ForeColor = Color.DeepSkyBlue
                Label1.Text = "Enter ball 5 number'"
            Case Is = 5
                TB(5).Focus()
                Label1.Left = TB(5).Left
                Label1.ForeColor = Color.Red
                Select Case gGAME
                    Case Is = "PB"
                        Label1.Text = "Enter the " & GameInPlay & " number."
                    Case Is = "MM"
                        Label1.Text = "Enter the Mega Ball number."
                End Select
            Case Is = 6
                TB(6).Focus()
                Label1.Left = TB(6).Left
                Label1.ForeColor = Color.White
                Label1.Text = "Enter POWER-PLAY No."
        End Select
    End Function
    ''' <summary>
    ''' Builds the ball boxes at run time. The order matters: the game is read,
    ''' NumberOfBoxesToCreate is set, the boxes are created and wired, and only then is ToolTips
    ''' called.
    ''' </summary>
    Private Sub frmAdd_All_Files_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form's tooltips follow whatever the main form's tooltip setting is.
        If FormMain.ToolTip1.Active = True Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
        LoadGame()

        ' Position of the first box; each next box sits 32 pixels to the right, so box 3 lands at
        ' x = 52 + 3 * 32 = 148, y = 32.
        Dim x As Integer = 52
        Dim y As Integer = 32

        Select Case gGAME
            Case Is = "PB"
                NumberOfBoxesToCreate = 6
            Case Is = "MM"
                '  Mega Millions
                NumberOfBoxesToCreate = 5
        End Select

        ' Every box gets the same four handlers, which find the box again through Array.IndexOf,
        ' so no per-box code exists.
        For Index As Integer = 0 To NumberOfBoxesToCreate
            TB(Index) = New TextBox
            TB(Index).Location = New System.Drawing.Point(x + Index * 32, y)

            If Index <= 5 Then TB(Index).MaxLength = 2 Else TB(Index).MaxLength = 1    ' Only allow 2 numbers except for power play which is a slot for a 1 digit number
            TB(Index).AutoSize = False                                  ' See the top of each text box
            ' This colors all contolbox except for the power PLOAREARY controlbox
            If Index <= 4 Then TB(Index).BackColor = System.Drawing.Color.Gainsboro '  Lottery number boxes
            ' Box 6 keeps the default colours here; MonthCalendar1_DateSelected paints it white
            ' once a date is accepted.
            If Index = 5 Then TB(Index).BackColor = System.Drawing.Color.Red '  GameInPlay number box
            ' This sets all text box properties
            If Index <= 4 Then TB(Index).ForeColor = System.Drawing.Color.Blue '  Text
            If Index = 5 Then TB(Index).ForeColor = System.Drawing.Color.White '  Text
            TB(Index).BorderStyle = BorderStyle.None
            TB(Index).Font = New Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
            TB(Index).Name = "txtEnter"
            TB(Index).Size = New System.Drawing.Size(16, 12)
            TB(Index).TabIndex = Index
            TB(Index).Text = ""
            TB(Index).WordWrap = False
            TB(Index).TextAlign = System.Windows.Forms.HorizontalAlignment.Center

            ' The error icon sits at the top right with -10 padding so it overlaps the small 16 by
            ' 12 box instead of the next box.
            ErrorProvider1.SetIconAlignment(TB(Index), ErrorIconAlignment.TopRight)
            ErrorProvider1.SetIconPadding(TB(Index), -10)

            Me.Controls.Add(TB(Index))

            AddHandler TB(Index).Click, New System.EventHandler(AddressOf TextBoxArray_Click)
            AddHandler TB(Index).TextChanged, New System.EventHandler(AddressOf TextBoxArray_TextChanged)
            AddHandler TB(Index).GotFocus, New System.EventHandler(AddressOf TextBoxArray_GotFocus)
            AddHandler TB(Index).KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf textboxarray_keydown)
        Next

        ToolTips()
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Checks the date gate, validates every box in order, rejects repeated main balls, then writes
    ''' the drawing to the main form and saves. The first failing box ends the method through
    ''' ShowErrorAndReset before anything is added to the lists.
    ''' </summary>
    Private Sub btnEnterMoreNumbers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnterMoreNumbers.Click
        Dim Index As Integer
        Dim ordinal As String
        Dim NewMessage As String
        Dim Message As String

        Dim datOLDDateofFirstNumberOnList As System.DateTime

        Dim ThisDayNumber As Integer
        Dim OldDaynumber As Integer

        Dim thisDiff As Integer
        Dim DiffAlloweBetweenDates As Integer

        NewMessage = "ERROR! Only Numbers 0 - 9 accepted"
        ' A disabled program stops the save before any list or combo box is touched.
        If ProgramDisabled Then
            MsgBox("Only registered customers can add new drawings." & vbCrLf & vbCrLf & _
            "If you find this program useful, please register it from the Help Menu on the Main Window.", MsgBoxStyle.Information, "Trial Period has EXPIRED!")
            Exit Sub
        End If

        ' Without an accepted calendar date, DateForNewDrawing may hold a rejected pick, so
        ' nothing is saved until Date_OK is True.
        If Date_OK = False Then
            MsgBox("Enter a DATE for the drawing first.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Label1.Text = "Ender a DATE:"
            Label1.Left = PictureBox1.Left
            Exit Sub
        End If

        'Clear the 2 comboboxes that sort by drawing so they must be recalculated
        ResetAllComboBoxesOnMainForm(FormMain)

        ' The combo-box reset above runs before any ball is checked, so it has already happened
        ' when a box fails below.
        Dim ThisGameInPlay As String = GameInPlay
        'NumberOfBoxesToCreate tells you how many text boxes wfith numbers to check for input.  For PB it is 6 for MM it is 5.
        For Index = 0 To NumberOfBoxesToCreate
            ' This order makes 0= first..etc. corresponding with the lottery ball you are testing not Textbox
            Select Case Index
                ' ordinal is set only for 0-4 and used only in those boxes' messages; messages for
                ' 5 and 6 name the game or Power Play instead.
                Case Is = 0
                    ordinal = "first"
                Case Is = 1
                    ordinal = "second"
                Case Is = 2
                    ordinal = "third"
                Case Is = 3
                    ordinal = "fourth"
                Case Is = 4
                    ordinal = "fifth"
            End Select
            ' First test to see if there is no entry or any characters are not numbers
            If TB(Index).Text = "" Then
                ' Each box is checked in index order: empty, then IsNonIntegerCharacters, then
                ' range, and the first failure returns. NewMessage is the ErrorProvider text,
                ' Message the message box text.
                If Index <= 4 Then Message = "Please enter a number between 1 and " & HighestPossibleLotteryNumber & " for the " & ordinal & " number"
                If Index = 5 Then Message = "Please enter a number between 1 and " & HighestPossiblePowerBallNumber & " for the " & ThisGameInPlay & " number"
                If Index = 6 Then Message = "Please enter a POWER-PLAY number between 2 and 5"
                Call ShowErrorAndReset(Index, NewMessage, Message)
                Exit Sub
            ElseIf IsNonIntegerCharacters(TB(Index).Text, "AllFiles") Then
                If Index <= 4 Then Message = "Please enter a number between 1 and " & HighestPossibleLotteryNumber & " for the " & ordinal & " number"
                If Index = 5 Then Message = "Please enter a number between 1 and " & HighestPossiblePowerBallNumber & " for the " & ThisGameInPlay & " number"
                If Index = 6 Then Message = "Please enter a POWER-PLAY number between 2 and 5"
                Call ShowErrorAndReset(Index, NewMessage, Message)
                Exit Sub
            End If

            ' Ranges are 1 to HighestPossibleLotteryNumber for the main balls, 1 to
            ' HighestPossiblePowerBallNumber for box 5 and 2 to 5 for Power Play. Val turns "07"
            ' into 7, so a leading zero passes, while "0" or "00" fails the lower bound.
            If Index <= 4 Then      ' Test lotto balls 1-5
                If Val(TB(Index).Text) < 1 Or Val(TB(Index).Text) > HighestPossibleLotteryNumber Then
                    If Index <= 4 Then Message = "Please enter a number between 1 and " & HighestPossibleLotteryNumber & " for the " & ordinal & " number"
                    Call ShowErrorAndReset(Index, NewMessage, Message)
                    Exit Sub
                End If
            ElseIf Index = 5 Then  ' Test to see if GameInPlay Ball 6 is within range
                If Val(TB(Index).Text) < 1 Or Val(TB(Index).Text) > HighestPossiblePowerBallNumber Then
                    If Index = 5 Then Message = "Please enter a number between 1 and " & HighestPossiblePowerBallNumber & " in the RED ball for the " & gMoneyBall & " number"
                    Call ShowErrorAndReset(Index, NewMessage, Message)
                    Exit Sub
                End If
            ElseIf Index = 6 Then 'Check for POWER-PLAY numberfValid
                If Val(TB(Index).Text) < 2 Or Val(TB(Index).Text) > 5 Then
                    Message = "Please enter a POWER-PLAY number between 2 and 5"
                    Call ShowErrorAndReset(Index, NewMessage, Message)
                    Exit Sub
                End If
            End If
        Next

        ' Test to see if all numbers are unique in the first 5 text boxes
        For Index = 0 To 4
            ' Every ordered pair is compared, so a repeat is met twice; the outer loop reaches the
            ' lower index first, and that box gets the error. The comparison is of the numeric
            ' values, so "07" and "7" count as the same ball.
            For Index2 As Integer = 0 To 4
                If Index <> Index2 Then
                    ' Now test to see if the same number was entered in more than once box
                    If Val(TB(Index).Text) = Val(TB(Index2).Text) Then
                        Message = "Warning, two boxes may NOT have the same value within the first 5 white boxes!"
                        NewMessage = "Warning, two boxes may NOT have the same value within the first 5 white boxes!"
                        Call ShowErrorAndReset(Index, NewMessage, Message)
                        Exit Sub
                    End If
                End If
            Next
        Next
        ' AllballsTogether starts as Nothing, which VB string concatenation treats as empty.
        Dim AllballsTogether As String
        Dim MAOT As String
        ' Add single drawing into the defined numbers array
        For Index = 0 To 5       ' Skip power play number
            MAOT = TB(Index).Text  ' Make one digit into 2 digit for proper sorting
            Make_It_A_Two_Digit_Number(MAOT)
            AllballsTogether = AllballsTogether & MAOT & ","  ' Put the numbers together with a comma between them
        Next
        RemoveEndComma(AllballsTogether)
        Dim GameInPlayToUse As String
        GameInPlayToUse = gGAME
        ' The new line goes to index 0 of lstAllNumbers: the ball list, " x" plus the Power Play
        ' digit, then the draw date as MM/dd/yyyy. MM has no TB(6), so it writes a fixed x0
        ' instead of reading a box.
        Select Case GameInPlayToUse
            Case Is = "PB"
                ' add to front of rigstered numbers list box Powerball values
                FormMain.lstAllNumbers.Items.Insert(0, AllballsTogether & " x" & TB(6).Text & " " & _
                            Format(CDate(DateForNewDrawing), "MM/dd/yyyy"))
            Case Is = "MM"
                ' add to front of rigstered numbers list box MEGAMILLIONS doesnot have a power play number
                FormMain.lstAllNumbers.Items.Insert(0, AllballsTogether & " x0 " & _
                            Format(CDate(DateForNewDrawing), "MM/dd/yyyy"))
        End Select

        ' With 250 drawings loaded, the count becomes 251 and 251 is inserted at index 250 of both
        ' combo boxes, which is the end of a list holding 1 to 250.
        gTotalDrawingsLoaded = gTotalDrawingsLoaded + 1
        FormMain.TotalRows.Text = gTotalDrawingsLoaded & " Drawings"
        ' Insert the new integer into all numbers list box as well as the new number drawing into Defined DRawing drop dowN BOX
        FormMain.cboNumDrawToAverage.Items.Insert(gTotalDrawingsLoaded - 1, gTotalDrawingsLoaded)
        FormMain.cbo6.Items.Insert(gTotalDrawingsLoaded - 1, gTotalDrawingsLoaded)
        ' Both lists and combo boxes are updated before FinishingAddingNewAllNumbers and SaveFile
        ' run, so those two see the new drawing.
        FormMain.FinishingAddingNewAllNumbers()
        FormMain.SaveFile()

        OldDaynumber = FormMain.lstKeepers.Items.Count

        ' AllNumbers(0, 7) is read as a DateTime and used as the date of the last drawing, here
        ' and in both calendar handlers.
        datOLDDateofFirstNumberOnList = AllNumbers(0, 7)

        ThisDayNumber = datOLDDateofFirstNumberOnList.DayOfWeek
        thisDiff = DifferenceInDates(datOLDDateofFirstNumberOnList, Now)

        Const Friday As Integer = 5
        Const Saturday As Integer = 6
        Const Tuesday As Integer = 2
        Const Wednesday As Integer = 3


        ' The allowed gap follows the draw pattern: after Friday or Saturday the next draw is 4
        ' days later (Tuesday or Wednesday), after Tuesday or Wednesday it is 3 days later (Friday
        ' or Saturday). Any other weekday leaves the gap at 0.
        If ThisDayNumber = Friday Then DiffAlloweBetweenDates = 4
        If ThisDayNumber = Saturday Then DiffAlloweBetweenDates = 4
        If ThisDayNumber = Tuesday Then DiffAlloweBetweenDates = 3
        If ThisDayNumber = Wednesday Then DiffAlloweBetweenDates = 3
        ' When more than one draw interval separates that date from Now, the form stays open,
        ' clears the boxes and asks for a new date; otherwise it opens the matching-numbers form
        ' and closes.
        If thisDiff > DiffAlloweBetweenDates Then
            'Clean out text boxes
            For Index = 0 To NumberOfBoxesToCreate
                TB(Index).Text = ""
            Next
            Me.Text = "Last drawing entered:= " & datOLDDateofFirstNumberOnList.ToLongDateString
            TB(0).Focus()
            Label1.Left = TB(0).Left
            Label1.ForeColor = Color.Yellow
            Label1.Text = "*** Enter Next Drawing ***"

            Date_OK = False             '  Make them select another date before they can add a new combination of numbers
            CallBeeper()                    '  Verify end of enty of last drawing

            Exit Sub
        Else
            ' Load and show Frequent Matching Numbers Form with variable NewNumvers=True so form will make changes to display
            FormMain.LoadFormMatchingNumbers("NewNumbers")
            ' Closing raises the Closed event, which restores the main window.
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Opens the date picker with the expected next draw date already selected: a last drawing on
    ''' Saturday gives Saturday + 4 = Wednesday, one on Wednesday gives Wednesday + 3 = Saturday.
    ''' For any other weekday DateTemporary stays at the DateTime default. The form grows to 394 by
    ''' 192 to show the calendar.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim datOLDDateofFirstNumberOnList As System.DateTime
        Dim DateTemporary As datetime
        Dim ThisDayNumber As Integer

        Const Friday As Integer = 5
        Const Saturday As Integer = 6
        Const Tuesday As Integer = 2
        Const Wednesday As Integer = 3

        datOLDDateofFirstNumberOnList = AllNumbers(0, 7)

        ThisDayNumber = datOLDDateofFirstNumberOnList.DayOfWeek
        If ThisDayNumber = Friday OrElse ThisDayNumber = Saturday Then
            DateTemporary = DateAdd(DateInterval.Day, 4, datOLDDateofFirstNumberOnList)
        End If

        If ThisDayNumber = Tuesday OrElse ThisDayNumber = Wednesday Then
            DateTemporary = DateAdd(DateInterval.Day, 3, datOLDDateofFirstNumberOnList)
        End If
        ' A last drawing on another weekday has no next draw day here; the calendar shows the day after it.
        If DateTemporary = Nothing Then DateTemporary = DateAdd(DateInterval.Day, 1, datOLDDateofFirstNumberOnList)
        PictureBox1.Visible = False
        Label4.Visible = False
        Label2.Text = "Select the date in PURPLE for this drawing"
        ErrorProvider1.SetError(Label2, "Please select the date colored in PURPLE.")
        MonthCalendar1.SetDate(DateTemporary)
        btnClear.Enabled = False
        btnEnterMoreNumbers.Enabled = False
        Me.BackColor = System.Drawing.Color.DarkGray
        ' Boxes are disabled and greyed until a date is accepted; MonthCalendar1_DateSelected
        ' enables and recolours them.
        For i As Integer = 0 To NumberOfBoxesToCreate
            TB(i).Enabled = False
            TB(i).BackColor = Color.DarkGray
        Next
        Me.Size = New Size(394, 192)
        MonthCalendar1.Visible = True
        ErrorProvider1.SetError(PictureBox1, "")
    End Sub
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim Index As Integer
        For Index = 0 To NumberOfBoxesToCreate
            TB(Index).Text = ""
            ErrorProvider1.SetError(TB(Index), "")
        Next
        ErrorProvider1.SetError(PictureBox1, "")
        TB(0).Focus()
    End Sub
    ''' <summary>
    ''' Whatever way this form closes, the main window returns to its normal state.
    ''' </summary>
    Private Sub frmAdd_All_Files_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        FormMain.WindowState = FormWindowState.Normal    ' Make it normal
    End Sub
    ''' <summary>
    ''' Checks a picked date in three steps: later than the last drawing, right weekday for the
    ''' game, and no later than the next draw. Each failure shows a message, moves the calendar back
    ''' to DateTemporary and returns with Date_OK still False; only a date that passes all three
    ''' enables the boxes.
    ''' </summary>
    Private Sub MonthCalendar1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        ' First find number of values days allowed for this drawing
        Const Friday As Integer = 5
        Const Saturday As Integer = 6
        Const Tuesday As Integer = 2
        Const Wednesday As Integer = 3

        Dim DiffAlloweBetweenDates As Integer
        Dim datOld As datetime
        Dim ThisDayNumber As Integer
        Dim OldDayNumber As Integer
        Dim DateTemporary As datetime
        Dim thisDiff As Integer
        Dim StringDesiredDate As String
        Date_OK = False

        '  Test to se if the date entered is later than the previous drawing
        OldDayNumber = e.Start.DayOfWeek
        ' OldDayNumber holds the weekday of the picked date e.Start, while ThisDayNumber holds the
        ' weekday of the last drawing.
        datOld = AllNumbers(0, 7)
        ThisDayNumber = datOld.DayOfWeek
        If ThisDayNumber = Friday Then DiffAlloweBetweenDates = 4
        If ThisDayNumber = Saturday Then DiffAlloweBetweenDates = 4
        If ThisDayNumber = Tuesday Then DiffAlloweBetweenDates = 3
        If ThisDayNumber = Wednesday Then DiffAlloweBetweenDates = 3
        If ThisDayNumber = Friday OrElse ThisDayNumber = Saturday Then
            DateTemporary = DateAdd(DateInterval.Day, 4, datOld)
        End If
        If ThisDayNumber = Tuesday OrElse ThisDayNumber = Wednesday Then
            DateTemporary = DateAdd(DateInterval.Day, 3, datOld)
        End If
        If DateTemporary = Nothing Then DateTemporary = DateAdd(DateInterval.Day, 1, datOld)


        ' DateForNewDrawing is written before any check, so a rejected pick still overwrites it;
        ' Save reads it only once Date_OK is True.
        DateForNewDrawing = e.Start.ToShortDateString
        ' Newly selected date vs the date of the last drawing
        If CDate(DateForNewDrawing) <= datOld Then
            MsgBox("Date entered is eariler than date of last drawing " & datOld & "." & vbCrLf & vbCrLf & _
            "Please selsct a date later than " & datOld & " for this drawing." & vbCrLf & vbCrLf & _
            "Please select the date colored in PURPLE.", MsgBoxStyle.Critical, "Invalid Date")
            ErrorProvider1.SetError(Label2, "Please select the date colored in PURPLE.")
            Label2.Text = "Please select the date colored in PURPLE."
            MonthCalendar1.SetDate(DateTemporary)
            Exit Sub
        End If

        '   Test to see if day of the week of a date selected is correct for game being played
        Select Case gGAME
            Case Is = "PB"
                ' The test is True only for days other than Wednesday and Saturday: Wednesday
                ' gives True Xor True = False, Saturday False Xor False = False, and Thursday
                ' False Xor True = True.
                If (OldDayNumber = Wednesday) Xor (OldDayNumber <> Saturday) Then
                    MsgBox("Dates only allowed for a Wednesday or Saturday." & vbCrLf & vbCrLf & _
                    "Please select a Wednesday or a Saturday for this drawing." & vbCrLf & vbCrLf & _
                    "Please select the date colored in PURPLE.", MsgBoxStyle.Critical, "Invalid Date")
                    ErrorProvider1.SetError(Label2, "Please select the date colored in PURPLE.")
                    Label2.Text = "Please select the date colored in PURPLE."
                    MonthCalendar1.SetDate(DateTemporary)
                    lblOnRight.Text = "<---------------Please select the date colored in PURPLE."
                    lblOnRight.Visible = True
                    Exit Sub
                End If
            Case Is = "MM"
                ' Same pattern for MM: Tuesday gives True Xor True and Friday False Xor False,
                ' both False, so only those two days pass.
                If (OldDayNumber = Tuesday) Xor (OldDayNumber <> Friday) Then
                    MsgBox("Dates only allowed for a Tuesday or Friday." & vbCrLf & vbCrLf & _
                    "Please select a Tuesday or a Friday for this drawing." & vbCrLf & vbCrLf & _
                    "Please select the date colored in PURPLE.", MsgBoxStyle.Critical, "Invalid Date")
                    ErrorProvider1.SetError(Label2, "Please select the date colored in PURPLE.")
                    Label2.Text = "Please select the date colored in PURPLE."
                    MonthCalendar1.SetDate(DateTemporary)
                    lblOnRight.Text = "<---------------Please select the date colored in PURPLE."
                    lblOnRight.Visible = True
                    Exit Sub
                End If
        End Select
        ' DifferenceInDates from the last drawing to the pick is compared with the 3 or 4 day
        ' allowance, so a pick beyond the next draw day is sent back to the purple date.
        thisDiff = DifferenceInDates(datOld, DateForNewDrawing)
        If thisDiff > DiffAlloweBetweenDates Then
            StringDesiredDate = "You have selected a drawing to far into the future of the last drawing in the database!" & vbCrLf & vbCrLf & _
            "The last drawing in the database is:  " & ChrW(34) & datOld.ToLongDateString & ChrW(34) & vbCrLf & vbCrLf & _
            "You need to select a drawing for: " & ChrW(34) & DateTemporary.ToLongDateString
            StringDesiredDate = StringDesiredDate & ChrW(34) & vbCrLf & vbCrLf & _
            "Please select the Date colored in Purple for this drawing."

            ' For PB only a last drawing on Wednesday or Saturday gets the message; for MM only
            ' one on Tuesday or Friday. Any other weekday returns silently, still with Date_OK
            ' False.
            Select Case gGAME
                Case Is = "PB"
                    If ThisDayNumber = Wednesday Then
                        MonthCalendar1.SetDate(DateTemporary)
                        MsgBox(StringDesiredDate, MsgBoxStyle.Information, "The Lottery Picker 2007")
                        ErrorProvider1.SetError(Label2, "Select the date colored in PURPLE for this drawing.")
                        Label2.Text = "Select the date colored in PURPLE for this drawing."
                        lblOnRight.Text = "Select the date colored in PURPLE for this drawing."
                        Label2.Visible = True
                        lblOnRight.Visible = True
                        Exit Sub
                    ElseIf ThisDayNumber = Saturday Then
                        MonthCalendar1.SetDate(DateTemporary)
                        MsgBox(StringDesiredDate, MsgBoxStyle.Information, "The Lottery Picker 2007")
                        ErrorProvider1.SetError(Label2, "Select the date colored in PURPLE for this drawing.")
                        Label2.Text = "Select the date colored in PURPLE for this drawing."
                        lblOnRight.Text = "Select the date colored in PURPLE for this drawing."
                        Label2.Visible = True
                        lblOnRight.Visible = True
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Case Is = "MM"
                    If ThisDayNumber = Tuesday Then
                        MonthCalendar1.SetDate(DateTemporary)
                        MsgBox(StringDesiredDate, MsgBoxStyle.Information, "The Lottery Picker 2007")
                        ErrorProvider1.SetError(Label2, "Select the date colored in PURPLE for this drawing.")
                        Label2.Text = "Select the date colored in PURPLE for this drawing."
                        lblOnRight.Text = "Select the date colored in PURPLE for this drawing."
                        Label2.Visible = True
                        lblOnRight.Visible = True
                        Exit Sub
                    ElseIf ThisDayNumber = Friday Then
                        MonthCalendar1.SetDate(DateTemporary)
                        MsgBox(StringDesiredDate, MsgBoxStyle.Information, "The Lottery Picker 2007")
                        ErrorProvider1.SetError(Label2, "Select the date colored in PURPLE for this drawing.")
                        Label2.Text = "Select the date colored in PURPLE for this drawing."
                        lblOnRight.Text = "Select the date colored in PURPLE for this drawing."
                        Label2.Visible = True
                        lblOnRight.Visible = True
                        Exit Sub
                    Else
                        Exit Sub
                    End If
            End Select
        End If
        ' From here the date is accepted: boxes are enabled and recoloured, the form shrinks back
        ' to 394 by 96, the calendar is hidden and the title shows the chosen date.
        Date_OK = True
        For Index As Integer = 0 To NumberOfBoxesToCreate
            TB(Index).Enabled = True
            TB(Index).BackColor = System.Drawing.Color.Gainsboro
        Next
        ' TB(6) exists only under PB.
        If gGAME = "PB" Then
            TB(6).BackColor = System.Drawing.Color.White
        End If
        TB(0).Focus()
        Label1.Left = TB(0).Left
        Label1.ForeColor = Color.Yellow
        Label1.Text = "Enter ball 1 number"
        lblOnRight.Visible = False
        PictureBox1.Visible = True      ' Allow the user to select a new date
        Label4.Visible = True      ' Allow the user to select a new date
        ' The loop above painted box 5 Gainsboro along with the others, so it is set back to red
        ' here.
        TB(5).BackColor = System.Drawing.Color.Red      '  This is for the GameInPlay number box
        Me.Size = New Size(394, 96)
        btnClear.Enabled = True
        btnEnterMoreNumbers.Enabled = True
        ErrorProvider1.SetError(Label2, "")
        ' With ScrollChange set to 1, the calendar's arrows move one month at a time.
        MonthCalendar1.ScrollChange = 1
        Me.Text = e.Start.ToLongDateString
        MonthCalendar1.Hide()
        TB(0).Focus()
    End Sub
    ''' <summary>
    ''' Clicking the Date caption opens the calendar just as the icon does.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        PictureBox1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Label1 follows focus onto Save, whether it arrives by Tab or by auto-advance from the last
    ''' box.
    ''' </summary>
    Private Sub btnEnterMoreNumbers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnterMoreNumbers.GotFocus
        Label1.Left = btnEnterMoreNumbers.Left
        Label1.ForeColor = Color.Magenta
        Label1.Text = "Click Save."
    End Sub

    Private Sub btnClear_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.GotFocus
        Label1.Left = btnClear.Left
        Label1.ForeColor = Color.Magenta
        Label1.Text = "Start Over."
    End Sub

    ''' <summary>
    ''' F1 on the form opens the general add-drawing page, while the boxes, Save and the calendar
    ''' open Add Keeper.htm instead.
    ''' </summary>
    Private Sub frmAdd_All_Files_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim intKeyCode As Integer = e.KeyValue
        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Try
                Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\AddDrawing.htm")
            Catch ex As Exception
                MsgBox("Error opening help files..." & vbCrLf & vbCrLf & _
                "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & _
                "Check your firewall settings, Restart this program, and try again." & vbCrLf & _
                "ERROR NUMBER = H654CWEFWEFHK54", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
            End Try
        End If
    End Sub
    Private Sub btnEnterMoreNumbers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnEnterMoreNumbers.KeyDown
        Dim intKeyCode As Integer = e.KeyValue
        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Try
                Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Add Keeper.htm")
            Catch ex As Exception
                MsgBox("Error opening help files..." & vbCrLf & vbCrLf & _
                "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & _
                "Check your firewall settings, Restart this program, and try again." & vbCrLf & _
                "ERROR NUMBER = HSCOOEMC579", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
            End Try
        End If
    End Sub
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
    End Sub

    Private Sub MonthCalendar1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MonthCalendar1.KeyDown
        Dim intKeyCode As Integer = e.KeyValue
        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Try
                Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Add Keeper.htm")
            Catch ex As Exception
                MsgBox("Error opening help files..." & vbCrLf & vbCrLf & _
                "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & _
                "Check your firewall settings, Restart this program, and try again." & vbCrLf & _
                "ERROR NUMBER = HHD45C3S2D154", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
            End Try
        End If
    End Sub

End Class
#End Region
