Partial Public Class frmAddKeeperNumbers

    Public Sub New(ByVal PassedFormName As frmMain)
        MyBase.New()

        FormMain = PassedFormName
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " DIMS "

    '**********************   DIMENSIONS ***********************************
    Dim FormMain As frmMain
    ''' <summary>
    ''' Slots 0 to 4 hold the five main balls and slot 5 holds the bonus ball. The Load handler
    ''' fills the array, so any code that touches TB before Load runs finds Nothing. The handlers
    ''' find their box with Array.IndexOf, so this order is the order of entry.
    ''' </summary>
    Dim TB(5) As TextBox  'textbox array

    '//////////////////////////       EVENT SUBS         //////////////////////////////
#End Region

#Region " SHOW ERROR AND RESET "

    'sub that marks the box with the error and puts the focus on it.
    Public Function ShowErrorAndReset(ByVal Index, ByVal ErrorProviderMessage, ByVal MessageBoxMessage)

        ' The message box is modal. The label only moves, the focus only returns and the error
        ' icon only appears after the user dismisses it. Index must be 0 to 5: other values match
        ' no case in MoveANdColorLAbels, but TB(Index) would throw.
        MsgBox(MessageBoxMessage, MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
        MoveANdColorLAbels(Index)
        TB(Index).Focus()
        ' Selecting the whole entry lets the next keystroke replace the bad value. An empty box
        ' has nothing to select, so the length is set only when there is text.
        TB(Index).SelectionStart = 0
        If TB(Index).Text <> "" Then TB(Index).SelectionLength = Len(TB(Index).Text)
        ' The error icon stays until that box's text changes, because TextChanged clears it, or
        ' until Clear is pressed.
        ErrorProvider1.SetError(TB(Index), ErrorProviderMessage)

    End Function

#End Region

#Region " TEXTBOX ARRAY EVENT HANDLER "

    ''' <summary>
    ''' Shares its body with the GotFocus handler, so clicking a box that already has focus still
    ''' re-selects its text and re-places the prompt label.
    ''' </summary>
    Private Sub TextBoxArray_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'highlight the selected number in the textbox
        'move the number one level up.

        Dim index As Integer = Array.IndexOf(TB, sender)
        MoveANdColorLAbels(index)
        ' sender is typed Object, so Text, SelectionStart and SelectionLength are late-bound and
        ' resolved at run time.
        If sender.Text <> "" Then
            sender.SelectionStart = 0
            sender.SelectionLength = Len(sender.Text)
        End If
    End Sub

    'handles the textbox array
    Private Sub TextBoxArray_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(TB, sender)                    'find out which text box has changed
        ' Any edit clears this box's error icon, so a corrected value loses its mark as soon as it
        ' is typed.
        ErrorProvider1.SetError(sender, "")

        ' A length of 2 is the MaxLength set in Load, so a full box means the ball is finished and
        ' focus moves on. Only indexes 0 to 4 have a next box to move to.
        If index <= 4 Then                                                  'numbers 1-2, 2-3, 3-4, 4-5, executed here
            If Len(sender.text) = 2 Then
                TB(index + 1).Focus()                                       'if condition is met then move to next text box
            End If
        End If

        ' Moving focus to the next box runs its GotFocus handler, which sets the label through
        ' MoveANdColorLAbels. The case below then sets the label again, so its colour and text are
        ' what stay on screen. For example, typing 12 into box 0 leaves a yellow "Enter ball 2
        ' number'" over box 1.
        Select Case index
            Case 0
                If Len(sender.text) = 2 Then
                    TB(index + 1).Focus()
                    Label1.Left = TB(index + 1).Left
                    Label1.ForeColor = Color.Yellow
                    Label1.Text = "Enter ball 2 number'"
                End If

            Case 1
                If Len(sender.text) = 2 Then
                    TB(index + 1).Focus()
                    Label1.Left = TB(index + 1).Left
                    Label1.ForeColor = Color.LawnGreen
                    Label1.Text = "Enter ball 3 number'"
                End If

            Case 2
                If Len(sender.text) = 2 Then
                    TB(index + 1).Focus()
                    Label1.Left = TB(index + 1).Left
                    Label1.ForeColor = Color.Turquoise
                    Label1.Text = "Enter ball 4 number'"
                End If

            Case 3
                If Len(sender.text) = 2 Then
                    TB(index + 1).Focus()
                    Label1.Left = TB(index + 1).Left
                    Label1.ForeColor = Color.DeepSkyBlue
                    Label1.Text = "Enter ball 5 number'"
                End If

            Case 4

                If Len(sender.text) = 2 Then
                    TB(index + 1).Focus()
                    Label1.Left = TB(index + 1).Left
                    Label1.ForeColor = Color.Red
                    ' GameInPlay is read when the fifth box fills, so the prompt names whatever
                    ' game is current at that moment.
                    Label1.Text = "Enter the " & GameInPlay & " number."
                End If

            ' Filling the bonus box focuses Save, whose GotFocus handler writes "Click Save."; the
            ' lines after it then overwrite that with "Click Enter." in magenta.
            Case 5
                If Len(sender.text) = 2 Then
                    btnEnterMoreNumbers.Focus()
                    Label1.Left = btnEnterMoreNumbers.Left
                    Label1.ForeColor = Color.Magenta
                    Label1.Text = "Click Enter."
                End If
        End Select

    End Sub

    Private Sub TextBoxArray_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        'highlight the selected number in the textbox
        'move the number one level up.

        Dim index As Integer = Array.IndexOf(TB, sender)

        ' Tabbing into a filled box selects its contents, so with MaxLength 2 the user can retype
        ' without deleting first.
        MoveANdColorLAbels(index)
        If sender.Text <> "" Then
            sender.SelectionStart = 0
            sender.SelectionLength = Len(sender.Text)
        End If
    End Sub

    Private Sub textboxarray_keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The designer leaves KeyPreview unset, so the form's own KeyDown does not see keys
        ' pressed in a box. Each box therefore handles F1 itself, as the form and the Save button
        ' do.
        Select Case e.KeyValue
            Case Keys.F1
                Try
                    ' The help page path is built from ProgramPath. If the process cannot be
                    ' started, the exception is caught and shown; each of the three F1 handlers
                    ' puts a different code in its message.
                    System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Add Keeper.htm")
                Catch ex As Exception
                    MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings, Restart this program, and try again." & vbCrLf & "ERROR NUMBER = H6C1C5E4C1W54", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
                    Exit Sub
                End Try
        End Select
    End Sub

#End Region

#Region " MOVE AND COLOR LABELS "
    'sub that makes the ball number label move and change colors.
    Public Function MoveANdColorLAbels(ByVal Index)
        ' All prompt placement goes through here: focus the box, slide Label1 over it, then set
        ' its colour and text. It is called from ShowErrorAndReset, Click and GotFocus. An index
        ' outside 0 to 5 does nothing.
        Select Case Index
            Case 0
                TB(0).Focus()
                Label1.Left = TB(0).Left
                Label1.ForeColor = Color.Yellow
                Label1.Text = "Enter ball 1 number"
            Case 1
                TB(1).Focus()
                Label1.Left = TB(1).Left
                Label1.ForeColor = Color.LawnGreen
                Label1.Text = "Enter ball 2 number"
            Case 2
                TB(2).Focus()
                Label1.Left = TB(2).Left
                Label1.ForeColor = Color.Turquoise
                Label1.Text = "Enter ball 3 number"
            Case 3
                TB(3).Focus()
                Label1.Left = TB(3).Left
                Label1.ForeColor = Color.LemonChiffon
                Label1.Text = "Enter ball 4 number"
            Case 4
                TB(4).Focus()
                Label1.Left = TB(4).Left
                Label1.ForeColor = Color.DeepSkyBlue
                Label1.Text = "Enter ball 5 number"
            Case 5
                TB(5).Focus()
                Label1.Left = TB(5).Left
                Label1.ForeColor = Color.Red
                Label1.Text = "Enter the " & GameInPlay & " number."

        End Select
    End Function

#End Region

#Region " CHANGE ANY TEXT BOX TO YELLOW "
    Public Function ChangeAnyTextBoxTOYellow(ByVal BoxNumber)
        Select Case BoxNumber

            Case 0
            Case 1
            Case 2
            Case 3
            Case 4
            Case 5
        End Select
    End Function

#End Region

#Region " TOOL TIPS "
    'PROCEDURE THAT BUILDS TOOLTIPS ON RUNTIME
    Public Function ToolTips()
        ' The delays are in milliseconds. 100 makes tips appear and reappear almost at once, and
        ' 1005000 keeps a tip up for about 16.75 minutes.
        ToolTip1.InitialDelay = 100
        ToolTip1.ReshowDelay = 100
        ToolTip1.AutoPopDelay = 1005000
        ' ShowAlways lets tips show even while this form is not the active window.
        ToolTip1.ShowAlways = True
        Dim MoneyBallName As String = gMoneyBall
        Dim i As Integer

        ' Boxes 0 to 4 read "Lottery Ball 1" to "Lottery Ball 5" through i + 1, and box 5 uses the
        ' name in gMoneyBall. This needs TB to be filled, which is why Load calls it last.
        For i = 0 To 5
            Select Case i
                Case 5
                    ToolTip1.SetToolTip(TB(5), "Pick a " & MoneyBallName & " Number")
                Case Else
                    ToolTip1.SetToolTip(TB(i), "Pick a number for Lottery Ball " & i + 1)
            End Select
        Next i
    End Function

#End Region

#Region " LOAD FORM "

    Private Sub frmAddKeeperNumbers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'forces coordinated tooltips
        If FormMain.ToolTip1.Active = True Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
        Dim LoadPosLeft As Double
        Dim LoadPosTop As Double
        LoadPosTop = 32

        Dim i As Integer
        For i = 0 To 5
            ' Boxes sit 32 px apart starting at x = 51 (51, 83, 115, 147, 179, 211) on y = 32.
            ' Each is 16 px wide, which leaves 16 px gaps. The Double is narrowed to Integer for
            ' Point.
            LoadPosLeft = 51 + i * 32
            TB(i) = New TextBox
            TB(i).Location = New Point(LoadPosLeft, LoadPosTop)
            ' The length-2 test in TextChanged relies on this limit for auto-advance.
            TB(i).MaxLength = 2
            TB(i).AutoSize = False
            If i <= 4 Then TB(i).BackColor = Color.Gainsboro
            If i = 5 Then TB(i).BackColor = Color.Red
            If i <= 4 Then TB(i).ForeColor = Color.Blue
            If i = 5 Then TB(i).ForeColor = Color.White
            TB(i).BorderStyle = BorderStyle.None
            TB(i).Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            ' All six boxes share one name, so no code may look a box up by name; the handlers use
            ' the array position.
            TB(i).Name = "txtEnter"
            TB(i).Size = New Size(16, 12)
            ' Tab order runs ball 1 to the bonus ball (0 to 5), then on to Save (78) and Clear
            ' (79).
            TB(i).TabIndex = i
            TB(i).Text = ""
            TB(i).WordWrap = False
            TB(i).TextAlign = HorizontalAlignment.Center
            'tighten error provider things up.
            ErrorProvider1.SetIconAlignment(TB(i), ErrorIconAlignment.TopRight)
            ' The negative padding pulls the icon onto the box's top-right corner, so it does not
            ' spill far into the 16 px gap.
            ErrorProvider1.SetIconPadding(TB(i), -10)

            Me.Controls.Add(TB(i))
            ' The boxes are built at run time, so their handlers are wired here, and all six share
            ' the same four handlers.
            AddHandler TB(i).Click, AddressOf TextBoxArray_Click
            AddHandler TB(i).TextChanged, AddressOf TextBoxArray_TextChanged
            AddHandler TB(i).GotFocus, AddressOf TextBoxArray_GotFocus
            AddHandler TB(i).KeyDown, AddressOf textboxarray_keydown
        Next

        ' In edit mode, the main list's selected line is split on single spaces and the first six
        ' pieces go into the boxes. For example, "03 12 19 27 44 08" puts "03" in box 0 and "08"
        ' in box 5. A line with fewer than six pieces throws here.
        If EditRequest = True Then
            Dim keeperline As String = FormMain.lstKeepers.SelectedItem
            Dim stringarray As String()
            stringarray = Split(keeperline, " ")
            Dim Count As Integer
            For Count = 0 To 5
                TB(Count).Text = stringarray(Count)
            Next
        End If
        ToolTips()
    End Sub

#End Region

#Region " BUTTON ENTER MORE NUMBERS "

    Private Sub btnEnterMoreNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterMoreNumbers.Click
        ' When ProgramDisabled is set, nothing is validated or saved; control passes to the main
        ' form's info routine.
        If ProgramDisabled Then
            FormMain.UnRegisteredUserInfo()
            Exit Sub
        End If
        Dim TBPosition As String
        Dim Msg1 As String = "ERROR! Only Numbers 0 - 9 accepted"
        Dim MsgBoxMessage As String

        'KEY PARTS ARE FOUND IN MODULE 1.
        'reset all combo boxes on main form to the default.
        ResetAllComboBoxesOnMainForm(FormMain)
        Dim MoneyBallName As String = gMoneyBall
        'VERIFY TEXTBOX HAS NUMBER IN IT.
        Dim i As Integer

        'PICK A NUMBER FOR EACH LOTTERY BALL.
        For i = 0 To 5
            ' TBPosition is named only for the five main balls. Bonus-ball messages use
            ' MoneyBallName instead.
            Select Case i
                Case 0
                    TBPosition = "first"
                Case 1
                    TBPosition = "second"
                Case 2
                    TBPosition = "third"
                Case 3
                    TBPosition = "fourth"
                Case 4
                    TBPosition = "fifth"
                Case 5
            End Select

            ' Each box is checked in order: empty, then non-digit characters, then range. The
            ' first failure marks the box and exits, so the boxes after it go unchecked. Msg1
            ' becomes the error icon's tooltip.
            If TB(i).Text = "" Then
                If i <= 4 Then MsgBoxMessage = "Please enter a number between 1 and " & HighestPossibleLotteryNumber & " for the " & TBPosition & " number"
                If i = 5 Then MsgBoxMessage = "Please enter a number between 1 and " & HighestPossiblePowerBallNumber & " for the " & MoneyBallName & " number"

                ShowErrorAndReset(i, Msg1, MsgBoxMessage)
                Exit Sub
            End If

            If IsNonIntegerCharacters(TB(i).Text, "AllFiles") = True Then
                If i <= 4 Then MsgBoxMessage = "Please enter a number between 1 and " & HighestPossibleLotteryNumber & " for the " & TBPosition & " number"
                If i = 5 Then MsgBoxMessage = "Please enter a number between 1 and " & HighestPossiblePowerBallNumber & " for the " & MoneyBallName & " number"

                ShowErrorAndReset(i, Msg1, MsgBoxMessage)
                Exit Sub
            End If

            If i <= 4 Then  'the first five balls
                ' Val reads the text that passed the digit check. For example, "00" gives 0, which
                ' is below 1 and rejected. The bonus ball is checked against its own limit,
                ' HighestPossiblePowerBallNumber.
                If Val(TB(i).Text) < 1 Or Val(TB(i).Text) > HighestPossibleLotteryNumber Then
                    If i <= 4 Then MsgBoxMessage = "Please enter a number between 1 and " & HighestPossibleLotteryNumber & " for the " & TBPosition & " number"

                    ShowErrorAndReset(i, Msg1, MsgBoxMessage)
                    Exit Sub
                End If
            ElseIf i = 5 Then   'the money ball
                If Val(TB(i).Text) < 1 Or Val(TB(i).Text) > HighestPossiblePowerBallNumber Then
                    If i = 5 Then MsgBoxMessage = "Please enter a number between 1 and " & HighestPossiblePowerBallNumber & " for the " & MoneyBallName & " number"

                    ShowErrorAndReset(i, Msg1, MsgBoxMessage)
                    Exit Sub
                End If
            End If
        Next i
        'CHECKS FOR DUPLICATES AMONG TEXT BOXES.
        Dim IndexTwo As Integer
        ' Only the five main boxes are compared, so the bonus ball may repeat a main number.
        ' The numbers are compared, so 7 and 07 are the same ball. Because i scans from 0, the
        ' lower-indexed box of a pair is flagged: if boxes 1 and 3 both hold 17, box 1 is marked.
        For i = 0 To 4
            For IndexTwo = 0 To 4
                If i <> IndexTwo Then
                    If Val(TB(i).Text) = Val(TB(IndexTwo).Text) Then
                        MsgBoxMessage = "Warning, two boxes may NOT have the same value within the first 5 white boxes!"
                        Msg1 = "Warning, two boxes may NOT have the same value within the first 5 white boxes!"
                        ShowErrorAndReset(i, Msg1, MsgBoxMessage)
                        Exit Sub
                    End If
                End If
            Next
        Next
        ' NewKeeper starts as Nothing, which & treats as an empty string. Each box adds its text,
        ' passed through Make_It_A_Two_Digit_Number, plus a space, and Trim drops the final space,
        ' giving for example "03 12 19 27 44 08".
        Dim NewKeeper As String

        'makes each text box a two digit string and joins them with spaces into one string.
        For i = 0 To 5
            NewKeeper = NewKeeper & Make_It_A_Two_Digit_Number(TB(i).Text) & " "
        Next
        NewKeeper = Trim(NewKeeper)

        ' The row is put in order first, as the keeper rows are, so a row typed in another order
        ' is found too. Nothing is written when a match is found.
        PutStringsInOrderLowToHightest(NewKeeper)

        If FormMain.FoundMatchingRowInKeepersBox(NewKeeper) = True Then
            MsgBox("That number has already been selected and will not be added.", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If


        'adds the new entry to the listbox straight from the text box using a different method.
        Dim PositionHolder As Integer
        Dim MsgBoxMessage2 As String = "New Number Added!"

        ' An edit removes the selected entry and inserts the new line at the same index, so the
        ' entry keeps its place in the list. An add goes through the main form's own add routine.
        If EditRequest = True Then
            PositionHolder = FormMain.lstKeepers.SelectedIndex
            FormMain.lstKeepers.Items.Remove(FormMain.lstKeepers.SelectedItem)
            FormMain.lstKeepers.Items.Insert(PositionHolder, NewKeeper)
            MsgBoxMessage2 = "Number Updated!"
        Else
            FormMain.Add_A_space_after_each_5_rows(NewKeeper)
        End If

        ' The list is written to file only after it has changed. The current keeper file name is
        ' then stored with SaveSetting so it can be found again.
        FormMain.WriteKeepersToFile()
        SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", gKeeperFile)

        Dim currentnumber As Integer
        ' The counter label ends in " Keepers", 8 characters. For example, "12 Keepers" has length
        ' 10, Mid takes 2 characters to give "12", and the label becomes "13 Keepers".
        Dim length As Integer

        'finds out how long the number of keepers field is on the main form.
        length = Len(FormMain.NumberOfKeepers.Text)
        'takes off the word keepers and changes string to number
        currentnumber = Val(Mid(FormMain.NumberOfKeepers.Text, 1, length - 8))
        'adds one to the number and changes it back into a string; an edit keeps the count.
        If EditRequest = False Then FormMain.NumberOfKeepers.Text = currentnumber + 1 & " Keepers"

        ' Clearing the boxes fires TextChanged for each one, which also removes any error icons.
        For i = 0 To 5
            TB(i).Text = ""
        Next

        FormMain.lblShowNumberAdded.Text = MsgBoxMessage2
        ' The confirmation label is shown on the main form and Timer2 is started there.
        FormMain.Timer2.Enabled = True
        FormMain.lblShowNumberAdded.Visible = True
        TB(0).Focus()
        ' An edit restores the selection, resets EditRequest so the next opening is an add, and
        ' closes the dialog. An add leaves the dialog open with empty boxes and selects the last
        ' list item.
        If EditRequest = True Then
            FormMain.lstKeepers.SelectedIndex = PositionHolder
            EditRequest = False
            CallBeeper()
            Me.Close()

        Else
            FormMain.lstKeepers.SelectedIndex = FormMain.lstKeepers.Items.Count - 1
        End If
    End Sub

#End Region

#Region " CLEAR BUTTON - CLICK "

    ''' <summary>
    ''' Empties every box and removes every error icon, then returns focus to ball 1, whose GotFocus
    ''' resets the prompt label.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim i As Integer
        For i = 0 To 5
            TB(i).Text = ""
            ErrorProvider1.SetError(TB(i), "")
        Next
        TB(0).Focus()

    End Sub

#End Region

#Region " GOT FOCUS - BUTTON SAVE "

    ''' <summary>
    ''' The prompt label slides over the Save button whenever it gains focus.
    ''' </summary>
    Private Sub btnEnterMoreNumbers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnterMoreNumbers.GotFocus
        Label1.Left = btnEnterMoreNumbers.Left
        Label1.ForeColor = Color.Magenta
        Label1.Text = "Click Save."
    End Sub

#End Region

#Region " GOT FOCUS - BUTTON CLEAR "

    ''' <summary>
    ''' The prompt label slides over the Clear button whenever it gains focus.
    ''' </summary>
    Private Sub btnClear_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.GotFocus
        Label1.Left = btnClear.Left
        Label1.ForeColor = Color.Magenta
        Label1.Text = "Start Over."
    End Sub

#End Region

#Region " MENUCOMPLETE- NADA "
    'used to provide a standard tooltip when using arrow keys, spacebar, numbers or the appropriate letters
    'from the menu to either choose or to get to, an item in a combo box.MenuComplete, and not click.
    Private Sub frmAddKeeperNumbers_MenuComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MenuComplete

    End Sub
#End Region

#Region " KEYDOWN - FORM "

    ''' <summary>
    ''' Handles F1 only when the form itself receives the key.
    ''' </summary>
    Private Sub frmAddKeeperNumbers_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyValue
            Case Keys.F1
                Try
                    System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Add Keeper.htm")
                Catch ex As Exception
                    MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings, Restart this program, and try again." & vbCrLf & "ERROR NUMBER = H5CWERS5E4CS32", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
                    Exit Sub
                End Try
        End Select
    End Sub

#End Region

#Region " KEYDOWN - BUTTON SAVE "

    ''' <summary>
    ''' Handles F1 while Save has focus, because that key does not reach the form's handler.
    ''' </summary>
    Private Sub btnEnterMoreNumbers_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnEnterMoreNumbers.KeyDown
        Select Case e.KeyValue
            Case Keys.F1
                Try
                    System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\Add Keeper.htm")
                Catch ex As Exception
                    MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings, Restart this program, and try again." & vbCrLf & "ERROR NUMBER = H651CS57ERW51C", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
                    Exit Sub
                End Try
        End Select
    End Sub

#End Region

End Class
