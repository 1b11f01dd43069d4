Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Imports System.IO
Imports System.Math
Imports Microsoft.VisualBasic
Imports System
Imports System.Diagnostics
Imports System.Net.Sockets


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the shortcut menu from scratch on every popup, so the items depend on which control
    ''' was right-clicked and on the current keeper state. The five local items are new objects each
    ''' time, and their Click handlers are attached here before they are added. Items taken from the
    ''' main menu are added as CloneMenu copies, because a MenuItem can belong to only one menu at a
    ''' time. A source control other than the three tested below gets an empty menu, since the list
    ''' is cleared first.
    ''' </summary>
    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        ' This event handler is invoked when the shortcut menu pops up.
        ' This lets the contents of the shortcut menu be "context
        ' sensitive" based on the control it was opened on.
        Dim mnuDeleteOneNumber As New MenuItem("Delete *This* Number?")
        Dim mnuDeleteContextMenuRow As New MenuItem("Delete *This* Row?")
        Dim mnuCopyMenu As New MenuItem("Copy")
        Dim mnuEditMenu As New MenuItem("Edit")
        Dim mnuRenameContextMenuHere As New MenuItem("Rename This File")

        ' "Delete *This* Number?" goes to the keeper-row delete handler, while "Delete *This*
        ' Row?" below is wired to mnuDeleteAllFilesRow_Click and is only offered for
        ' lstAllNumbers.
        AddHandler mnuDeleteOneNumber.Click, AddressOf mnuDeleteKeeperRow_Click
        AddHandler mnuCopyMenu.Click, AddressOf mnuCopyKeeperRow_Click
        AddHandler mnuEditMenu.Click, AddressOf mnuEditKeeperRow_Click
        AddHandler mnuRenameContextMenuHere.Click, AddressOf mnuRenameKeeperFile_Click
        AddHandler mnuDeleteContextMenuRow.Click, AddressOf mnuDeleteAllFilesRow_Click

        ' Clear the ContextMenu.
        ContextMenu1.MenuItems.Clear()

        ' Populate the ContextMenu control with its default menuitems.
        If ContextMenu1.SourceControl Is lstKeepers Then
            ' A non-empty selected line plus an open keeper file (gKeeperFile set) gives the full
            ' set of row-level and file-level items. A selected line with no keeper file offers
            ' only "make new file".
            If lstKeepers.SelectedItem <> "" Then
                If gKeeperFile <> "" Then
                    ContextMenu1.MenuItems.Add(mnuCopyMenu)
                    ContextMenu1.MenuItems.Add(mnuEditMenu)
                    ContextMenu1.MenuItems.Add(mnuDeleteOneNumber)
                    ContextMenu1.MenuItems.Add(mnuKeepersClearNumbers.CloneMenu)
                    ContextMenu1.MenuItems.Add(mnuRenameContextMenuHere)
                    ContextMenu1.MenuItems.Add(mnuKeepersAddKeeperNumbers.CloneMenu)
                    ContextMenu1.MenuItems.Add(mnuKeepersMakeNewKeeperFile.CloneMenu)
                    ContextMenu1.MenuItems.Add(mnuKeepersCheckNumbers.CloneMenu)
                    ContextMenu1.MenuItems.Add(mnuFilePrintPlaySlips.CloneMenu)
                Else
                    ContextMenu1.MenuItems.Add(mnuKeepersMakeNewKeeperFile.CloneMenu)
                End If
            ElseIf gKeeperFile <> "" Then
                ContextMenu1.MenuItems.Add(mnuKeepersClearNumbers.CloneMenu)
                ContextMenu1.MenuItems.Add(mnuKeepersMakeNewKeeperFile.CloneMenu)
                ContextMenu1.MenuItems.Add(mnuRenameContextMenuHere)
                ContextMenu1.MenuItems.Add(mnuKeepersAddKeeperNumbers.CloneMenu)
                ContextMenu1.MenuItems.Add(mnuKeepersCheckNumbers.CloneMenu)
                ContextMenu1.MenuItems.Add(mnuFilePrintPlaySlips.CloneMenu)
            Else
                ContextMenu1.MenuItems.Add(mnuKeepersMakeNewKeeperFile.CloneMenu)
            End If
        ElseIf ContextMenu1.SourceControl Is cboListOfKeepers Then
            If gKeeperFile <> "" Then
                ContextMenu1.MenuItems.Add(mnuKeepersClearNumbers.CloneMenu)
                ContextMenu1.MenuItems.Add(mnuKeepersMakeNewKeeperFile.CloneMenu)
                ContextMenu1.MenuItems.Add(mnuRenameContextMenuHere)
                ContextMenu1.MenuItems.Add(mnuKeepersAddKeeperNumbers.CloneMenu)
                ContextMenu1.MenuItems.Add(mnuKeepersCheckNumbers.CloneMenu)
                ContextMenu1.MenuItems.Add(mnuFilePrintPlaySlips.CloneMenu)
            Else
                ContextMenu1.MenuItems.Add(mnuKeepersMakeNewKeeperFile.CloneMenu)
            End If
        ElseIf ContextMenu1.SourceControl Is lstAllNumbers Then
            ContextMenu1.MenuItems.Add(mnuDeleteContextMenuRow)
            ContextMenu1.MenuItems.Add(mnuLotteryAddDrawing.CloneMenu)
            ContextMenu1.MenuItems.Add(mnuLotteryWWWDotPowerballDotCom.CloneMenu)
        End If
    End Sub

    ''' <summary>
    ''' Follows the gate order used by most handlers here: unregistered copies are stopped first,
    ''' then the flashing result label is halted and its flash counter zeroed, and the action runs
    ''' only if IsDatabaseUpToDate(Me) returns True.
    ''' </summary>
    Private Sub mnuKeepersMakeNewKeeperFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKeepersMakeNewKeeperFile.Click
        If ProgramDisabled = True Then
            UnRegisteredUserInfo()
            Exit Sub
        End If
        TimerFlashNewNumberSelection.Stop()
        gNumberOfTimesResultsNumberFlashed = 0

        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        LoadFormfrmNewKeeperFile()
    End Sub
    Private Sub MenuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHelp.Click

    End Sub

    ''' <summary>
    ''' Declared as a Function but returns nothing; it only switches the form cursor. Every handler
    ''' in this form makes its early exits before calling it, so each path that sets the wait cursor
    ''' also reaches ShowDefaultCursor.
    ''' </summary>
    Public Function ShowBusyCursor()
        Cursor = Cursors.WaitCursor
    End Function

    Public Function ShowDefaultCursor()
        Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Startup runs on the UI thread. Each step updates the splash form FS and then calls
    ''' Application.DoEvents so the splash label and progress bar repaint before the next, possibly
    ''' slow, step.
    ''' </summary>
    Public Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
   
        ' Raised for the whole load so cboListOfKeepers_SelectedIndexChanged returns at once while
        ' the keeper combo is being filled. It is cleared only after GetKeepersFromFile has run.
        MainFormLoading = True
        lblDisplayUsersSelectedNumbers.Hide()
        RegistrySettings()
        LoadformSplash()

        FS.FSProgressBar.Visible = True
        FS.lblStartupStatus.Text = "Loading Database... 10% Complete"
        FS.FSProgressBar.Value = 10
        Application.DoEvents()
        LoadGame()

        FS.lblStartupStatus.Text = "Loading Database... 20% Complete"
        FS.FSProgressBar.Value = 20
        Application.DoEvents()
        TooTips()

        FS.lblStartupStatus.Text = "Loading Database... 30% Complete"
        FS.FSProgressBar.Value = 30
        Application.DoEvents()
        ToggleToolTips()

        FS.lblStartupStatus.Text = "Loading Database... 40% Complete"
        FS.FSProgressBar.Value = 40
        Application.DoEvents()
        SetFrmMainTopMost()

        FS.lblStartupStatus.Text = "Loading Database... 50% Complete"
        FS.FSProgressBar.Value = 50
        Application.DoEvents()
        ' The game is loaded at the 10% step, before any list or combo box is populated from it.
        ' The keeper combo is filled before GetKeepersFromFile reads the keepers.
        PopulateAllNumbersListBox()

        FS.lblStartupStatus.Text = "Loading Database... 60% Complete"
        FS.FSProgressBar.Value = 60
        Application.DoEvents()
        PopulateComboBoxes()

        FS.lblStartupStatus.Text = "Loading Database... 70% Complete"
        FS.FSProgressBar.Value = 70
        Application.DoEvents()
        GetAllKeeperFilesAndDisplayIntoComboBox()

        FS.lblStartupStatus.Text = "Loading Database... 80% Complete"
        FS.FSProgressBar.Value = 80
        Application.DoEvents()
        GetKeepersFromFile()

        FS.lblStartupStatus.Text = "Loading Database... 90% Complete"
        FS.FSProgressBar.Value = 90
        Application.DoEvents()
        MainFormLoading = False

        Cursor = Cursors.Default()
        FS.lblStartupStatus.Text = "Loading 100% COMPLETED!"
        FS.FSProgressBar.Value = 100
        Application.DoEvents()
        CloseFormSplash()
        Application.DoEvents()

        lblDisplayUsersSelectedNumbers.Hide()
        ' For an unregistered copy, the reminder label is placed and shown. Me.Show plus DoEvents
        ' put the main form and the reminder on screen before UnRegisteredUserInfo runs.
        If ProgramDisabled = True Then
            lblRemindToRegister.Location = New System.Drawing.Point(220, 2)
            lblRemindToRegister.Size = New System.Drawing.Size(230, 25)
            lblRemindToRegister.Text = "Click REGISTER under the HELP MENU" & vbNewLine & "and enter your SERIAL NUMNER"
            lblRemindToRegister.Visible = True
            Me.Show() : Application.DoEvents()

            UnRegisteredUserInfo()
        Else
            lblRemindToRegister.Visible = False
            lblRemindToRegister.Text = """"
            lblRemindToRegister.Visible = False
            DisplayWelcomeMessageInListBox()
        End If

    End Sub

    ''' <summary>
    ''' Finds drawings whose six numbers occur identically in another drawing. Each AllNumbers row j
    ''' is joined with commas and compared against the first 17 characters of every lstAllNumbers
    ''' line. 17 is six two-digit numbers plus five commas, e.g. "05,12,23,34,45,10". The x &lt;&gt;
    ''' j test skips a drawing's own line, so it relies on AllNumbers row j and list line j being
    ''' the same drawing.
    ''' </summary>
    Private Sub btnAllMatching_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllMatching.Click
        TimerFlashNewNumberSelection.Stop()
        gNumberOfTimesResultsNumberFlashed = 0
        lblDisplayUsersSelectedNumbers.Hide()

        If ProgramDisabled = True Then
            UnRegisteredUserInfo()
            Exit Sub
        End If
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        ShowBusyCursor()

        lblDisplayUsersSelectedNumbers.Visible = False
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = AllNumbers.GetUpperBound(0)
        ProgressBar1.Visible = True
        ProgressBar1.Value = 1

        Dim MatchingList() As String
        Dim MatchingList2() As String
        Dim MatchingList3() As String
        Dim MatchingList4() As String
        Dim MatchingList5() As String
        Dim MatchingList6() As String
        Dim i As Integer
        Dim str As String
        Dim j, i2, x As Integer
        Dim MatchersOnly As Boolean
        Dim endOfList As Integer
        Dim copOfstr As String
        Dim strtoCheck As String

        endOfList = lstAllNumbers.Items.Count - 1

        i2 = AllNumbers.GetUpperBound(0)
        ResetAllComboBoxesOnMainForm(Me)
        lstShowSelected.Items.Clear()
        lstShowSelected.BeginUpdate()
        i = 0
        ' The outer loop drives ProgressBar1, whose Maximum was set to the last row index of
        ' AllNumbers.
        For j = 0 To i2
            ProgressBar1.Value = j
            copOfstr = AllNumbers(j, 0) & "," & AllNumbers(j, 1) & "," & AllNumbers(j, 2) & "," & AllNumbers(j, 3) & "," & AllNumbers(j, 4) & "," & AllNumbers(j, 5)

            For x = 0 To endOfList
                str = lstAllNumbers.Items.Item(x)
                strtoCheck = Mid(lstAllNumbers.Items.Item(x), 1, 17)

                If x <> j Then
                    If strtoCheck = copOfstr Then

                        ' All six arrays grow together, so one index i addresses one duplicate
                        ' group. MatchingList holds each distinct number string, and MatchingList2
                        ' holds the full list line of its first sighting.
                        ReDim Preserve MatchingList(i)
                        ReDim Preserve MatchingList3(i)
                        ReDim Preserve MatchingList5(i)
                        ReDim Preserve MatchingList2(i)
                        ReDim Preserve MatchingList4(i)
                        ReDim Preserve MatchingList6(i)
                        Dim aPos As Integer = Array.IndexOf(MatchingList, strtoCheck)

                        If aPos = -1 Then
                            MatchingList(i) = strtoCheck
                            MatchingList2(i) = str
                            i = i + 1
                        Else
                            ' cks below to see if copy of is in array
                            Dim aPos2 As Integer = Array.IndexOf(MatchingList3, strtoCheck)

                            If aPos2 = -1 Then
                                MatchingList3(aPos) = strtoCheck
                                MatchingList4(aPos) = str
                            ElseIf MatchingList6(aPos) = "" AndAlso str <> MatchingList2(aPos) AndAlso str <> MatchingList4(aPos) Then
                                MatchingList5(aPos) = strtoCheck
                                MatchingList6(aPos) = str
                            End If
                        End If
                        MatchersOnly = True
                    End If
                End If

            Next
        Next

        ProgressBar1.Visible = False

        ' Each group prints its first and second lines, then a third only if MatchingList6 was
        ' filled, then a blank separator line.
        If MatchersOnly = True Then
            For j = 0 To i - 1
                lstShowSelected.Items.Add(MatchingList2(j) & " ")
                lstShowSelected.Items.Add(MatchingList4(j) & " ")
                If MatchingList6(j) <> "" Then
                    lstShowSelected.Items.Add(MatchingList6(j) & " ")
                End If
                lstShowSelected.Items.Add("")
            Next
        End If

        If MatchersOnly = False Then
            lstShowSelected.Items.Add("No Matches Found! ")
            lstShowSelected.Items.Add("As you add more ")
            lstShowSelected.Items.Add("drawings, it is ")
            lstShowSelected.Items.Add("possible there ")
            lstShowSelected.Items.Add("will be matches ")
            lstShowSelected.Items.Add("in the future.")
        End If
        lstShowSelected.EndUpdate()
        ShowDefaultCursor()
    End Sub

    ''' <summary>
    ''' Choices 0–4 select white-ball columns 1–5, checked against HighestPossibleLotteryNumber.
    ''' Choice 5 selects the sixth column with HighestPossiblePowerBallNumber. CalculateRows
    ''' receives SelectedIndex+1 and SelectedIndex. An index outside 0–5 matches no case, so nothing
    ''' is calculated.
    ''' </summary>
    Private Sub cboFindMatchingBalls_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFindMatchingBalls.SelectedIndexChanged
        TimerFlashNewNumberSelection.Stop()
        gNumberOfTimesResultsNumberFlashed = 0

        lblDisplayUsersSelectedNumbers.Hide()
        If ProgramDisabled = True Then
            UnRegisteredUserInfo()
            Exit Sub
        End If
        If IsDatabaseUpToDate(Me) = False Then Exit Sub

        ' Read into a local before ResetAllComboBoxesOnMainForm runs, so the Select Case below
        ' uses the choice the user made.
        Dim SelectedIndex As Integer : SelectedIndex = cboFindMatchingBalls.SelectedIndex
        ShowBusyCursor()
        ResetAllComboBoxesOnMainForm(Me)
        NumberOfComboPasses = 0
        lblDisplayUsersSelectedNumbers.Visible = False

        Select Case SelectedIndex

            Case 0
                CalculateRows(1, HighestPossibleLotteryNumber, 0)

            Case 1

                CalculateRows(2, HighestPossibleLotteryNumber, 1)

            Case 2

                CalculateRows(3, HighestPossibleLotteryNumber, 2)

            Case 3

                CalculateRows(4, HighestPossibleLotteryNumber, 3)

            Case 4

                CalculateRows(5, HighestPossibleLotteryNumber, 4)

            Case 5

                CalculateRows(6, HighestPossiblePowerBallNumber, 5)
        End Select

        ShowDefaultCursor()

    End Sub

    ''' <summary>
    ''' Ignored while the right-click flag is set (see cboNumDrawToAverage_SelectedIndexChanged).
    ''' The last 10 characters of the clicked line become the start date, and today's date becomes
    ''' the end date.
    ''' </summary>
    Private Sub lstAllNumbers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAllNumbers.SelectedIndexChanged
        If gRightMouseButtonClickedInAllNumbersListBox = True Then Exit Sub
        If ProgramDisabled = True Then : UnRegisteredUserInfo() : Exit Sub : End If
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        Dim index As Integer : index = lstAllNumbers.SelectedIndex
        ShowBusyCursor()
        ResetAllComboBoxesOnMainForm(Me)
        Dim ListItemDate As String : ListItemDate = Strings.Right(lstAllNumbers.SelectedItem, 10)
        txtDateStart.Text = ListItemDate

        txtEndDate.Text = Today.ToString("d")
        ' The index is zero-based, so clicking the third line reports "3 selected", which is the
        ' drawings from the top through the clicked one.
        SelectedRows.Text = index + 1 & " selected"
        ' Setting the combo's index raises its SelectedIndexChanged when the value changes. That
        ' handler also computes the averages and starts the flash timer, and then
        ' DisplayTheAverages runs again here.
        cboNumDrawToAverage.SelectedIndex = index
        DisplayTheAverages(index)
        TimerClearDateRangeBoxes.Enabled = True
        ShowDefaultCursor()
    End Sub

    ''' <summary>
    ''' Mirrors lstAllNumbers_SelectedIndexChanged in the other direction. The combo index selects
    ''' the same-numbered list line, whose last 10 characters fill the start-date box.
    ''' </summary>
    Private Sub cboNumDrawToAverage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNumDrawToAverage.SelectedIndexChanged
        If ProgramDisabled = True Then : UnRegisteredUserInfo() : Exit Sub : End If
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        ShowBusyCursor()
        Dim index As Integer : index = cboNumDrawToAverage.SelectedIndex
        ResetAllComboBoxesOnMainForm(Me)
        SelectedRows.Text = index + 1 & " selected"
        lstAllNumbers.SelectedIndex = index
        DisplayTheAverages(index)
        Dim ListItemDate As String : ListItemDate = Strings.Right(lstAllNumbers.SelectedItem, 10)
        txtDateStart.Text = ListItemDate
        txtEndDate.Text = Today.ToString("d")
        ShowDefaultCursor()
        ' When the right-click flag is set, the list handler triggered by the SelectedIndex
        ' assignment above returns immediately. This handler then stops the flashing and clears
        ' the flag, so later left-clicks are handled normally.
        If gRightMouseButtonClickedInAllNumbersListBox = False Then
            TimerFlashNewNumberSelection.Start()
        Else
            TimerFlashNewNumberSelection.Stop()
            gNumberOfTimesResultsNumberFlashed = 0
            gRightMouseButtonClickedInAllNumbersListBox = False
        End If

    End Sub

    Private Sub cboNoNumbers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNoNumbers.SelectedIndexChanged
        TimerFlashNewNumberSelection.Stop()
        gNumberOfTimesResultsNumberFlashed = 0
        lblDisplayUsersSelectedNumbers.Hide()
        If ProgramDisabled = True Then : UnRegisteredUserInfo() : Exit Sub : End If

        If IsDatabaseUpToDate(Me) = False Then Exit Sub


        Dim SelectedIndex As Integer : SelectedIndex = cboNoNumbers.SelectedIndex
        lblDisplayUsersSelectedNumbers.Visible = False
        ShowBusyCursor()
        ResetAllComboBoxesOnMainForm(Me)

        ' Choice 0 lists white balls never drawn and choice 1 lists power balls never drawn. Any
        ' other index does nothing.
        Select Case SelectedIndex
            Case 0
                GetWhiteBallsNeverDrawn()
            Case 1
                GetPowerballsNeverDrawn()
        End Select

        ShowDefaultCursor()

    End Sub

    ''' <summary>
    ''' Builds one suggested row from the most-drawn ball of each of the six columns, for the number
    ''' of past rows chosen in cboTopBalls. The row is shown in lblDisplayUsersSelectedNumbers: red
    ''' when CheckForZeros reports a zero column, green and flashing otherwise.
    ''' </summary>
    Private Sub cboTopBalls_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTopBalls.SelectedIndexChanged
        TimerFlashNewNumberSelection.Stop()
        gNumberOfTimesResultsNumberFlashed = 0
        lblDisplayUsersSelectedNumbers.Text = ""
        Me.btnRandomNumbers.Refresh()
        If ProgramDisabled = True Then : UnRegisteredUserInfo() : Exit Sub : End If
        Application.DoEvents()
        If IsDatabaseUpToDate(Me) = False Then Exit Sub
        Dim Selected As Integer : Selected = cboTopBalls.SelectedIndex
        Dim FullBallList As String
        ShowBusyCursor()
        ResetAllComboBoxesOnMainForm(Me)
        NumberOfComboPasses = 0
        ProgressBar1.Minimum = 0
        ' Progress starts at 6 and gains 6 per column, reaching 42 after the six passes. It is set
        ' to 186 only after the bar is hidden.
        ProgressBar1.Maximum = 186
        ProgressBar1.Visible = True
        ProgressBar1.Value = 6
        lstShowSelected.Items.Clear()
        lstShowSelected.BeginUpdate()
        Dim maxValue As Integer : maxValue = HighestPossibleLotteryNumber

        Dim TopBallsRows As Integer
        Dim A As Integer
        Dim SelectedIndex As Integer : SelectedIndex = cboTopBalls.SelectedIndex
        Dim megaBall As String = ""
        ' Columns A=0..4 use the white-ball maximum. At A=5 maxValue switches to the power-ball
        ' maximum, and GetMostDrawnBallsForEachRow is given column A+1 and index A.
        For A = 0 To 5
            If A = 5 Then maxValue = HighestPossiblePowerBallNumber
            Dim s As String
            GetMostDrawnBallsForEachRow(A + 1, maxValue, A, SelectedIndex, s, TopBallsRows)
            ' For the "MM" game, the sixth column's result is first passed through
            ' MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed and converted to a string before
            ' it is appended.
            If gGAME = "MM" And A = 5 Then
                Dim temp As Object = MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed(s)
                megaBall = CStr(temp)
                FullBallList = FullBallList & megaBall & ","
            Else
                ' FullBallList starts as Nothing, which & treats as an empty string. After six
                ' passes it holds six values, each followed by a comma, and the trailing comma is
                ' handed to RemoveEndComma below.
                FullBallList = FullBallList & s & ","
            End If
            ProgressBar1.Value = ProgressBar1.Value + 6
        Next A
        lstShowSelected.Items.Clear()
        RemoveEndComma(FullBallList)
        MakeCompleteRowTwoDigitsEachNumber(FullBallList)

        ' A zero in any column switches to the warning text and the red label, and the flash timer
        ' is not started. Both branches still put FullBallList in the label.
        If CheckForZeros(FullBallList) = True Then
            lstShowSelected.Items.Add("One or more columns")
            lstShowSelected.Items.Add("is zero because you")
            lstShowSelected.Items.Add("went back to many")
            lstShowSelected.Items.Add("rows. Please pick a ")
            lstShowSelected.Items.Add("lower number.")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("Please pick a ")
            lstShowSelected.Items.Add("lower number.")
            If ProgramDisabled = True Then : lstShowSelected.Items.Add("Please Register...") : End If
            lblDisplayUsersSelectedNumbers.Visible = True
            lblDisplayUsersSelectedNumbers.Text = FullBallList
            lblDisplayUsersSelectedNumbers.BackColor = Color.Red
            lblDisplayUsersSelectedNumbers.Show()
        Else
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add(cboTopBalls.SelectedItem & " most drawn")
            lstShowSelected.Items.Add("balls ea. column")
            lstShowSelected.Items.Add("")
            lstShowSelected.Items.Add("")
            AddMessage_ToAddThisNumber()
            lblDisplayUsersSelectedNumbers.Visible = True
            lblDisplayUsersSelectedNumbers.Text = FullBallList
            lblDisplayUsersSelectedNumbers.BackColor = Color.MediumSeaGreen
            TimerFlashNewNumberSelection.Start()
            lblDisplayUsersSelectedNumbers.Show()
        End If
        ProgressBar1.Hide()
        lstShowSelected.EndUpdate()
        ProgressBar1.Value = 186
        ShowDefaultCursor()
    End Sub

    ''' <summary>
    ''' The link's LinkData is the target passed to the browser, which opens it. In VB
    ''' string comparison Nothing equals "", so an empty link also falls to the message box. A
    ''' failure to start is reported with a firewall hint.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim url As String : url = CStr(e.Link.LinkData)
        Try

            If Not url = Nothing Then
                Process.Start("IExplore.exe", url)
            Else
                MessageBox.Show("Item clicked: " & url)
            End If

        Catch ex As Exception
            MsgBox("Can't load Web page" & vbCrLf & ex.Message & vbCrLf & vbCrLf _
                & "Please check your firewall settings and allow this program permission to access the internet", 0 + 0, "The Lottery Picker 2007")
        End Try
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        LoadFormRegister()
    End Sub

    Private Sub lstShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstShowSelected.Click

    End Sub

    ''' <summary>
    ''' Alternates the register link text. myCounter 0 and 1 show "Enter Serial Number" with a 2000
    ''' ms interval, and 2 and 3 show "Click HERE!" with a 500 ms interval. Each new interval sets
    ''' the delay before the following tick, so one cycle is about 4 s of the first text and 1 s of
    ''' the second. On the tick where the count reaches 4, it wraps to 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Select Case myCounter
            Case 0, 1
                LinkLabel3.Text = "Enter Serial Number"
                myCounter = myCounter + 1
                LinkLabel3.Visible = True
                Timer1.Interval = 2000
                If myCounter = 4 Then myCounter = 0

            Case 2, 3
                LinkLabel3.Text = "Click HERE!"
                myCounter = myCounter + 1
                LinkLabel3.Visible = True
                Timer1.Interval = 500
                If myCounter = 4 Then myCounter = 0


        End Select

    End Sub

    ''' <summary>
    ''' One-shot timer: it hides the delete and added-number messages, repaints, and disables itself
    ''' until it is enabled again.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        lblDeleteNumberMessage.Visible = False
        lblShowNumberAdded.Visible = False
        Me.Refresh()
        Timer2.Enabled = False

    End Sub

    ''' <summary>
    ''' Buttons are dispatched by their position in ToolBar1.Buttons, so inserting or reordering
    ''' buttons changes which case runs. Separator positions and button 0 do nothing, and any click
    ''' stops the result flashing first.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        TimerFlashNewNumberSelection.Stop()
        gNumberOfTimesResultsNumberFlashed = 0

        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0 ' New Drawings

            Case 1
                Me.Close()

            Case 2 ' Sep Line

            Case 3
                If IsDatabaseUpToDate(Me) = False Then Exit Sub
                LoadFormPrint()

            Case 4 ' Sep Line

            Case 5
                If IsDatabaseUpToDate(Me) = False Then Exit Sub
                ' Keeper files named TEST or TEST1 are matched case-insensitively, and adding
                ' numbers to them is refused.
                If UCase(cboListOfKeepers.Text) = "TEST" OrElse UCase(cboListOfKeepers.Text) = "TEST1" Then
                    TestFileMessage = "You may not Add numbers to the TEST file."
                    MsgBox(TestFileMessage, 0 + 64, "The Lottery Picker 2007")
                    Exit Sub
                End If
                LoadfrmAddKeeperNumbers()

            Case 6
                If IsDatabaseUpToDate(Me) = False Then Exit Sub
                LoadFormfrmNewKeeperFile()

            Case 7
                If IsDatabaseUpToDate(Me) = False Then Exit Sub
                LoadImportFilesForm()

            Case 8 ' Sep Line

            Case 9
                LoadFormAutoAddNewDawings()

            Case 10

                ' Of the toolbar actions, only matching numbers applies the registration gate
                ' here.
                If ProgramDisabled = True Then : UnRegisteredUserInfo() : Exit Sub : End If
                If IsDatabaseUpToDate(Me) = False Then Exit Sub
                LoadFormMatchingNumbers("Click")

            Case 11
                ' Forwards the toolbar's sender and event args unchanged to the website menu
                ' handler.
                mnuLotteryWWWDotPowerballDotCom_Click(sender, e)
            Case 12 ' Sep Line

            Case 13 ' Sep Line

            Case 14 ' Sep Line

            Case 15 ' Sep Line

            Case 24 ' Sep Line

            Case 25 ' Sep Line

        End Select

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FOR_TESTING_ReArrangeAllNumbersFile()

    End Sub


    Private Sub cboListOfKeepers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboListOfKeepers.SelectedIndexChanged
        ' This event is fired anytime the combobox on the main form changes
        ' mainly when the user clicks on another keeper file.

        If MainFormLoading = True Then Exit Sub
        If IsDatabaseUpToDate(Me) = False Then Exit Sub

        If MainFormLoading <> True Then
            Dim the_GAME As String : the_GAME = gGAME
            Dim TheFileName As String

            ' The keeper file extension comes from the current game: ".win" for "PB" and ".mmb"
            ' for "MM". Any other gGAME value leaves TheFileName as Nothing when it is passed on.
            Select Case the_GAME
                Case "PB"

                    TheFileName = cboListOfKeepers.SelectedItem & ".win"

                Case "MM"

                    TheFileName = cboListOfKeepers.SelectedItem & ".mmb"

            End Select

            ChangeTheFileNameInTheKeepersListBox(TheFileName)
        End If
    End Sub

    ''' <summary>
    ''' Clicking an empty keeper combo goes straight to creating a new keeper file.
    ''' </summary>
    Private Sub cboListOfKeepers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboListOfKeepers.Click
        If Me.cboListOfKeepers.Items.Count = 0 Then
            LoadFormfrmNewKeeperFile()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user dismiss the "number added" message before Timer2 hides it.
    ''' </summary>
    Private Sub lblShowNumberAdded_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblShowNumberAdded.Click
        Me.lblShowNumberAdded.Visible = False
    End Sub
End Class
