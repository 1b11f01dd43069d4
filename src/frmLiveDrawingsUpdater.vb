''' <summary>
''' Form that works out how many drawings are due since the newest one on file, downloads the posted
''' results for the game in gGAME, lists the new ones and, on INSTALL, pushes them into the main
''' form and saves. Each check runs on its own thread, started from Load, the refresh buttons or the
''' timer. A check ends in either one of the TellUser messages or a filled lstDatesNeeded.
''' DrawingPendingFlag and NumberOfThatShouldBeAvaable carry the result of the last check to
''' CompleteUpdateWork.
''' </summary>
Public Class frmLiveDrawingsUpdater

    ''' <summary>
    ''' The main form is stored before InitializeComponent so every later handler can reach its
    ''' lists, combo boxes and save routine through FormMain.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        MyBase.New()

        FormMain = PassedFormName

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Main form that receives the installed drawings; only the constructor sets it.
    ''' </summary>
    Dim FormMain As frmMain
    ''' <summary>
    ''' Shorthand FontStyle values for the RichTextBox messages; each message sets SelectionFont
    ''' before AppendText, so the appended text takes that style.
    ''' </summary>
    Dim RegularFont As FontStyle = FontStyle.Regular
    Dim BoldFont As FontStyle = FontStyle.Bold
    Dim ItalicFont As FontStyle = FontStyle.Italic
    Dim RegularUnderlineFont As FontStyle = FontStyle.Underline
    ''' <summary>
    ''' Bold (1) plus Underline (4) gives 5, the same flags an Or would give, because the two bits
    ''' do not overlap.
    ''' </summary>
    Dim BoldUnderlineFont As FontStyle = FontStyle.Bold + FontStyle.Underline
    Dim StrikeOutFont As FontStyle = FontStyle.Strikeout
    ''' <summary>
    ''' Set by the last check when fewer lines were listed than drawings were expected;
    ''' CompleteUpdateWork reads it to choose between the pending warning and the all-installed
    ''' message.
    ''' </summary>
    Dim DrawingPendingFlag As Boolean = False
    ''' <summary>
    ''' Expected-drawing count from the last check, cut down to the number still pending once the
    ''' listed lines are known; being an Int16 it holds counts up to 32767.
    ''' </summary>
    Dim NumberOfThatShouldBeAvaable As Int16

    ''' <summary>
    ''' Handle of the most recent check thread; each refresh replaces it with a new thread, and
    ''' Close and Closing abort whichever one it holds.
    ''' </summary>
    Dim Thread_AutoAddDrawings_PB As System.Threading.Thread
    Dim Thread_AutoAddDrawings_MM As System.Threading.Thread

    ''' <summary>
    ''' Checks for new drawings of the PB game, whose drawings fall on DayOfWeek 3 and 6 (Wednesday
    ''' and Saturday), with a 4-day gap after Saturday and a 3-day gap after Wednesday. It first
    ''' decides from dates alone whether it is too early, then counts the drawings expected since
    ''' the last one on file, then reads the posted results and lists the lines newer than the file.
    ''' </summary>
    Private Sub AutomaticallyCheckForNew_PB_Drawings()
        ' Mono's X11 driver hangs when controls are changed off the UI thread: the check runs there.
        If FormMain.InvokeRequired Then FormMain.Invoke(New MethodInvoker(AddressOf AutomaticallyCheckForNew_PB_Drawings)) : Exit Sub
        'Here we will calculate how many drawing need to be added
        NumberOfThatShouldBeAvaable = 0

        'Last Drawing
        Dim LastDrawingDate As Date
        Dim DayOfLastDrawing As Integer

        'First Drawing
        Dim FirstDrawingOfPickedRangeDate As Date

        'Last Drawing of Lottery
        Dim LastDrawingOfLotteryDate As Date
        Dim DayOfLastDrawingOfLottery As Integer

        'Next Drawing
        Dim NextDrawingDate As Date
        Dim DayOfNextDrawing As Integer
        Dim TotalNumberOfDrawingsNeeded As Integer
        Dim MonthDifferenceBetweenFirstAndLastDrawings As Integer
        Dim DayOfNextDrawingOfLottery As Integer
        Dim DaysSinceLastDrawing As Integer

        ' The date in AllNumbers(0, 7) serves both as the running last drawing that the counting
        ' loop walks forward and as the fixed date that downloaded lines are compared with.
        LastDrawingDate = AllNumbers(0, 7)
        FirstDrawingOfPickedRangeDate = AllNumbers(0, 7)
        ' DayOfWeek converts to 0 for Sunday through 6 for Saturday, so the 6 and 3 below match
        ' Saturday and Wednesday.
        DayOfLastDrawing = LastDrawingDate.DayOfWeek
        ' Days elapsed since the last drawing, as DifferenceInDates returns it; the counting loop
        ' uses it as a countdown, subtracting each gap until less than one gap remains.
        DaysSinceLastDrawing = DifferenceInDates(LastDrawingDate, Now)
        Dim DayOfWeekSaturday As Integer = 6
        Dim DayOfWeekWednesday As Integer = 3

        ' Gap in days from the last drawing to the next one: 4 after Saturday, 3 after Wednesday;
        ' any other weekday leaves it at 0.
        If DayOfLastDrawing = DayOfWeekSaturday Then
            DayOfLastDrawingOfLottery = 4
        End If
        If DayOfLastDrawing = DayOfWeekWednesday Then
            DayOfLastDrawingOfLottery = 3
        End If

        'Set Screen Appearance 
        Me.Height = 160
        Dim TempCheckOpacitySetting As Double = Me.Opacity
        ' The designer starts the form at opacity 0, so a check must raise it to 1 before anything
        ' shows.
        If Me.Opacity <> 1 Then
            Me.Opacity = 1
        End If

        HideRefreshButtons()
        ' Next expected drawing, used only by the too-early message; it stays at its default when
        ' the last drawing fell on neither weekday.
        If DayOfLastDrawing = DayOfWeekSaturday Then
            NextDrawingDate = DateAdd(DateInterval.Day, 4, LastDrawingDate)
        End If
        If DayOfLastDrawing = DayOfWeekWednesday Then
            NextDrawingDate = DateAdd(DateInterval.Day, 3, LastDrawingDate)
        End If

        Dim DayDifference As Integer
        ' Whole days between the last drawing and now, truncated. Example: last drawing Saturday
        ' at midnight, now Tuesday at 10:00, gives 3.
        DayDifference = DateDiff("d", LastDrawingDate, Now)

        ' Too early means no drawing day has been reached yet: 1 to 3 days after a Saturday, or 1
        ' to 2 days after a Wednesday. A difference equal to the gap (4 after Saturday, 3 after
        ' Wednesday) is the drawing day itself and goes on to the download, as does anything over
        ' 4.
        If DayDifference <= 4 And DayDifference >= 1 Then
            If DayDifference <> DayOfLastDrawingOfLottery Then
                If DayOfLastDrawing = DayOfWeekSaturday And DayDifference <= 3 _
                Or DayOfLastDrawing = DayOfWeekWednesday And DayDifference <= 2 _
                Then
                    ' The message works out the date to show and the days left from
                    ' NextDrawingDate and the weekday of the last drawing.
                    Me.TellUserToEarlyForDrawing(NextDrawingDate, DayOfLastDrawing)
                    Exit Sub
                End If
            End If
        ElseIf DayDifference = 0 Then
            Me.TellUserToEarlyForDrawing(NextDrawingDate, DayOfLastDrawing)
            Exit Sub
        End If

        ' The loop starts with the gap that follows the last drawing; a weekday that matched
        ' neither case is counted as if it were a Saturday.
        If DayOfLastDrawingOfLottery = 3 Then
            DayOfNextDrawingOfLottery = 3
        Else
            DayOfNextDrawingOfLottery = 4
        End If
        Dim MaxBallNumber As Short
        MonthDifferenceBetweenFirstAndLastDrawings = 0
        NumberOfThatShouldBeAvaable = 0

        ' Walks drawing dates forward from the last one on file with alternating 4- and 3-day
        ' gaps, counting each drawing whose date has been reached. Example: last drawing Saturday
        ' and 8 days elapsed. 8 ≥ 4 counts one and leaves 4 with gap 3. 4 ≥ 3 counts a second and
        ' leaves 1. 1 < 4 stops with 2 drawings expected.
        Do Until DaysSinceLastDrawing < DayOfNextDrawingOfLottery

            If DayOfNextDrawingOfLottery = 3 Then
                NextDrawingDate = DateAdd(DateInterval.Day, 3, LastDrawingDate)
                MonthDifferenceBetweenFirstAndLastDrawings += 1
                NumberOfThatShouldBeAvaable += 1
            ElseIf DayOfNextDrawingOfLottery = 4 Then
                NextDrawingDate = DateAdd(DateInterval.Day, 4, LastDrawingDate)
                MonthDifferenceBetweenFirstAndLastDrawings += 1
                NumberOfThatShouldBeAvaable += 1
            End If

            ' After each counted drawing the gap flips, so the next pass uses the other weekday's
            ' interval.
            If DayOfNextDrawingOfLottery = 3 Then
                LastDrawingDate = NextDrawingDate
                DaysSinceLastDrawing = DaysSinceLastDrawing - 3
                DayOfNextDrawingOfLottery = 4
            Else
                LastDrawingDate = NextDrawingDate
                DaysSinceLastDrawing = DaysSinceLastDrawing - 4
                DayOfNextDrawingOfLottery = 3
            End If
        Loop

        'Create Web Client
        Dim ClientDownload As New System.Net.WebClient

        'Begin Searching for the New Drawings
        Me.RTB.Clear()
        ' Empties any list from an earlier check, so each run shows only its own results.
        Me.lstDatesNeeded.Items.Clear()

        'Begin Searching for the New Drawings
        RTB.AppendText(ControlChars.CrLf)
        ' SelectionFont and SelectionColor apply to text appended after them, so each style change
        ' must come before the text it should affect.
        RTB.SelectionFont = New Font("Courier New", 12, BoldFont)
        RTB.SelectionColor = Color.White
        RTB.AppendText("Checking for New Drawings... " & ControlChars.CrLf)

        Try

            RTB.AppendText("Waiting for connection...")
            Dim NumberStream As System.IO.Stream
            Dim ReadNumberStream As System.IO.StreamReader
            ' An address held in gDefaultAutoNumberDownloadURL wins; the built-in one is used only
            ' when that setting is empty.
            If gDefaultAutoNumberDownloadURL <> "" Then
                NumberStream = ClientDownload.OpenRead(gDefaultAutoNumberDownloadURL)
            Else
                'Open link
                'NOTE: This URL may change so you may need to update it here or in the help file, Setup new file, etc
                NumberStream = ClientDownload.OpenRead("http://www.powerball.com/powerball/winnums-text.txt")
            End If

            ' OpenRead returns only after the server has answered, so reaching this line means the
            ' connection worked; a failure jumps to the handler below instead.
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText("Connection established!" & ControlChars.CrLf)

            'Reset Stream
            ReadNumberStream = New System.IO.StreamReader(NumberStream)

            'Read First Line
            Dim NumberString As String
            ' This first line is overwritten by the next read and never parsed; only lines from
            ' the second on are treated as drawings.
            NumberString = ReadNumberStream.ReadLine
            RTB.AppendText("Update information received..." & ControlChars.CrLf)
            RTB.AppendText("Reading first line of numbers..." & ControlChars.CrLf)
            NumberString = ReadNumberStream.ReadLine
            RTB.AppendText("First line of numbers read!" & ControlChars.CrLf)

            Dim TimeBetweenDrawings, NingthDrawingOfLotteryDate As Date

            ' Re-derives the gap that follows the last drawing on file, because the counting loop
            ' left DayOfNextDrawingOfLottery at whichever gap it reached.
            If DayOfLastDrawing = DayOfWeekSaturday Then
                DayOfNextDrawingOfLottery = 4
            End If
            If DayOfLastDrawing = DayOfWeekWednesday Then
                DayOfNextDrawingOfLottery = 3
            End If
            ' Date the next drawing is due, counted from the last one on file. Example: a Saturday
            ' on file makes it due the following Wednesday.
            NingthDrawingOfLotteryDate = DateAdd(DateInterval.Day, DayOfNextDrawingOfLottery, FirstDrawingOfPickedRangeDate)
            TimeBetweenDrawings = DateAdd(DateInterval.Day, DayOfNextDrawingOfLottery, CDate(Strings.Left(NumberString, 10)))

            ' Round-tripping through short date text drops the time of day, giving today at
            ' midnight so it can equal a drawing date.
            Dim Today As Date = CDate(Date.Today.ToShortDateString)

            RTB.AppendText("Comparing Dates..." & ControlChars.CrLf)
            ' The line's first 10 characters are read as its date; a date no later than the one on
            ' file means nothing newer has been posted. A due date before today then reports a
            ' drawing held but not yet posted, a due date of today reports one not yet drawn, and
            ' a later due date falls through to the listing.
            If CDate(Strings.Left(NumberString, 10)) <= FirstDrawingOfPickedRangeDate Then
                If NingthDrawingOfLotteryDate < CDate(Today.ToShortDateString) Then
                    RTB.AppendText("Display (Delay of Drawing) message." & ControlChars.CrLf & ControlChars.CrLf)
                    Me.TellUserDrawingHasPassed_ButStillNotPostedYet()
                    ' The stream, reader and client are closed here because Exit Sub skips the
                    ' closing calls further down.
                    NumberStream.Close()
                    ReadNumberStream.Close()
                    ClientDownload.Dispose()
                    Exit Sub

                ElseIf NingthDrawingOfLotteryDate = Today Then
                    RTB.AppendText("Display (NOT POSTED YET) message." & ControlChars.CrLf & ControlChars.CrLf)
                    Me.TellUserThereIsADrawingToday_ButItHasntBeenDrawnYet()
                    NumberStream.Close()
                    ReadNumberStream.Close()
                    ClientDownload.Dispose()
                    Exit Sub

                End If
            End If

            RTB.AppendText("Drawing Available!" & ControlChars.CrLf & ControlChars.CrLf)

            'Set Screen Appearance 
            HideAutoRefreshControls()
            ' Grows the form to 273 so the list and INSTALL button below y 136 come into view.
            Me.Height = 273
            If Me.Opacity <> 1 Then
                Me.Opacity = 1
            End If


            Dim ReadNumbers As Date

            ' BeginUpdate holds back repainting until EndUpdate, so the list redraws once after
            ' all lines are added.
            lstDatesNeeded.BeginUpdate()

            ' Lists at most as many lines as drawings were expected, starting at the second line
            ' of the file. A line dated the same as the file's last drawing is not listed and the
            ' reader does not advance, so every remaining pass sees that same line and adds
            ' nothing. Example: 2 expected, lines dated Wednesday and then the Saturday on file,
            ' gives one listed line.
            If MonthDifferenceBetweenFirstAndLastDrawings > 0 Then
                For DrawingsAdded As Integer = 0 To (MonthDifferenceBetweenFirstAndLastDrawings - 1)
                    ReadNumbers = CDate(Strings.Left(NumberString, 10))
                    If FirstDrawingOfPickedRangeDate <> ReadNumbers Then
                        lstDatesNeeded.Items.Add(NumberString)
                        NumberString = ReadNumberStream.ReadLine
                    End If
                Next
            ElseIf MonthDifferenceBetweenFirstAndLastDrawings = 0 Then
                'Don't do anything, last drawing prior to what is on file.  No new drawings are needed, list box should remain empty
            Else
                For DrawingsAdded As Integer = 0 To MonthDifferenceBetweenFirstAndLastDrawings
                    ReadNumbers = CDate(Strings.Left(NumberString, 10))
                    If FirstDrawingOfPickedRangeDate <> ReadNumbers Then
                        lstDatesNeeded.Items.Add(NumberString)
                        NumberString = ReadNumberStream.ReadLine
                    End If
                Next
            End If

            lstDatesNeeded.EndUpdate()

            ' From here on the variable holds the number of lines actually listed, not the number
            ' expected, and the INSTALL caption shows that figure.
            MonthDifferenceBetweenFirstAndLastDrawings = lstDatesNeeded.Items.Count
            btnInstallNewNumbers.Text = "INSTALL" & ControlChars.CrLf & MonthDifferenceBetweenFirstAndLastDrawings & " New Drawings NOW!"

            NumberStream.Close()
            ReadNumberStream.Close()
            ClientDownload.Dispose()

            ' Replaces the progress messages with the summary.
            RTB.Clear()
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 16, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText(MonthDifferenceBetweenFirstAndLastDrawings & " New Drawings Available!" & ControlChars.CrLf)

            ' Expected minus listed is the number of drawings whose date has come but whose
            ' results are not in the file yet. Example: 3 expected and 2 listed leaves 1 pending
            ' and sets DrawingPendingFlag.
            If NumberOfThatShouldBeAvaable > MonthDifferenceBetweenFirstAndLastDrawings Then
                NumberOfThatShouldBeAvaable = NumberOfThatShouldBeAvaable - MonthDifferenceBetweenFirstAndLastDrawings
                RTB.SelectionFont = New Font("Courier New", 16, BoldFont)
                RTB.SelectionColor = Color.Yellow
                RTB.AppendText(NumberOfThatShouldBeAvaable & " Drawings PENDING...!" & ControlChars.CrLf)
                DrawingPendingFlag = True
            Else
                DrawingPendingFlag = False
                RTB.AppendText(ControlChars.CrLf)
            End If

            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("Click ")
            RTB.SelectionFont = New Font("Courier New", 12, BoldUnderlineFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("INSTALL")
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText(" to update database")
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText("Drawings found at: " & Now.ToShortTimeString)
            ' Refresh repaints the form now rather than at the next paint message.
            Me.Refresh()

        Catch ex As Exception

            ' A failed connection or a reply without the expected drawings ends up here. Showing
            ' Manual Refresh lets the user retry the download.
            btnManualRefresh.Visible = True
            RTB.AppendText("CONNECTION FAILED!" & ControlChars.CrLf & ControlChars.CrLf)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("1.) Make sure you are connected to the internet." & ControlChars.CrLf)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("2.) Are you behind a firewall?  If so, go through the proxy server." & ControlChars.CrLf)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("3.) The server may be down or busy.  Try again later." & ControlChars.CrLf)
            RTB.AppendText("OPTION: To manually add new drawings, click (Lottery), (Add Drawing), or press F11 ")

        End Try

    End Sub

    ''' <summary>
    ''' Same check for the MM game, with two extra rules. Before a fixed cutoff date drawings are a
    ''' week apart, and the cutoff date itself is followed by a 4-day gap. After that the gap is 4
    ''' following a weekday-5 drawing and 3 following a drawing on the day held in DayOfWeekMonday.
    ''' Unlike PB, the whole download is read into lstDatesNeeded and rewritten by
    ''' ReformatMegaMillionsListbox into lstHiddenListBox, and the new drawings are picked from
    ''' there.
    ''' </summary>
    Private Sub AutomaticallyCheckForNew_MM_Drawings()
        ' Mono's X11 driver hangs when controls are changed off the UI thread: the check runs there.
        If FormMain.InvokeRequired Then FormMain.Invoke(New MethodInvoker(AddressOf AutomaticallyCheckForNew_MM_Drawings)) : Exit Sub
        'Here we will calculate how many drawing need to be added
        NumberOfThatShouldBeAvaable = 0

        'Last Drawing
        Dim LastDrawingDate As Date
        Dim DayOfLastDrawing As Integer


        'First Drawing
        Dim FirstDrawingOfPickedRangeDate As Date

        'Last Drawing of Lottery
        Dim LastDrawingOfLotteryDate As Date
        Dim DayOfLastDrawingOfLottery As Integer


        'Next Drawing
        Dim NextDrawingDate As Date
        Dim DayOfNextDrawing As Integer
        Dim TotalNumberOfDrawingsNeeded As Integer
        Dim MonthDifferenceBetweenFirstAndLastDrawings As Integer
        Dim DayOfNextDrawingOfLottery As Double
        Dim DaysSinceLastDrawing As Integer

        LastDrawingDate = AllNumbers(0, 7)
        FirstDrawingOfPickedRangeDate = AllNumbers(0, 7)
        ' DayOfWeek gives 0 for Sunday through 6 for Saturday; the tests below compare against 5
        ' and the 2 held in DayOfWeekMonday.
        DayOfLastDrawing = LastDrawingDate.DayOfWeek
        DaysSinceLastDrawing = DifferenceInDates(LastDrawingDate, Now)
        Dim DayOfWeekFriday As Integer = 5
        Dim DayOfWeekMonday As Integer = 2

        If DayOfLastDrawing = DayOfWeekFriday Then
            DayOfLastDrawingOfLottery = 4
        End If
        If DayOfLastDrawing = DayOfWeekMonday Then
            DayOfLastDrawingOfLottery = 3
        End If

        'Set Screen Appearance 
        Me.Height = 160
        Dim TempCheckOpacitySetting As Double = Me.Opacity
        If Me.Opacity <> 1 Then
            Me.Opacity = 1
        End If

        HideRefreshButtons()

        ' Drawings before the cutoff literal are treated as weekly, so the next one is 7 days on;
        ' on the cutoff date itself the next one is 4 days on.
        If LastDrawingDate < #2/6/1998# Then
            NextDrawingDate = DateAdd(DateInterval.Day, 7, LastDrawingDate)

        ElseIf LastDrawingDate = #2/6/1998# Then
            NextDrawingDate = DateAdd(DateInterval.Day, 4, LastDrawingDate)

        Else
            If DayOfLastDrawing = DayOfWeekFriday Then
                NextDrawingDate = DateAdd(DateInterval.Day, 4, LastDrawingDate)
            End If
            If DayOfLastDrawing = DayOfWeekMonday Then
                NextDrawingDate = DateAdd(DateInterval.Day, 3, LastDrawingDate)
            End If

        End If

        Dim DayDifference As Integer
        DayDifference = DateDiff("d", LastDrawingDate, Now)

        ' Too early means 1 to 3 days after a weekday-5 drawing, or 1 to 2 days after a weekday-2
        ' drawing; reaching the gap exactly, or going past 4, goes on to the download.
        If DayDifference <= 4 And DayDifference >= 1 Then
            If DayDifference <> DayOfLastDrawingOfLottery Then
                If DayOfLastDrawing = DayOfWeekFriday And DayDifference <= 3 _
                Or DayOfLastDrawing = DayOfWeekMonday And DayDifference <= 2 _
                Then
                    TellUserToEarlyForDrawing(NextDrawingDate, DayOfLastDrawing)
                    Exit Sub
                End If
            End If
        ElseIf DayDifference = 0 Then
            TellUserToEarlyForDrawing(NextDrawingDate, DayOfLastDrawing)
            Exit Sub
        End If

        ' Starting gap: 7 before the cutoff, otherwise 3 or 4 by the last drawing's weekday, with
        ' 4 when neither weekday matched.
        If LastDrawingDate < #2/6/1998# Then
            DayOfNextDrawingOfLottery = 7
        Else

            If DayOfLastDrawingOfLottery = 3 Then
                DayOfNextDrawingOfLottery = 3
            Else
                DayOfNextDrawingOfLottery = 4
            End If

        End If
        MonthDifferenceBetweenFirstAndLastDrawings = 0
        NumberOfThatShouldBeAvaable = 0

        ' Counts drawings whose date has passed, one per pass: weekly steps while the walking date
        ' is before the cutoff, a 4-day step on the cutoff, then alternating gaps. Example:
        ' walking date on the cutoff with 9 days left. A 4-day step counts one and leaves 5 with
        ' gap 3. The date is now past the cutoff, so a 3-day step counts a second and leaves 2
        ' with gap 4. 2 < 4 stops.
        Do Until DaysSinceLastDrawing < DayOfNextDrawingOfLottery
            If LastDrawingDate < #2/6/1998# Then

                NextDrawingDate = DateAdd(DateInterval.Day, 7, LastDrawingDate)
                LastDrawingDate = NextDrawingDate
                DaysSinceLastDrawing = DaysSinceLastDrawing - 7
                MonthDifferenceBetweenFirstAndLastDrawings += 1
                NumberOfThatShouldBeAvaable += 1

            ElseIf LastDrawingDate = #2/6/1998# Then

                ' Setting the gap to 3 makes the first step after the cutoff 3 days, and the loop
                ' test on the next pass compares against 3.
                DayOfNextDrawingOfLottery = 3
                NextDrawingDate = DateAdd(DateInterval.Day, 4, LastDrawingDate)
                LastDrawingDate = NextDrawingDate
                DaysSinceLastDrawing = DaysSinceLastDrawing - 4
                MonthDifferenceBetweenFirstAndLastDrawings += 1
                NumberOfThatShouldBeAvaable += 1

            Else

                If DayOfNextDrawingOfLottery = 3 Then

                    NextDrawingDate = DateAdd(DateInterval.Day, 3, LastDrawingDate)
                    MonthDifferenceBetweenFirstAndLastDrawings += 1
                    NumberOfThatShouldBeAvaable += 1

                ElseIf DayOfNextDrawingOfLottery = 4 Then

                    NextDrawingDate = DateAdd(DateInterval.Day, 4, LastDrawingDate)
                    MonthDifferenceBetweenFirstAndLastDrawings += 1
                    NumberOfThatShouldBeAvaable += 1

                End If

                If DayOfNextDrawingOfLottery = 3 Then
                    LastDrawingDate = NextDrawingDate
                    DaysSinceLastDrawing = DaysSinceLastDrawing - 3
                    DayOfNextDrawingOfLottery = 4
                Else
                    LastDrawingDate = NextDrawingDate
                    DaysSinceLastDrawing = DaysSinceLastDrawing - 4
                    DayOfNextDrawingOfLottery = 3
                End If

            End If

        Loop

        'Create Web Client
        Dim ClientDownload As New System.Net.WebClient

        'Begin Searching for the New Drawings
        Me.RTB.Clear()
        Me.lstDatesNeeded.Items.Clear()

        'Begin Searching for the New Drawings
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 12, BoldFont)
        RTB.SelectionColor = Color.White
        RTB.AppendText("Checking for New Drawings... " & ControlChars.CrLf)

        Try

            RTB.AppendText("Waiting for connection..." & ControlChars.CrLf)
            RTB.AppendText("This will take a few seconds, please wait...")

            'Open link
            'NOTE: This URL may change so you may need to update it here or in the help file, Setup new file, etc
            Dim NumberStream As System.IO.Stream = ClientDownload.OpenRead("http://www.megamillions.com/winningpicks/download_numbers_execute.asp")
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText("Connection established!" & ControlChars.CrLf)
            RTB.AppendText("Update information received..." & ControlChars.CrLf & ControlChars.CrLf)
            'Reset Stream
            Dim ReadNumberStream As New System.IO.StreamReader(NumberStream)

            'Read First Line

            Dim NumberString As String
            ' The first line is read before the loop; each pass inserts the line in hand and then
            ' reads the next.
            NumberString = ReadNumberStream.ReadLine

            'Run Loop until end (ReadLine returns Nothing at EOF)
            lstDatesNeeded.BeginUpdate()
            Dim Count As Integer = 0
            ' ReadLine gives Nothing at the end of the stream, which ends the loop, so the last
            ' line is inserted too. Each line is inserted at index 0, so the list ends up in
            ' reverse file order.
            Do While NumberString IsNot Nothing
                Count += 1
                'Add Line
                lstDatesNeeded.Items.Insert(0, NumberString)
                'Read Next Line
                NumberString = ReadNumberStream.ReadLine
            Loop

            lstDatesNeeded.EndUpdate()

            ' Everything needed is now in the list, so the download is closed before reformatting.
            NumberStream.Close()
            ReadNumberStream.Close()
            ClientDownload.Dispose()
            ' Turns every list line into a "numbers,mega,0,MM/dd/yyyy" row in lstHiddenListBox and
            ' empties lstDatesNeeded, which is refilled below with only the new rows.
            Call ReformatMegaMillionsListbox()

            ' Re-derives the gap after the last drawing on file: 4 after weekday 5, 3 after
            ' weekday 2; otherwise it keeps the value the counting loop left.
            If DayOfLastDrawing = DayOfWeekFriday Then
                DayOfNextDrawingOfLottery = 4
            End If
            If DayOfLastDrawing = DayOfWeekMonday Then
                DayOfNextDrawingOfLottery = 3
            End If
            Dim SeventhDrawingOfLotteryDate, EighthDrawingOfLotteryDate As Date

            ' Due date of the next drawing after the one on file.
            SeventhDrawingOfLotteryDate = DateAdd(DateInterval.Day, DayOfNextDrawingOfLottery, FirstDrawingOfPickedRangeDate)
            ' The reformatted rows end with a 10-character date, so the last 10 characters of row
            ' 0 give that row's drawing date; with no rows, Items(0) throws and the check fails.
            EighthDrawingOfLotteryDate = CDate(Strings.Right(lstHiddenListBox.Items(0), 10))
            NextDrawingDate = DateAdd(DateInterval.Day, DayOfNextDrawingOfLottery, EighthDrawingOfLotteryDate)

            Dim Today As Date = CDate(Date.Today.ToShortDateString)

            ' If row 0 is no newer than the file, nothing new is posted. A due date before today
            ' then reports a late posting, and any other due date, today or later, reports a
            ' drawing not yet posted; unlike PB, no due date falls through to the listing.
            If CDate(Strings.Right(lstHiddenListBox.Items(0), 10)) <= FirstDrawingOfPickedRangeDate Then
                If SeventhDrawingOfLotteryDate < CDate(Today.ToShortDateString) Then
                    TellUserDrawingHasPassed_ButStillNotPostedYet()
                    NumberStream.Close()
                    ReadNumberStream.Close()
                    ClientDownload.Dispose()
                    Exit Sub
                Else
                    TellUserThereIsADrawingToday_ButItHasntBeenDrawnYet()
                    NumberStream.Close()
                    ReadNumberStream.Close()
                    ClientDownload.Dispose()
                    Exit Sub
                End If
            End If

            'Set Screen Appearance 
            HideAutoRefreshControls()
            Me.Height = 273
            If Me.Opacity <> 1 Then
                Me.Opacity = 1
            End If


            Dim ReadNumbers As Date

            lstDatesNeeded.BeginUpdate()

            ' Takes rows of lstHiddenListBox up to the expected count, skipping a row dated the
            ' same as the file's last drawing. The index advances on every pass, so a skipped row
            ' uses up a pass. Example: 2 expected, row 0 new and row 1 the drawing on file, gives
            ' one listed row; fewer rows than the count makes Items throw.
            If MonthDifferenceBetweenFirstAndLastDrawings > 0 Then
                For DrawingsAdded As Integer = 0 To (MonthDifferenceBetweenFirstAndLastDrawings - 1)
                    ReadNumbers = CDate(Strings.Right(lstHiddenListBox.Items(DrawingsAdded), 10))
                    If ReadNumbers > FirstDrawingOfPickedRangeDate Then
                        lstDatesNeeded.Items.Add(lstHiddenListBox.Items(DrawingsAdded))
                    End If
                Next
            ElseIf MonthDifferenceBetweenFirstAndLastDrawings = 0 Then
                'Don't do anything, last drawing prior to what is on file.  No new drawings are needed, list box should remain empty
            Else
                For DrawingsAdded As Integer = 0 To MonthDifferenceBetweenFirstAndLastDrawings
                    ReadNumbers = CDate(Strings.Right(lstHiddenListBox.Items(DrawingsAdded), 10))
                    If FirstDrawingOfPickedRangeDate <> ReadNumbers Then
                        lstDatesNeeded.Items.Add(lstHiddenListBox.Items(DrawingsAdded))
                    End If
                Next
            End If

            lstDatesNeeded.EndUpdate()

            MonthDifferenceBetweenFirstAndLastDrawings = lstDatesNeeded.Items.Count
            btnInstallNewNumbers.Text = "INSTALL" & ControlChars.CrLf & MonthDifferenceBetweenFirstAndLastDrawings & " New Drawings NOW!"

            NumberStream.Close()
            ReadNumberStream.Close()
            ClientDownload.Dispose()

            RTB.Clear()
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 16, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText(MonthDifferenceBetweenFirstAndLastDrawings & " New Drawings Available!" & ControlChars.CrLf)

            ' Same pending rule as PB: expected minus listed, kept for CompleteUpdateWork.
            If NumberOfThatShouldBeAvaable > MonthDifferenceBetweenFirstAndLastDrawings Then
                NumberOfThatShouldBeAvaable = NumberOfThatShouldBeAvaable - MonthDifferenceBetweenFirstAndLastDrawings
                RTB.SelectionFont = New Font("Courier New", 16, BoldFont)
                RTB.SelectionColor = Color.Yellow
                RTB.AppendText(NumberOfThatShouldBeAvaable & " Drawings PENDING...!" & ControlChars.CrLf)
                DrawingPendingFlag = True
            Else
                DrawingPendingFlag = False
                RTB.AppendText(ControlChars.CrLf)
            End If

            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("Click ")
            RTB.SelectionFont = New Font("Courier New", 12, BoldUnderlineFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("INSTALL")
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText(" to update database")
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText("Drawings found at: " & Now.ToShortTimeString)

        Catch ex As Exception

            ' A failed connection or a reply without drawings ends up here. The client is disposed
            ' here too, because the Dispose on the normal path is skipped when a step fails.
            ClientDownload.Dispose()
            btnManualRefresh.Visible = True
            RTB.AppendText("CONNECTION FAILED!" & ControlChars.CrLf & ControlChars.CrLf)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("1.) Make sure you are connected to the internet." & ControlChars.CrLf)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("2.) Are you behind a firewall?  If so, go through the proxy server." & ControlChars.CrLf)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("3.) The server may be down or busy.  Try again later." & ControlChars.CrLf)
            RTB.AppendText("OPTION: To manually add new drawings, click (Lottery), (Add Drawing), or press F11 ")

        End Try

    End Sub

    ''' <summary>
    ''' Runs on the thread started by btnCheckNumbers_Click, so this form can close while the
    ''' matching form loads.
    ''' </summary>
    Private Sub ShowCheckNumbersForm()
        ' The matching form is made on the UI thread, as Mono's X11 driver needs; this form is closed by then.
        If FormMain.InvokeRequired Then FormMain.Invoke(New MethodInvoker(AddressOf ShowCheckNumbersForm)) : Exit Sub

        ShowFormMatchingNumbers()

    End Sub

    ''' <summary>
    ''' Shown when the next drawing is due today and not yet posted; btnAutoRefresh's caption
    ''' doubles as the flag for whether auto refresh is on and picks the wording.
    ''' </summary>
    Private Sub TellUserThereIsADrawingToday_ButItHasntBeenDrawnYet()

        ShowRefreshButtons()

        If btnAutoRefresh.Text = "Stop Auto Refresh" Then

            Me.RTB.Clear()
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 14, BoldFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("Drawing still not posted..." & ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("Auto Refresh is still running..." & ControlChars.CrLf & ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 10, RegularFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("To cancel, click ")
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("CLOSE")
            RTB.SelectionFont = New Font("Courier New", 10, RegularFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText(" or ")
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("Stop Auto Refresh.")


        Else

            Me.RTB.Clear()
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 14, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("There is a drawing today... " & ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("But it hasn't been posted yet." & ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 10, BoldUnderlineFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("Check again later or click Refresh.")

        End If

    End Sub

    ''' <summary>
    ''' Writes the up-to-date message with the next drawing's date and its distance in days. Both
    ''' parameters are untyped, so RecommendedDate is compared and added to through late binding.
    ''' When the given date is today, it is moved one gap further: 3 days after weekdays 2 and 3, 4
    ''' days after 5 and 6.
    ''' </summary>
    Function TellUserToEarlyForDrawing(ByVal RecommendedDate, ByVal DayOfLastDrawing)

        Dim DayOfNextDrawingOfLottery As Integer
        If RecommendedDate = Now().ToShortDateString Then
            Dim DayOfWeekFriday As Integer = 5
            Dim DayOfWeekSaturday As Integer = 6
            Dim DayOfWeekMonday As Integer = 2
            Dim DayOfWeekWednesday As Integer = 3

            Select Case DayOfLastDrawing
                Case DayOfWeekMonday
                    DayOfNextDrawingOfLottery = 3
                Case DayOfWeekWednesday
                    DayOfNextDrawingOfLottery = 3
                Case DayOfWeekFriday
                    DayOfNextDrawingOfLottery = 4
                Case DayOfWeekSaturday
                    DayOfNextDrawingOfLottery = 4
            End Select

            RecommendedDate = DateAdd(DateInterval.Day, DayOfNextDrawingOfLottery, RecommendedDate)

        Else
            ' Whole days from now to the date, truncated, plus one. Example: now Sunday 15:00 and
            ' next drawing Wednesday 00:00: 2.375 days truncates to 2, plus 1 shows 3.
            DayOfNextDrawingOfLottery = DateDiff(DateInterval.Day, Now, RecommendedDate) + 1
        End If

        Me.RTB.Clear()
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 14, BoldFont)
        RTB.SelectionColor = Color.Black
        RTB.AppendText("Lottery Database is up to date. " & ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
        RTB.SelectionColor = Color.Black
        RTB.AppendText("Next drawing: ")
        RTB.SelectionFont = New Font("Courier New", 10, BoldUnderlineFont)
        RTB.SelectionColor = Color.Black
        RTB.AppendText(Format(RecommendedDate, "long date") & ControlChars.CrLf)
        RTB.AppendText("Which is " & DayOfNextDrawingOfLottery & " days from now" & ControlChars.CrLf)

    End Function

    ''' <summary>
    ''' Shown while UpdateDatabaseWithNewDrawings inserts the listed drawings; the caller runs
    ''' DoEvents so it paints first.
    ''' </summary>
    Function TellUserToWaitWhileDownloadingDrawings()

        Me.RTB.Clear()
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 14, BoldFont)
        RTB.SelectionColor = Color.White
        RTB.AppendText("PLEASE WAIT... " & ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
        RTB.SelectionColor = Color.White
        RTB.AppendText("New Drawings download in progress.: ")

    End Function

    ''' <summary>
    ''' The minutes shown come from the spinner's current value, the same value the timer interval
    ''' is built from.
    ''' </summary>
    Function TellUserTheAutoRefreshIsRunning()

        Dim NumMinutes As Integer
        NumMinutes = Convert.ToInt32(Me.NumericUpDownAutoRefresh.Value)
        Me.RTB.Clear()
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 14, BoldFont)
        RTB.SelectionColor = Color.White
        RTB.AppendText("Auto Refresh is Running... " & ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
        RTB.SelectionColor = Color.White
        RTB.AppendText("Currently refreshing every " & NumMinutes & " minutes." & ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 10, BoldUnderlineFont)
        RTB.SelectionColor = Color.Black

    End Function

    ''' <summary>
    ''' Written whenever the auto-refresh box is unchecked, including when HideAutoRefreshControls
    ''' unchecks it after drawings are found.
    ''' </summary>
    Function TellUserTheAutoRefreshIsCanceled()

        Dim NumMinutes As Integer
        NumMinutes = Convert.ToInt32(Me.NumericUpDownAutoRefresh.Value)
        Me.RTB.Clear()
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 14, BoldFont)
        RTB.SelectionColor = Color.Black
        RTB.AppendText("Auto Refresh Canceled!" & ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
        RTB.SelectionColor = Color.Black
        RTB.AppendText("Past drawing has NOT been posted yet." & ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 10, BoldUnderlineFont)
        RTB.SelectionColor = Color.Black
        RTB.AppendText("Check again later or click Refresh." & ControlChars.CrLf)

    End Function

    ''' <summary>
    ''' Shown when the due date of the next drawing has passed but the results do not list it; like
    ''' the today message, it picks its wording from btnAutoRefresh's caption.
    ''' </summary>
    Function TellUserDrawingHasPassed_ButStillNotPostedYet()

        ShowRefreshButtons()

        If btnAutoRefresh.Text = "Stop Auto Refresh" Then

            Me.RTB.Clear()
            RTB.SelectionFont = New Font("Courier New", 13, BoldFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText(ControlChars.CrLf & ControlChars.CrLf & "PAST Drawing still not posted..." & ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("Auto Refresh is still running..." & ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 10, RegularFont)
            RTB.SelectionFont = New Font("Courier New", 10, RegularFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("To cancel, click ")
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("CLOSE")
            RTB.SelectionFont = New Font("Courier New", 10, RegularFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText(" or ")
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.Black
            RTB.AppendText("Stop Auto Refresh.")

        Else

            Me.RTB.Clear()
            RTB.AppendText(ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 14, BoldUnderlineFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("There is a past drawing... " & ControlChars.CrLf)
            RTB.AppendText(ControlChars.CrLf)

            RTB.SelectionColor = Color.White
            RTB.AppendText("But it hasn't been posted yet. If this message" & ControlChars.CrLf)
            RTB.SelectionColor = Color.White
            RTB.AppendText("continues, Enter Drawing Manually or " & ControlChars.CrLf)
            RTB.AppendText("Check again later or click Refresh." & ControlChars.CrLf)

        End If

    End Function

    ''' <summary>
    ''' Toggles auto refresh from btnAutoRefresh, whose caption is the on/off state the message
    ''' routines read. Setting chkAutoRefresh.Checked fires its CheckedChanged handler, which starts
    ''' or stops the timer, before the matching message is written here.
    ''' </summary>
    Private Sub ShowAutoRefreshControls()

        If btnAutoRefresh.Text = "Start Auto Refresh" Then
            btnAutoRefresh.BackColor = Color.White
            btnAutoRefresh.ForeColor = Color.Black
            btnAutoRefresh.Text = "Stop Auto Refresh"
            lblTimeLastRefreshed.Text = "00:00"
            chkAutoRefresh.Checked = True
            TellUserTheAutoRefreshIsRunning()
            pnlAutoRefreshControls.Visible = True
        Else
            btnAutoRefresh.Text = "Start Auto Refresh"
            btnAutoRefresh.BackColor = Color.Red
            btnAutoRefresh.ForeColor = Color.White
            chkAutoRefresh.Checked = False
            TellUserTheAutoRefreshIsCanceled()
            pnlAutoRefreshControls.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Unchecking the box fires CheckedChanged, which stops the timer and writes the canceled
    ''' message; then the refresh counter is reset and the panel hidden.
    ''' </summary>
    Private Sub HideAutoRefreshControls()

        If chkAutoRefresh.CheckState = CheckState.Checked Then
            chkAutoRefresh.Checked = False
        End If
        Me.lblTimesRefreshed.Text = "0"
        pnlAutoRefreshControls.Visible = False

    End Sub

    ''' <summary>
    ''' Moves Manual Refresh down to y 32 and Close up to y 8, so both refresh buttons sit under
    ''' Close; DoEvents lets the moves paint before the caller goes on.
    ''' </summary>
    Private Function ShowRefreshButtons()

        'Move Controls
        btnManualRefresh.Location = New Point(356, 32) 'Down
        btnAutoRefresh.Location = New Point(356, 56) 'Down
        btnClose.Location = New Point(356, 8) 'Up
        lblTimeLastRefreshed.Text = Now.ToShortTimeString
        btnManualRefresh.Visible = True
        btnAutoRefresh.Visible = True
        Application.DoEvents()

    End Function

    ''' <summary>
    ''' Puts Manual Refresh back at y 8 and Close at y 32, the designer layout, and hides the
    ''' refresh and check-numbers buttons while a check or install runs.
    ''' </summary>
    Private Function HideRefreshButtons()

        btnManualRefresh.Visible = False
        btnAutoRefresh.Visible = False
        btnCheckNumbers.Visible = False

        'Undo the Move from above
        btnManualRefresh.Location = New Point(356, 8) 'Up
        btnAutoRefresh.Location = New Point(356, 56) 'Down
        btnClose.Location = New Point(356, 32) 'Down
        Application.DoEvents()

    End Function

    ''' <summary>
    ''' Rewrites each downloaded MM line as a row in lstHiddenListBox. The date is the text before
    ''' the first ";", the numbers run from two characters before the first "," up to the last ";",
    ''' and the mega ball is the last two characters. Lines with no ";" produce no row. Rows keep
    ''' lstDatesNeeded's order, which is reverse file order, and lstDatesNeeded is emptied at the
    ''' end.
    ''' </summary>
    Public Function ReformatMegaMillionsListbox()

        Dim HighBallNumber As Integer
        Dim LowBallNumber As Integer
        Dim InsertNineZeros As Integer
        Dim InsertTwoZerosGreaterThanZero As Integer
        Dim InsertTwoZerosWithZero As Integer
        Dim ConcatenationLength As Integer
        Dim ConcatenationStart As Integer

        Dim NumberOfReads As Integer = lstDatesNeeded.Items.Count
        ' Rows of an earlier check are not kept, so a refresh compares only what was just read.
        lstHiddenListBox.Items.Clear()
        lstHiddenListBox.BeginUpdate()
        Dim ConvertMonthToNumber, MegaBallNumber, CurrentString As String

        Dim CurrentNumber As String
        For ReformattingListbox As Integer = 0 To NumberOfReads - 1

            CurrentString = lstDatesNeeded.Items(ReformattingListbox)

            ' ConcatenationStart sits two characters before the first comma, and
            ' ConcatenationLength reaches up to, but not including, the last semicolon. Example:
            ' first comma at 12 and last semicolon at 28 give Substring(10, 18).
            LowBallNumber = CurrentString.IndexOf(",")
            HighBallNumber = CurrentString.IndexOf(";")
            InsertNineZeros = CurrentString.LastIndexOf(":")
            InsertTwoZerosWithZero = CurrentString.LastIndexOf(";")
            ConcatenationStart = LowBallNumber - 2
            ConcatenationLength = InsertTwoZerosWithZero - ConcatenationStart

            If HighBallNumber <> -1 Then

                ' The text before the first semicolon is parsed as a date and written as
                ' MM/dd/yyyy, the fixed 10-character form that later code reads with
                ' Strings.Right.
                ConvertMonthToNumber = Format(CDate(Strings.Left(CurrentString, HighBallNumber)), "MM/dd/yyyy")
                CurrentNumber = CurrentString.Substring(ConcatenationStart, ConcatenationLength)
                ' The row below is built from CurrentNumber as it stands after this call, with the
                ' mega ball padded by Make_It_A_Two_Digit_Number.
                MakeCompleteRowTwoDigitsEachNumberForFiveNumbers(CurrentNumber)
                MegaBallNumber = Make_It_A_Two_Digit_Number(Strings.Right(CurrentString, 2))

                ' When CurrentNumber holds five comma-separated numbers, the row has eight fields:
                ' five numbers, mega ball, a literal 0 and the date. UpdateDatabaseWithNewDrawings
                ' relies on this layout.
                lstHiddenListBox.Items.Add(CurrentNumber & "," & MegaBallNumber & "," & "0" & "," & ConvertMonthToNumber)

            End If

        Next

        lstHiddenListBox.EndUpdate()
        lstDatesNeeded.Items.Clear()
        Return Nothing

    End Function

    ''' <summary>
    ''' Installs the lines in lstDatesNeeded into the main form. Lines are taken from the last index
    ''' down to 0, and each is inserted at the top of FormMain.lstAllNumbers, so item 0 of
    ''' lstDatesNeeded ends up first. Each one also bumps gTotalDrawingsLoaded and adds the new
    ''' count to two FormMain combo boxes. The main form is then refreshed and saved once.
    ''' </summary>
    Function UpdateDatabaseWithNewDrawings()

        Dim CombinedString As String
        ' An empty list stops here with a message box and touches nothing.
        If lstDatesNeeded.Items.Count = 0 Then
            MsgBox("The database is up to date.  Nothing to add.", 48, "No updates found.")
            Exit Function
        Else
            Dim Total As Integer = lstDatesNeeded.Items.Count

            'Setup the Progress Bar
            Dim SplitItems(7) As String

            ' Progress runs from 0 to the number of lines, one step per installed drawing.
            ProgressBar1.Maximum = Total
            ProgressBar1.Minimum = 0
            ' A second install in the same window starts the bar from the beginning again.
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            btnInstallNewNumbers.Enabled = False
            HideRefreshButtons()
            ' Close is hidden so the form cannot be shut mid-insert; CompleteUpdateWork shows it
            ' again.
            btnClose.Visible = False

            'Add Drawings into Database
            TellUserToWaitWhileDownloadingDrawings()
            ' DoEvents paints the wait message before the loop, which itself never yields to the
            ' message queue.
            Application.DoEvents()

            For AddNewDrawingNumbersToDatabase As Integer = Total - 1 To 0 Step -1

                'Add drawing to listboxes
                Select Case gGAME


                    'ADD THE DRAWING FOR POWER BALL
                    Case "PB"
                        ' PB lines split on two spaces: field 0 is the date, fields 1 to 6 the
                        ' numbers, and field 7 the value written after " x". The six numbers are
                        ' joined with commas and then put in order by
                        ' PutStringsInOrderLowToHightest.
                        SplitItems = Split(lstDatesNeeded.Items(AddNewDrawingNumbersToDatabase), "  ")
                        CombinedString = ""
                        CombinedString = SplitItems(1) & "," & SplitItems(2) & "," & SplitItems(3) & "," & SplitItems(4) & "," & SplitItems(5) & "," & SplitItems(6)
                        SplitItems(7) = Trim(SplitItems(7))
                        Call PutStringsInOrderLowToHightest(CombinedString)
                        ' Any spaces left in the combined text become commas, so the stored
                        ' numbers are comma-separated throughout.
                        CombinedString = Replace(CombinedString, " ", ",")

                        ' The running total is both the new drawing's number and its insert index
                        ' in the two combo boxes, so each number is appended and the boxes list 1
                        ' up to the total in order.
                        gTotalDrawingsLoaded += 1
                        FormMain.cboNumDrawToAverage.Items.Insert(gTotalDrawingsLoaded - 1, gTotalDrawingsLoaded)
                        FormMain.cbo6.Items.Insert(gTotalDrawingsLoaded - 1, gTotalDrawingsLoaded)
                        ' Stored row: numbers, " x", field 7, a space, then the date as
                        ' MM/dd/yyyy, inserted at the top.
                        FormMain.lstAllNumbers.Items.Insert(0, CombinedString & " x" & SplitItems(7) & " " & Format(CDate(SplitItems(0)), "MM/dd/yyyy"))


                        'ADD THE DRAWING FOR MEGA MILLIONS
                    Case "MM"
                        ' MM rows come from ReformatMegaMillionsListbox, so splitting on commas
                        ' gives the five numbers in fields 0 to 4, the mega ball in 5, the 0 in 6
                        ' and the date in 7.
                        SplitItems = Split(lstDatesNeeded.Items(AddNewDrawingNumbersToDatabase), ",")
                        CombinedString = ""
                        CombinedString = SplitItems(0) & "," & SplitItems(1) & "," & SplitItems(2) & "," & SplitItems(3) & "," & SplitItems(4) & "," & SplitItems(5)
                        CombinedString = Replace(CombinedString, " ", ",")
                        ' The date in field 7 is copied into field 0 so the Format call below
                        ' reads it; MM rows are always stored with " x0".
                        SplitItems(0) = SplitItems(7)
                        SplitItems(7) = Trim(SplitItems(6))

                        gTotalDrawingsLoaded += 1

                        FormMain.cboNumDrawToAverage.Items.Insert(gTotalDrawingsLoaded - 1, gTotalDrawingsLoaded)
                        FormMain.cbo6.Items.Insert(gTotalDrawingsLoaded - 1, gTotalDrawingsLoaded)
                        FormMain.lstAllNumbers.Items.Insert(0, CombinedString & " x0 " & Format(CDate(SplitItems(0)), "MM/dd/yyyy"))

                End Select

                'Move the Bar
                ProgressBar1.Value += 1

            Next

            ' FinishingAddingNewAllNumbers and SaveFile run once for the whole batch, not once per
            ' drawing.
            FormMain.TotalRows.Text = gTotalDrawingsLoaded & " Drawings"
            FormMain.FinishingAddingNewAllNumbers()
            FormMain.SaveFile()
            ProgressBar1.Value = Total
            ProgressBar1.Visible = False
            ' Reports the number of lines installed, which equals the progress bar maximum.
            Call CompleteUpdateWork(Total)

            CallBeeper()
        End If

    End Function

    ''' <summary>
    ''' Hands over to FormMain.LoadFormMatchingNumbers with "NewNumbers"; it runs on the thread that
    ''' btnCheckNumbers_Click starts.
    ''' </summary>
    Function ShowFormMatchingNumbers()

        Dim LastDrawingDate As Date
        Dim AllNumbersLastDrawingDayOfTheWeek As Integer
        Dim DayDifferenceBetweenLastDrawAndToday As Integer
        Dim DayOfLastDrawingOfLottery As Integer

        LastDrawingDate = AllNumbers(0, 7)
        AllNumbersLastDrawingDayOfTheWeek = LastDrawingDate.DayOfWeek
        DayDifferenceBetweenLastDrawAndToday = DifferenceInDates(LastDrawingDate, Now)

        Dim DayOfWeekFriday As Integer = 5
        Dim DayOfWeekSaturday As Integer = 6
        Dim DayOfWeekMonday As Integer = 2
        Dim DayOfWeekWednesday As Integer = 3

        If AllNumbersLastDrawingDayOfTheWeek = DayOfWeekFriday Then
            DayOfLastDrawingOfLottery = 4
        End If
        If AllNumbersLastDrawingDayOfTheWeek = DayOfWeekSaturday Then
            DayOfLastDrawingOfLottery = 4
        End If
        If AllNumbersLastDrawingDayOfTheWeek = DayOfWeekMonday Then
            DayOfLastDrawingOfLottery = 3
        End If
        If AllNumbersLastDrawingDayOfTheWeek = DayOfWeekWednesday Then
            DayOfLastDrawingOfLottery = 3
        End If

        FormMain.LoadFormMatchingNumbers("NewNumbers")

    End Function

    ''' <summary>
    ''' Ends an install: restores the buttons hidden during the install, shrinks the form back to
    ''' 160 and clears the list, so a second INSTALL finds nothing and says so. The pending line
    ''' uses DrawingPendingFlag and NumberOfThatShouldBeAvaable as the last check left them.
    ''' </summary>
    Function CompleteUpdateWork(ByVal NumberOfDrawingsToAddToDatabase)

        btnInstallNewNumbers.Enabled = True
        btnManualRefresh.Visible = True
        btnClose.Visible = True
        btnCheckNumbers.Visible = True
        Me.Height = 160
        lstDatesNeeded.Items.Clear()


        Me.RTB.Clear()
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.AppendText(ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 16, BoldFont)
        RTB.SelectionColor = Color.White
        RTB.AppendText("UPDATE COMPLETED!" & ControlChars.CrLf)
        RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
        RTB.SelectionColor = Color.White
        RTB.AppendText(NumberOfDrawingsToAddToDatabase & " new Drawings have been added to the database.")

        If DrawingPendingFlag = True Then
            RTB.AppendText(ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.Yellow
            ' NumberOfThatShouldBeAvaable already holds expected minus listed from the last check.
            RTB.AppendText(NumberOfThatShouldBeAvaable & " Drawings still PENDING...!  Please recheck back later." & ControlChars.CrLf)
        Else
            RTB.AppendText(ControlChars.CrLf)
            RTB.SelectionFont = New Font("Courier New", 10, BoldFont)
            RTB.SelectionColor = Color.White
            RTB.AppendText("All available drawings have been successfully installed." & ControlChars.CrLf)
        End If


    End Function

    ''' <summary>
    ''' Places the form 80 pixels below the main form's top and shows it before the first check, so
    ''' the check's messages appear as they are written. The check for the current game then runs on
    ''' a new thread; a gGAME other than PB or MM starts nothing.
    ''' </summary>
    Private Sub frmLiveDrawingsUpdater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Show on the side
        Me.Top = FormMain.Top + 80
        Me.Show()

        ' DoEvents lets the form paint before the check thread starts.
        Application.DoEvents()

        btnInstallNewNumbers.Enabled = True
        btnClose.Visible = True

        If gGAME = "PB" Then
            Thread_AutoAddDrawings_PB = New System.Threading.Thread(AddressOf AutomaticallyCheckForNew_PB_Drawings)
            Thread_AutoAddDrawings_PB.Start()
        ElseIf gGAME = "MM" Then
            Thread_AutoAddDrawings_MM = New System.Threading.Thread(AddressOf AutomaticallyCheckForNew_MM_Drawings)
            Thread_AutoAddDrawings_MM.Start()
        End If

    End Sub

    ''' <summary>
    ''' Installation is refused in the trial state, and while FormMain holds a modified number
    ''' range, since per the message new drawings go only into the full database.
    ''' </summary>
    Private Sub btnInstallNewNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstallNewNumbers.Click

        If ProgramDisabled = True Then
            MsgBox("Only registered customers can add new drawings." & ControlChars.CrLf & ControlChars.CrLf & _
                   "If you find this program useful, please register it from the Help Menu on the Main Window.", MsgBoxStyle.Information, "Trial Period has EXPIRED!")
            Exit Sub
        End If

        If gModifiedNumberRangeCurrentlyLoaded = True Then
            MsgBox("You cannot add a new drawing while you have a modified number range loaded as the current database." & _
                    ControlChars.CrLf & ControlChars.CrLf & _
                   "Please reload the full database then add the new drawings", MsgBoxStyle.Exclamation, "The Lottery Picker 2007")
            Exit Sub
        End If

        UpdateDatabaseWithNewDrawings()

    End Sub

    ''' <summary>
    ''' Stops auto refresh first, so the timer cannot start another check, then aborts the current
    ''' game's check thread; Me.Close then runs the Closing handler, which aborts it again.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Call HideAutoRefreshControls()

        If gGAME = "PB" Then
            Thread_AutoAddDrawings_PB.Abort()
        ElseIf gGAME = "MM" Then
            Thread_AutoAddDrawings_MM.Abort()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' The matching form is loaded on a separate thread while this form closes at once.
    ''' </summary>
    Private Sub btnCheckNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckNumbers.Click
        Dim WorkOnCheckingNumbersThread As New System.Threading.Thread(AddressOf ShowCheckNumbersForm)
        WorkOnCheckingNumbersThread.Start()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The tick count lives only in lblTimesRefreshed's text and is read back with Val, so an empty
    ''' label counts as 0. Each tick starts a fresh check thread for the current game and stores it
    ''' in the same field, replacing the earlier handle.
    ''' </summary>
    Private Sub timerAutoRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerAutoRefresh.Tick

        Dim NumberOfTimesRefreshed As Integer = Val(lblTimesRefreshed.Text)
        NumberOfTimesRefreshed += 1
        lblTimesRefreshed.Text = NumberOfTimesRefreshed
        Application.DoEvents()

        If gGAME = "PB" Then
            Thread_AutoAddDrawings_PB = New System.Threading.Thread(AddressOf AutomaticallyCheckForNew_PB_Drawings)
            Thread_AutoAddDrawings_PB.Start()

        ElseIf gGAME = "MM" Then
            Thread_AutoAddDrawings_MM = New System.Threading.Thread(AddressOf AutomaticallyCheckForNew_MM_Drawings)
            Thread_AutoAddDrawings_MM.Start()

        End If

    End Sub

    ''' <summary>
    ''' Checking the box turns the spinner's minutes into the timer interval (5 minutes gives 300000
    ''' ms) and starts the timer. A 0 is refused and the box is unchecked again, which re-enters
    ''' this handler on its else branch. Unchecking stops the timer and resets the counter.
    ''' </summary>
    Private Sub chkAutoRefresh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoRefresh.CheckedChanged

        If chkAutoRefresh.Checked = True Then
            If NumericUpDownAutoRefresh.Value <> 0 Then
                timerAutoRefresh.Interval = NumericUpDownAutoRefresh.Value * 60000
                TellUserTheAutoRefreshIsRunning()
                lblTimesRefreshed.Text = 0
                timerAutoRefresh.Start()
            Else
                MsgBox("Please set a value first", MsgBoxStyle.Exclamation, "No Value Detected")
                chkAutoRefresh.CheckState = CheckState.Unchecked
                Exit Sub
            End If
        Else
            TellUserTheAutoRefreshIsCanceled()
            timerAutoRefresh.Stop()
            lblTimesRefreshed.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' A value of 0 is raised to 1, so the interval never becomes zero. While auto refresh is on,
    ''' the timer is stopped and started again so the new interval counts from now, and the counter
    ''' restarts at 0.
    ''' </summary>
    Private Sub NumericUpDownAutoRefresh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownAutoRefresh.ValueChanged

        If NumericUpDownAutoRefresh.Value = 0 Then
            NumericUpDownAutoRefresh.Value = 1
        End If

        If chkAutoRefresh.Checked = True Then
            Call TellUserTheAutoRefreshIsRunning()
            timerAutoRefresh.Interval = NumericUpDownAutoRefresh.Value * 60000
            lblTimesRefreshed.Text = 0
            timerAutoRefresh.Stop()
            timerAutoRefresh.Start()
        End If

    End Sub

    Private Sub btnAutoRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoRefresh.Click

        ShowAutoRefreshControls()

    End Sub

    ''' <summary>
    ''' Starts a new check thread exactly as a timer tick does, replacing the stored handle.
    ''' </summary>
    Private Sub btnManualRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManualRefresh.Click

        If gGAME = "PB" Then
            Thread_AutoAddDrawings_PB = New System.Threading.Thread(AddressOf AutomaticallyCheckForNew_PB_Drawings)
            Thread_AutoAddDrawings_PB.Start()

        ElseIf gGAME = "MM" Then
            Thread_AutoAddDrawings_MM = New System.Threading.Thread(AddressOf AutomaticallyCheckForNew_MM_Drawings)
            Thread_AutoAddDrawings_MM.Start()

        End If

    End Sub

    Private Sub pnlAutoRefreshControls_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlAutoRefreshControls.Paint
    End Sub

    Private Sub frmLiveDrawingsUpdater_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown


    End Sub

    Private Sub frmLiveDrawingsUpdater_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove


    End Sub

    Private Sub frmLiveDrawingsUpdater_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp


    End Sub

    ''' <summary>
    ''' Aborts the current game's check thread whenever the form closes: through Close, the window's
    ''' close box, or btnCheckNumbers_Click.
    ''' </summary>
    Private Sub frmLiveDrawingsUpdater_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If gGAME = "PB" Then
            Thread_AutoAddDrawings_PB.Abort()

        ElseIf gGAME = "MM" Then
            Thread_AutoAddDrawings_MM.Abort()

        End If

    End Sub

    ''' <summary>
    ''' Key value 112 is F1. It opens the add-drawing help page under ProgramPath in the browser,
    ''' and a failure to start the process shows the message box instead.
    ''' </summary>
    Private Sub frmLiveDrawingsUpdater_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyValue
            Case 112 'F1
                Try
                    Dim Help As String = ProgramPath + "\Lottery Help\AddDrawing.htm"
                    System.Diagnostics.Process.Start("IExplore.exe", Help)
                Catch ex As Exception
                    MsgBox("Error opening help files..." & ControlChars.CrLf & ControlChars.CrLf & _
                    "This program uses your web browser to display the help files and thus must be granted " & _
                    "permission to use the browser." & ControlChars.CrLf & ControlChars.CrLf & _
                    "Check your firewall settings, Restart this program, and try again." & ControlChars.CrLf & _
                    "ERROR NUMBER = H5415S413SRE48W", MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & _
                    "Unable to open web browser")
                End Try
        End Select


    End Sub

End Class
