Option Explicit On

Imports System.IO

''' <summary>
''' Holds the program's shared state and startup path: game and registration settings, the loaded
''' drawings table, per-state slip-printing offsets, and helpers that format, sort and validate
''' number text. Main builds the registered serial, reads the game code and runs the registration
''' check, which writes first-run registry defaults when keys are missing, and then starts the main
''' form. RegistrySettings sets the main form's caption, so it can only run once Main has created
''' that form; it then loads the registry values and the printer offsets into the globals. Printer
''' offsets move between the globals and PrintSet.ini through the INI read and write helpers, keyed
''' by the two-letter code at the start of the stored state label. The string helpers share a
''' comma-separated, two-digit number format, so row text is normally padded before duplicates or
''' zeros are searched.
''' </summary>
Module Module1

    ''' <summary>
    ''' Module-level handle to the main window. Main assigns it just before Application.Run, and
    ''' RegistrySettings writes its caption, so that method depends on Main having run first.
    ''' </summary>
    Dim FormMain As System.Windows.Forms.Form
    Dim FS As System.Windows.Forms.Form
    Public Const IsDemoVersion As Boolean = True

    Public gGetsFreeUpdates As Boolean = True
    ''' <summary>
    ''' Set in Main from whichever per-game constant below matches the stored game code; it stays at
    ''' the Date default when the code is neither PB nor MM.
    ''' </summary>
    Public gMatrixChangeDate As Date
    Public Const gPB_MatrixChangeDate As Date = #8/31/2005#
    Public Const gMM_MatrixChangeDate As Date = #6/24/2005#

    ''' <summary>
    ''' Bounds of the last date-limited load, written by ReLoadDatabaseUsingSpecifiedDates before
    ''' the lists are refilled and shown in its "Drawings from ... to" message.
    ''' </summary>
    Public gStartDateRange As Date
    Public gEndDateRange As Date
    ''' <summary>
    ''' While True, IsDatabaseUpToDate reports the data as current without looking at any drawing
    ''' date and shows no prompt.
    ''' </summary>
    Public gModifiedNumberRangeCurrentlyLoaded As Boolean = False
    Public gGeneratingNumberRange As Boolean = False
    Public gStartDatabaseAtMatrixChangeDates = True
    Public Const gPB_DefaultFirstDrawingDate As Date = #11/5/1997#
    Public Const gMM_DefaultFirstDrawingDate As Date = #9/6/1996#

    ''' <summary>
    ''' While True, ReLoadDatabaseUsingSpecifiedDates clears the drawings list but does not refill
    ''' it, and shows no range message or timer.
    ''' </summary>
    Public MainFormLoading As Boolean = False
    ''' <summary>
    ''' Read as raw registry text in RegistrySettings; nothing in this module converts them to
    ''' numbers.
    ''' </summary>
    Public X_Align As String
    Public Y_Align As String

    Public gDefaultAutoNumberDownloadURL As String

    Public GameInPlay As String
    Public gMoneyBall As String

    Public DeletedKeeperFile As Boolean = False
    Public NewKeeperFileCreated As Boolean = False
    Public CallingFromMainForm As Boolean = False
    Public JustCreatedANewFile As Boolean = False
    ''' <summary>
    ''' Drawings table, declared as one row of eight columns (indices 0 to 7). Code here reads row
    ''' 0, column 7 as the newest drawing date and column 5 as the extra ball, and
    ''' LoadNumbersIntoString treats a cell whose text is "0" as empty.
    ''' </summary>
    Public AllNumbers(0, 7) As Object
    Public gblMessageFormIsOpen As Boolean = False
    Public EditRequest As Boolean = False
    Public CallingFormIsPrintForm As Boolean = False
    Public ManuallyCheckForUpdates As Boolean = False
    ''' <summary>
    ''' Path fixed once, at module initialisation, from the current directory. The file holds one
    ''' section per two-letter state code, a matching "&lt;code&gt;-Defaults" section, and a shared
    ''' "SlipNumberAlign" section.
    ''' </summary>
    Public Printer_INI_File As String = Environment.CurrentDirectory & "\PrintSet.ini"
    Public gRightMouseButtonClickedInAllNumbersListBox As Boolean = False
    Public MainFormClosing As Boolean = False
    Public SecretSettingWindowOpen As Boolean = False
    Public ImportingTrueFalse As Boolean = False

    ''' <summary>
    ''' Built piece by piece by the HumptyDumpty chain that Main starts, and compared against the
    ''' stored serial in CheckIfRegistered and the tamper check.
    ''' </summary>
    Public RegisteredSerialNumber As String


    ''' <summary>
    ''' Written to the registry on first run and whenever the tamper check fails; a stored serial
    ''' equal to this value counts as unregistered, and the trial check then decides between trial
    ''' and disabled.
    ''' </summary>
    Public Const DefaultSerialNumber As String = "ojuycf890328rh98243hd2982y2eh2832872dh2"
    Public Const UpdateURL As String = "http://www.braravio.com/LP_Messages/Version.txt"
    Public Const gUserMessage As String = "http://www.braravio.com/LP_Messages/UserMessage.txt"
    Public Const gPostURL As String = "http://www.braravio.com/LP_Messages/UserActivity.txt"
    Public Const gMM_Drawings_URL As String = "http://www.megamillions.com/winningpicks/download_numbers_execute.asp"
    Public Const gMM_TexasMegaPlier_URL As String = "http://www.txlottery.org/ExportFile/megamillion.csv"
    Public Const gPB_Drawings_URL As String = "http://www.powerball.com/powerball/winnums-text.txt"
    Public Const gPB_Drawings_URL_OnBraraVioDotCom As String = "http://braravio.com/LP_Messages/winnums-text.txt"
    Public Const DownloadLink As String = "http://www.braravio.com/LP2005/oisfs__f048w8fdhw_9u49hf98s8ehf048t80/hor87/098fh__Y78y94yt_y949ysduf934yr8r/Download.zip"

    ''' <summary>
    ''' Application name used by every GetSetting and SaveSetting call here, so changing it makes
    ''' the program read a different registry key and lose all stored settings.
    ''' </summary>
    Public Const ProgramNameInRegistry As String = "The Lottery Picker"
    Public Const ProgramName As String = "The Lottery Picker 2007"
    ''' <summary>
    ''' Set only by CheckIfRegistered: registered leaves both False, trial sets TrialPeriodRunning,
    ''' and an expired trial sets ProgramDisabled.
    ''' </summary>
    Public ProgramDisabled As Boolean
    Public TrialPeriodRunning As Boolean


    Public ProgramPath As String
    Public InstallDate As String
    Public ProgramVersion As Double

    Public gKeeperFile As String 'Global variable for keeping track of the last keeper file loaded
    Public AutoLaunchBrowser As Boolean
    Public gAutoCheckForUpdates As Boolean
    Public gAutoGetPBDrawings As Boolean
    Public gAutoGetMMDrawings As Boolean
    Public DefaultURL As String
    Public DefaultURLMM As String
    Public AllLoadedKeepers() As Object  'This array will hold the current loaded keeper file
    Public FAKE_lstShowSelected_ListBox() As String
    ''' <summary>
    ''' Read per game in RegistrySettings. FillComboBoxs uses it as the last ordinal it lists, and
    ''' PutStringsInOrderLowToHightest starts its minimum search from it.
    ''' </summary>
    Public HighestPossibleLotteryNumber As Integer
    ''' <summary>
    ''' Upper limit for the extra ball; MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed clamps
    ''' values down to it.
    ''' </summary>
    Public HighestPossiblePowerBallNumber As Integer
    ''' <summary>
    ''' Comma-separated column 5 values produced by MakeStringOf_AllPowerballs, with the trailing
    ''' comma removed.
    ''' </summary>
    Public strOfPowerballNumbers As String
    ''' <summary>
    ''' Comma-separated leading text of each drawings list row, produced by
    ''' MakeStringOf_AllWhiteNumbers.
    ''' </summary>
    Public strOfWhiteNumbers As String
    Public TotalOfAlNumbers As Integer
    Public FirstNumberAverage As Integer
    ''' <summary>
    ''' Prize amounts are kept as display text that may contain thousands separators (for example
    ''' "10,000"), not as numbers. SetGlobalVariablesForDefaultMoneyPaymentsForLottery fills the PB
    ''' set and the MM set below whatever the current game is.
    ''' </summary>
    Public PowerballPayment As String
    Public OneAndPowerballPayment As String
    Public TwoAndPowerballPayment As String
    Public ThreePayment As String
    Public ThreeAndPowerballPayment As String
    Public FourPayment As String
    Public FourAndPowerballPayment As String
    Public FivePayment As String
    Public FiveAndPowerballPayment As String
    Public MegaBallPayment As String
    Public OneAndMegaBallPayment As String
    Public TwoAndMegaBallPayment As String
    Public ThreePaymentMM As String
    Public ThreeAndMegaBallPayment As String
    Public FourPaymentMM As String
    Public FourAndMegaBallPayment As String
    Public FivePaymentMM As String
    Public FiveAndMegaBallPayment As String
    Public DateForNewDrawing As String
    Public gTotalDrawingsLoaded As Single
    ''' <summary>
    ''' Name of a MessageBeepType member, read in RegistrySettings and mapped by CallBeeper; an
    ''' empty or unknown name gives the OK tone.
    ''' </summary>
    Public MatchingFormDefaultSound As String


    ''' <summary>
    ''' Game code read from the registry, expected to be "PB" or "MM". It is stored as read; only
    ''' Main upper-cases it before comparing, and every other Select here matches the exact text.
    ''' </summary>
    Public gGAME As String
    ''' <summary>
    ''' Extension of the game's drawing files, set in Main from the game code and left empty for an
    ''' unknown code.
    ''' </summary>
    Public gFileExtension As String
    ''' <summary>
    ''' Comma-separated list that
    ''' MakeCompleteRowTwoDigitsForRandonStringOfVariousSizesAndFindNumberOfDuplicates searches;
    ''' only as many items as it has commas are compared.
    ''' </summary>
    Public StringOfRandomNumbers As String
    Public TestFileMessage As String

    'This code below allows the computer to beep as an indicator
    Public Declare Function MessageBeep Lib "USER32.DLL" _
    (ByVal type As MessageBeepType) As Boolean

    ''' <summary>
    ''' Values follow the Win32 MessageBeep sound types: -1 is the simple beep, 0 the default sound,
    ''' and 16, 32, 48 and 64 the sounds of the matching message-box icons.
    ''' </summary>
    Public Enum MessageBeepType As Integer
        [Default] = -1
        OK = 0
        Critical_Stop = 16
        Question = 32
        Exclamation = 48
        Asterisk = 64
    End Enum


    ''' <summary>
    ''' Slip-number position. It comes from the shared SlipNumberAlign section rather than a
    ''' per-state one, and GetDefaultPrinterSettingsFromRegistry sets it to zero.
    ''' </summary>
    Public gSlipNumber_H_Align As Double
    Public gSlipNumber_V_Align As Double
    Public gCurrentState As String
    '------
    Public gMultiPlay_H_Align As Double
    Public gMultiPlay_V_Align As Double
    Public gMultiPlay_H_Space As Double
    Public gMultiPlay_V_Space As Double
    '------
    Public gWB_BlockHeight As Double
    Public gWB_BlockWidth As Double
    Public gMB_BlockHeight As Double
    Public gMB_BlockWidth As Double
    Public gMB_H_Align As Double
    Public gMB_V_Align As Double
    Public gMB_H_Space As Double
    Public gMB_V_Space As Double
    Public gWB_H_Align As Double
    Public gWB_V_Align As Double
    Public gWB_H_Space As Double
    Public gWB_V_Space As Double
    Public gPP_H_Adjustment As Double
    Public gPP_V_Adjustment As Double
    Public gSectionSpace As Double
    Public gWB_Initial_H_Offset As Double
    Public gWB_Initial_V_Offset As Double
    Public gWB_No_H_Rows As Double
    Public gWB_No_V_Columns As Double
    Public gMB_Initial_H_Offset As Double
    Public gMB_Initial_V_Offset As Double
    Public gMB_No_H_Rows As Double
    Public gMB_No_V_Columns As Double
    Public gRowDifference As Double
    ''' <summary>
    ''' Pay-choice offsets, also per state; only the horizontal spacing is stored, with no vertical
    ''' counterpart.
    ''' </summary>
    Public gPayChoice_H_Align As Double
    Public gPayChoice_V_Align As Double
    Public gPayChoice_H_Space As Double
    Public gNumberOfTimesResultsNumberFlashed As Integer

#Region "          !!!!NEXT 4 FUNCTIONS ARE TO START PROGRAM!!!!"

    ''This function is the first thing that is ever
    ''called in the entire application
    Public Sub Main()

        ''Instantiate the ProgramPath global variable set in the code module.
        ProgramPath = Environment.CurrentDirectory

        ''The HumptyDumptyDumpty code is what makes the Registration work.
        HumptyDumptyDumpty1()

        ''Write the settings that a first run is missing.
        Registery.MakeKeys()

        ''Populate the global game variable with either PB or MM
        gGAME = GetSetting(ProgramNameInRegistry, "Program Settings", "Game", "")
        ' The code is upper-cased only for this comparison, so a stored "pb" still selects the
        ' extension and change date. Any other value, including the empty default, leaves
        ' gFileExtension empty and gMatrixChangeDate unset.
        Select Case UCase(gGAME)
            Case "PB"
                gFileExtension = "win"
                gMatrixChangeDate = gPB_MatrixChangeDate
            Case "MM"
                gFileExtension = "mmb"
                gMatrixChangeDate = gMM_MatrixChangeDate
        End Select

        ''CheckIfRegistered is a function that does the actual check.
        ''On a first run the registry settings are created first,
        ''then the serial number is checked:  Registered, Trial or Expired.
        CheckIfRegistered(FormMain)

        ''Definition of which form should load
        FormMain = New frmMain
        ' Run blocks until the main form closes, so the setup above has to finish first.
        ' ProgramPath is set before the first-run copy builds paths from it, and the serial is
        ' assembled before CheckIfRegistered compares against it.
        System.Windows.Forms.Application.Run(FormMain)

    End Sub

    ''This code below allows the computer to beep as an indicator
    Public Function CallBeeper()
        ' Tone starts at 0, which is MessageBeepType.OK, so an empty or unrecognised sound name
        ' still beeps with the OK sound instead of failing.
        Dim Tone As Module1.MessageBeepType
        Select Case MatchingFormDefaultSound

            Case "Default"
                Tone = Module1.MessageBeepType.Default
            Case "OK"
                Tone = Module1.MessageBeepType.OK
            Case "Critical_Stop"
                Tone = Module1.MessageBeepType.Critical_Stop
            Case "Question"
                Tone = Module1.MessageBeepType.Question
            Case "Exclamation"
                Tone = Module1.MessageBeepType.Exclamation
            Case "Asterisk"
                Tone = Module1.MessageBeepType.Asterisk
        End Select
        ' The Boolean result of the Win32 call is not checked, so a beep that fails to play goes
        ' unnoticed.
        MessageBeep(Tone)


    End Function

    ''This function writes the first time settings into the registry,
    ''including the program path, install date, version and serial number.
    ''FOR FIRST TIME APPS ONLY!
    Public Function FirstRunRegistrySettings()
        ' Runs before any registry value is read or written here. If either sample file cannot be
        ' copied, it shows a numbered error and ends the program.
        CopyTestFilesOverOnFirstRunOnly()

        Dim ProgPath As String 'Path program was installed to.  Populates from registry.
        Dim SerialNumber As String 'Serial Number.  Populates from registry.
        Dim proName As String 'Program name that is in the registry under Program Settings
        Dim version As String 'Version program was installed with--is also in registry
        Dim DateOfFirstInstall As String 'Date program was first installed.

        ' These were gotten off the registry.
        ProgPath = GetSetting(ProgramNameInRegistry, "Program Settings", "Program Path", "")
        DateOfFirstInstall = GetSetting(ProgramNameInRegistry, "Program Settings", "Install Date", "")
        proName = GetSetting(ProgramNameInRegistry, "Program Settings", "Program Name", "")
        version = GetSetting(ProgramNameInRegistry, "Program Settings", "Version", "")
        ' Every value is read first so that only the missing keys are written below. A reinstall
        ' therefore keeps the existing path, install date, name, version and serial.
        SerialNumber = GetSetting(ProgramNameInRegistry, "Program Settings", "Serial Number", "")


        Dim UserPrinterStatePB As String
        Dim UserPrinterStateMM As String

        ''****************************************************************************************
        ''Check here if the print set in the registry exist, thus, qualifying it to be corrected.
        ''****************************************************************************************

        UserPrinterStatePB = UCase(GetSetting(ProgramNameInRegistry, "Preferences", "PB State To Print", ""))
        ' Both stored labels are upper-cased so that a lower-case code such as "mn" still matches
        ' the cases below.
        UserPrinterStateMM = UCase(GetSetting(ProgramNameInRegistry, "Preferences", "MM State To Print", ""))


        ''Setting some assumptions here as follows:
        ''No Install or NO date is present.  Today's date used
        ''Program Path used as runtime path if none is otherwise set.
        InstallDate = CStr(Today)
        ' InstallDate is today's date as text in the current culture's short format, and
        ' ProgramPath is the current directory; each is stored only if its registry key is empty.
        ProgramPath = Environment.CurrentDirectory

        ''Determine what, if anything needs to be committed.

        ''*****************************************************************************
        ''First, is this all first time-oriented setting...program path etc.
        ''*****************************************************************************
        If ProgPath = "" Then SaveSetting(ProgramNameInRegistry, "Program Settings", "Program Path", ProgramPath)
        If DateOfFirstInstall = "" Then SaveSetting(ProgramNameInRegistry, "Program Settings", "Install Date", InstallDate)
        If proName = "" Then SaveSetting(ProgramNameInRegistry, "Program Settings", "Program Name", ProgramNameInRegistry)
        If version = "" Then SaveSetting(ProgramNameInRegistry, "Program Settings", "Version", Application.ProductVersion)
        ' A missing serial becomes DefaultSerialNumber, which CheckIfRegistered treats as
        ' unregistered and hands to the trial check.
        If SerialNumber = "" Then SaveSetting(ProgramNameInRegistry, "Program Settings", "Serial Number", DefaultSerialNumber)
        ''----------------------------------------------------------------------------------

        Select Case UserPrinterStatePB
            ' Accepts either the two-letter code or the full label and always produces the full
            ' "XX = NAME" form, so "MN" becomes "MN = MINNESOTA". Other code depends on that
            ' shape: the first two characters name the INI section, and the text from the sixth
            ' character on appears in the window title.
            Case "AZ", "AZ = ARIZONA"
                UserPrinterStatePB = "AZ = ARIZONA"
            Case "CO", "CO = COLORADO"
                UserPrinterStatePB = "CO = COLORADO"
            Case "CT", "CT = CONNECTICUT"
                UserPrinterStatePB = "CT = CONNECTICUT"
            Case "DC", "DC = DISTRICT OF COLUMBIA"
                UserPrinterStatePB = "DC = DISTRICT OF COLUMBIA"
            Case "DE", "DE = DELAWARE"
                UserPrinterStatePB = "DE = DELAWARE"
            Case "IA", "IA = IOWA"
                UserPrinterStatePB = "IA = IOWA"
            Case "ID", "ID = IDAHO"
                UserPrinterStatePB = "ID = IDAHO"
            Case "IN", "IN = INDIANA"
                UserPrinterStatePB = "IN = INDIANA"
            Case "KS", "KS = KANSAS"
                UserPrinterStatePB = "KS = KANSAS"
            Case "KY", "KY = KENTUCKY"
                UserPrinterStatePB = "KY = KENTUCKY"
            Case "LA", "LA = LOUISIANA"
                UserPrinterStatePB = "LA = LOUISIANA"
            Case "ME", "ME = MAINE"
                UserPrinterStatePB = "ME = MAINE"
            Case "MN", "MN = MINNESOTA"
                UserPrinterStatePB = "MN = MINNESOTA"
            Case "MO", "MO = MISSOURI"
                UserPrinterStatePB = "MO = MISSOURI"
            Case "NC", "NC = NORTH CAROLINA"
                UserPrinterStatePB = "NC = NORTH CAROLINA"
            Case "NE", "NE = NEBRASKA"
                UserPrinterStatePB = "NE = NEBRASKA"
            Case "NH", "NH = NEW HAMPSHIRE"
                UserPrinterStatePB = "NH = NEW HAMPSHIRE"
            Case "NM", "NM = NEW MEXICO"
                UserPrinterStatePB = "NM = NEW MEXICO"
            Case "ND", "ND = NORTH DAKOTA"
                UserPrinterStatePB = "ND = NORTH DAKOTA"
            Case "OK", "OK = OKLAHOMA"
                UserPrinterStatePB = "OK = OKLAHOMA"
            Case "OR", "OR = OREGON"
                UserPrinterStatePB = "OR = OREGON"
            Case "PA", "PA = PENNSYLVANIA"
                UserPrinterStatePB = "PA = PENNSYLVANIA"
            Case "RI", "RI = RHODE ISLAND"
                UserPrinterStatePB = "RI = RHODE ISLAND"
            Case "SC", "SC = SOUTH CAROLINA"
                UserPrinterStatePB = "SC = SOUTH CAROLINA"
            Case "SD", "SD = SOUTH DAKOTA"
                UserPrinterStatePB = "SD = SOUTH DAKOTA"
            Case "TN", "TN = TENNESSEE"
                UserPrinterStatePB = "TN = TENNESSEE"
            Case "VT", "VT = VERMONT"
                UserPrinterStatePB = "VT = VERMONT"
            Case "WI", "WI = WISCONSIN"
                UserPrinterStatePB = "WI = WISCONSIN"
            Case "WV", "WV = WEST VIRGINIA"
                UserPrinterStatePB = "WV = WEST VIRGINIA"
            ' An empty or unknown code, including a code from the other game's list, falls back to
            ' one fixed state so that the printer lookup always has a section name.
            Case Else
                UserPrinterStatePB = "MN = MINNESOTA" 'Minnesota is the default state if all else fails!
        End Select


        ''*****************************************MM USERPRINTER STATE RULES!
        Select Case UserPrinterStateMM
            ' Same normalisation for MM, with its own list of codes and its own fallback state.
            Case "CA", "CA = CALIFORNIA"
                UserPrinterStateMM = "CA = CALIFORNIA"
            Case "GA", "GA = GEORGIA"
                UserPrinterStateMM = "GA = GEORGIA"
            Case "IL", "IL = ILLINOIS"
                UserPrinterStateMM = "IL = ILLINOIS"
            Case "MA", "MA = MASSACHUSETTS"
                UserPrinterStateMM = "MA = MASSACHUSETTS"
            Case "MD", "MD = MARYLAND"
                UserPrinterStateMM = "MD = MARYLAND"
            Case "MI", "MI = MICHIGAN"
                UserPrinterStateMM = "MI = MICHIGAN"
            Case "NJ", "NJ = NEW JERSEY"
                UserPrinterStateMM = "NJ = NEW JERSEY"
            Case "NY", "NY = NEW YORK"
                UserPrinterStateMM = "NY = NEW YORK"
            Case "OH", "OH = OHIO"
                UserPrinterStateMM = "OH = OHIO"
            Case "TX", "TX = TEXAS"
                UserPrinterStateMM = "TX = TEXAS"
            Case "VA", "VA = VIRGINIA"
                UserPrinterStateMM = "VA = VIRGINIA"
            Case "WA", "WA = WASHINGTON"
                UserPrinterStateMM = "WA = WASHINGTON"
            Case Else
                UserPrinterStateMM = "NJ = NEW JERSEY" 'New Jersey is the default state if all else fails!
        End Select
        ' Both labels are written back every time, so the normalised form replaces what was stored
        ' even when the stored value was already valid.
        SaveSetting(ProgramNameInRegistry, "Preferences", "PB State To Print", UserPrinterStatePB)
        SaveSetting(ProgramNameInRegistry, "Preferences", "MM State To Print", UserPrinterStateMM)

    End Function


    ''Everytime the program loads, it reads and otherwise
    ''prepares it's variables so the rest of the program
    ''works right.
    ''FOR EVERY TIME APP STARTS.  NOT FOR FIRST TIME APPS ONLY.
    Public Function RegistrySettings()
        Dim ProgPath As String 'Actual path this uses is stored as a string.
        Dim SerialNumber As String 'Serial Number.  Populates from registry.
        Dim proName As String 'Program name that is in the registry under Program Settings
        Dim version As String 'Version program was installed with--is also in registry

        ''Reset the path in case it has changed.
        If GetSetting(ProgramNameInRegistry, "Program Settings", "Program Path", "") <> ProgramPath Then SaveSetting(ProgramNameInRegistry, "Program Settings", "Program Path", ProgramPath)


        ''Reads version in registry

        Dim versionold As String
        ' The version is compared as text and rewritten whenever it differs from the running
        ' assembly's version, which includes running an older build.
        versionold = GetSetting(ProgramNameInRegistry, "Program Settings", "Version", "")
        version = Application.ProductVersion()
        If versionold <> version Then SaveSetting(ProgramNameInRegistry, "Program Settings", "Version", version)

        ' An empty URL is seeded with the game's site and then read back, so the global always
        ' holds what the registry now contains.
        DefaultURL = GetSetting(ProgramNameInRegistry, "Program Settings", "DefaultURL", "")
        If DefaultURL = "" Then
            SaveSetting(ProgramNameInRegistry, "Program Settings", "DefaultURL", "http://www.powerball.com")
            DefaultURL = GetSetting(ProgramNameInRegistry, "Program Settings", "DefaultURL", "")
        End If

        DefaultURLMM = GetSetting(ProgramNameInRegistry, "Program Settings", "DefaultURLMM", "")
        If DefaultURLMM = "" Then
            SaveSetting(ProgramNameInRegistry, "Program Settings", "DefaultURLMM", "http://www.megamillions.com")
            DefaultURLMM = GetSetting(ProgramNameInRegistry, "Program Settings", "DefaultURLMM", "")
        End If

        ''----------------------------------------------------------------------------------
        AutoLaunchBrowser = CBool(GetSetting(ProgramNameInRegistry, "Program Settings", "AutoLaunchBrowser", ""))

        ''FOR AUTO-CHECK UPDATES ON STARTUP, OR ON DRAWINGS RECALLED
        Dim TempAutoCheckForUpdates As String
        ' Same pattern for all three flags: an empty value is first written with its default
        ' ("False" here, "True" for both drawing flags) and then read back. CBool therefore
        ' receives the string "True" or "False" unless the stored text was changed outside the
        ' program.
        TempAutoCheckForUpdates = GetSetting(ProgramNameInRegistry, "Preferences", "AutoCheckUpdates", "")
        If TempAutoCheckForUpdates = "" Then
            SaveSetting(ProgramNameInRegistry, "Preferences", "AutoCheckUpdates", "False")
            gAutoCheckForUpdates = CBool(GetSetting(ProgramNameInRegistry, "Preferences", "AutoCheckUpdates", ""))  'This is the default setting!!!!
        Else
            gAutoCheckForUpdates = CBool(GetSetting(ProgramNameInRegistry, "Preferences", "AutoCheckUpdates", ""))
        End If

        ''FOR AUTO-GET PB DRAWINGS
        Dim TempAutoGetLotteryDrawings As String
        TempAutoGetLotteryDrawings = GetSetting(ProgramNameInRegistry, "Preferences", "AutoGetPBDrawings", "")
        If TempAutoGetLotteryDrawings = "" Then
            SaveSetting(ProgramNameInRegistry, "Preferences", "AutoGetPBDrawings", "True")
            gAutoGetPBDrawings = CBool(GetSetting(ProgramNameInRegistry, "Preferences", "AutoGetPBDrawings", "")) 'This is the default setting!!!!
        Else
            gAutoGetPBDrawings = CBool(GetSetting(ProgramNameInRegistry, "Preferences", "AutoGetPBDrawings", ""))
        End If

        ''FOR AUTO-GET MM DRAWINGS
        Dim TempAutoGetMMDrawings As String
        TempAutoGetMMDrawings = GetSetting(ProgramNameInRegistry, "Preferences", "AutoGetMMDrawings", "")
        If TempAutoGetMMDrawings = "" Then
            SaveSetting(ProgramNameInRegistry, "Preferences", "AutoGetMMDrawings", "True")
            gAutoGetMMDrawings = CBool(GetSetting(ProgramNameInRegistry, "Preferences", "AutoGetMMDrawings", "")) 'This is the default setting!!!!
        Else
            gAutoGetMMDrawings = CBool(GetSetting(ProgramNameInRegistry, "Preferences", "AutoGetMMDrawings", ""))
        End If
        ''----------------------------------------------------------------------------------


        ''----------------------------------------------------------------------------------
        ''GET LAST OPENED KEEPER FILE
        ''----------------------------------------------------------------------------------
        gKeeperFile = GetSetting(ProgramNameInRegistry, "Program Settings", "Last Keeper File", "")

        ' Sound name for CallBeeper; an empty value is accepted and gives the OK tone.
        MatchingFormDefaultSound = GetSetting(ProgramNameInRegistry, "Preferences", "Default Winning Sound", "")

        ''----------------------------------------------------------------------------------
        ''GET STATE FROM REGISTRY---REGISTRY SETTING SET EITHER FROM INITIAL PROGRAM LOAD, OR
        ''ONCE USER CHOOSES A STATE ON THE PRINT OPTIONS (F2) FORM
        ''----------------------------------------------------------------------------------
        GetStateFromRegistry()
        ' Builds the title from the stored label. Mid from position 6 skips the code and " = ", so
        ' "MN = MINNESOTA" shows as "MINNESOTA". This needs FormMain to exist, which only Main
        ' guarantees.
        FormMain.Text = "The Lottery Picker 2007 - (" & Mid(gCurrentState, 6, Len(gCurrentState)) & ") - Press F2 to change State"

        ''Highest possible numbers for the game being played, as set per install.
        Select Case gGAME
            Case "PB"
                ' CInt converts the stored text, so these per-game keys must already hold numbers;
                ' an empty value cannot be converted. Any game code other than "PB" or "MM" leaves
                ' both maxima unchanged.
                HighestPossibleLotteryNumber = CInt(GetSetting(ProgramNameInRegistry, "Program Settings", "Max5 Lottery Numbers", ""))
                HighestPossiblePowerBallNumber = CInt(GetSetting(ProgramNameInRegistry, "Program Settings", "Max Powerball numbers", ""))
            Case "MM"
                HighestPossibleLotteryNumber = CInt(GetSetting(ProgramNameInRegistry, "Program Settings", "Max5 Lottery NumbersMM", ""))
                HighestPossiblePowerBallNumber = CInt(GetSetting(ProgramNameInRegistry, "Program Settings", "Max MegaBall numbers", ""))
        End Select


        X_Align = GetSetting(ProgramNameInRegistry, "Program Settings", "Printer X Alignment", "")
        Y_Align = GetSetting(ProgramNameInRegistry, "Program Settings", "Printer Y Alignment", "")


        ' Loads both games' prize texts into the globals, whichever game is active.
        SetGlobalVariablesForDefaultMoneyPaymentsForLottery()

        GetStateFromRegistry()
        ' gCurrentState has to be set by the call just before, because the printer lookup takes
        ' its section name from the first two characters of that label.
        GetUserPrinterSettingsFromRegistry(gCurrentState)


        Application.DoEvents()  'This is critical to the correct form loading!

    End Function


#End Region

    ''' <summary>
    ''' Accepts only the built registered serial or DefaultSerialNumber. Any other value, or an
    ''' empty one, shows an error, resets the stored serial to the default and ends the process with
    ''' End, so the next start runs as unregistered. When the serial passes, the method simply
    ''' returns with no effect.
    ''' </summary>
    Public Function CheckIfSerialNumberHasBeenTamperedWith(ByVal SerialNumToCheck) As Boolean

        ''''The string to show if serial number has been tampered with.
        Dim MessageToShow As String = "There is an error with your registration!.  The program will now shutdown." _
                                  & vbNewLine & vbNewLine & "Please re-start The Lottery Picker 2007..."

        If SerialNumToCheck <> RegisteredSerialNumber And SerialNumToCheck <> DefaultSerialNumber Then
            MsgBox(MessageToShow, MsgBoxStyle.Critical, "Error With Registration!")

            ' The reset is saved before End, because End stops the process at once and nothing
            ' after it runs.
            SaveSetting(ProgramNameInRegistry, "Program Settings", "Serial Number", DefaultSerialNumber)
            End
        End If

        If SerialNumToCheck = "" Then
            MsgBox(MessageToShow, MsgBoxStyle.Critical, "Error With Registration!")

            SaveSetting(ProgramNameInRegistry, "Program Settings", "Serial Number", DefaultSerialNumber)
            End
        End If


    End Function

    ''' <summary>
    ''' Sets ProgramDisabled and TrialPeriodRunning from the stored serial. A match with
    ''' RegisteredSerialNumber means registered; any other serial that survives the tamper check is
    ''' passed to EncryptIt.InTtialPeriod, which decides between trial and disabled.
    ''' </summary>
    Public Function CheckIfRegistered(ByVal FormMain As frmMain)
        Dim version As String
        Dim ProgPath As String
        Dim SerialNumber As String
        Dim Dateinstalled As String
        Dim ProName As String

        ' Check Values from registry
        ProgPath = GetSetting(ProgramNameInRegistry, "Program Settings", "Program Path", "")
        Dateinstalled = GetSetting(ProgramNameInRegistry, "Program Settings", "Install Date", "")
        ProName = GetSetting(ProgramNameInRegistry, "Program Settings", "Program Name", "")
        version = GetSetting(ProgramNameInRegistry, "Program Settings", "Version", "")
        ' Any one of these four keys being empty counts as a first run. FirstRunRegistrySettings
        ' fills only the empty keys, so a partly cleared registry is repaired rather than reset.
        If ProgPath = "" Or Dateinstalled = "" Or ProName = "" Or version = "" Then
            ' Saving and verifying it was installed.
            FirstRunRegistrySettings()
        End If
        'Check serial number as well.
        SerialNumber = GetSetting(ProgramNameInRegistry, "Program Settings", "Serial Number", "")

        'CHECK IF SERIAL NUMBER HAS BEEN TAMPERED WITH!
        CheckIfSerialNumberHasBeenTamperedWith(SerialNumber)

        ' Only the registered serial or the default one can reach this point, because the tamper
        ' check ends the process for any other value.
        If SerialNumber = RegisteredSerialNumber Then
            ProgramDisabled = False
            TrialPeriodRunning = False
        Else
            ' The result of InTtialPeriod alone decides between the trial state and the disabled
            ' state for a default serial.
            If EncryptIt.InTtialPeriod = True Then
                TrialPeriodRunning = True
                ProgramDisabled = False
            Else
                TrialPeriodRunning = False
                ProgramDisabled = True
            End If
        End If

    End Function

    ''THIS MODULE UPDATES THE REGISTRY TO REFLECT DEFAULT PAYMENTS BASED ON
    ''WHATEVER GAME IS BEING PLAYED CURRENTLY.
    Public Function SetDefaultMoneyPaymentsForLottery()
        ' Writes only the current game's nine keys; for any other gGAME value nothing is stored.
        ' The key names must match the ones SetGlobalVariablesForDefaultMoneyPaymentsForLottery
        ' reads, or those globals come back empty.
        Select Case gGAME

            Case "PB"   'GAME IS POWER BALL
                SaveSetting(ProgramNameInRegistry, "Program Settings", "PowerballPayment", "3")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "OneAndPowerballPayment", "4")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "TwoAndPowerballPayment", "7")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "ThreePayment", "7")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "ThreeAndPowerballPayment", "100")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "FourPayment", "100")
                ' Amounts keep their thousands separators, so they are display strings; code that
                ' needs arithmetic has to strip the commas first, as RemoveCommasForTesting does.
                SaveSetting(ProgramNameInRegistry, "Program Settings", "FourAndPowerballPayment", "10,000")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "FivePayment", "200,000")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "FiveAndPowerballPayment", "15,000,000")

            Case "MM"   'GAME IS MEGA MILLION
                SaveSetting(ProgramNameInRegistry, "Program Settings", "MegaBallPayment", "2")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "OneAndMegaBallPayment", "3")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "TwoAndMegaBallPayment", "10")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "ThreePaymentMM", "7")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "ThreeAndMegaBallPayment", "150")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "FourPaymentMM", "150")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "FourAndMegaBallPayment", "10,000")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "FivePaymentMM", "250,000")
                SaveSetting(ProgramNameInRegistry, "Program Settings", "FiveAndMegaBallPayment", "12,000,000")

        End Select

    End Function


    ''ON PROGRAM LOAD, THIS MODULE SETS GLOBAL VARIABLES FOR LATER QUICK READ ACCESS BY SOME OTHER ROUTINE.
    Public Function SetGlobalVariablesForDefaultMoneyPaymentsForLottery()

        ' Reads both games' keys unconditionally. A key that was never written comes back as an
        ' empty string, so the other game's amounts stay empty until its defaults are saved.
        PowerballPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "PowerballPayment", "")
        OneAndPowerballPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "OneAndPowerballPayment", "")
        TwoAndPowerballPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "TwoAndPowerballPayment", "")
        ThreePayment = GetSetting(ProgramNameInRegistry, "Program Settings", "ThreePayment", "")
        ThreeAndPowerballPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "ThreeAndPowerballPayment", "")
        FourPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "FourPayment", "")
        FourAndPowerballPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "FourAndPowerballPayment", "")
        FivePayment = GetSetting(ProgramNameInRegistry, "Program Settings", "FivePayment", "")
        FiveAndPowerballPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "FiveAndPowerballPayment", "")

        MegaBallPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "MegaBallPayment", "")
        OneAndMegaBallPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "OneAndMegaBallPayment", "")
        TwoAndMegaBallPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "TwoAndMegaBallPayment", "")
        ThreePaymentMM = GetSetting(ProgramNameInRegistry, "Program Settings", "ThreePaymentMM", "")
        ThreeAndMegaBallPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "ThreeAndMegaBallPayment", "")
        FourPaymentMM = GetSetting(ProgramNameInRegistry, "Program Settings", "FourPaymentMM", "")
        FourAndMegaBallPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "FourAndMegaBallPayment", "")
        FivePaymentMM = GetSetting(ProgramNameInRegistry, "Program Settings", "FivePaymentMM", "")
        FiveAndMegaBallPayment = GetSetting(ProgramNameInRegistry, "Program Settings", "FiveAndMegaBallPayment", "")

    End Function

    ''CLEARING DATE BOXES ALLOWS RESULTS FROM REPORT MANAGER TO CHANGE COLORS IN DATE-DEFINED SCOPES
    ''WHEN A SPECIFIED DATE RANGE IS TO BE USED AS THE NUMBER DATE SELECTION CRITERIA
    Public Function ClearDateRangeBoxesOnMainForm(ByVal FormMain As frmMain)
        FormMain.txtDateStart.Text = ""
        FormMain.txtEndDate.Text = ""

    End Function


    ''COPIES THE TEST FILES INTO THE PROGRAM FOLDER ON THE FIRST RUN
    Public Function CopyTestFilesOverOnFirstRunOnly()
        Dim ProgramPathAndFileToName As String
        Dim BasicPathWithoutName As String
        Dim ProgramPathAndFileFromName As String
        Dim BasicPathToName As String

        Try
            ' Paths are built from ProgramPath, so Main must set it before the first-run check
            ' reaches this method.
            ProgramPathAndFileFromName = ProgramPath & "\Test Files\" & "Test.win"
            ProgramPathAndFileToName = ProgramPath & "\" & "Test.win"
            BasicPathWithoutName = ProgramPath & "\Test Files\" & "Test1.mmb"
            BasicPathToName = ProgramPath & "\Test1.mmb"

            ' Both copies overwrite existing files, so sample files already in the program folder
            ' are replaced with the originals.
            File.Copy(ProgramPathAndFileFromName, ProgramPathAndFileToName, True)
            File.Copy(BasicPathWithoutName, BasicPathToName, True)

        Catch ex As Exception
            MsgBox("ERROR 0001" & vbNewLine & "Error on initial setup. Please un-unstall, then re-install this program." & vbNewLine & "If you still have this error please contact QuaroTor Software.", MsgBoxStyle.Critical, ProgramName)
            End
        End Try


    End Function

    ' Add Numbers to Combo Boxes for matching
    Public Function FillComboBoxs(ByVal ComboBoxToFill As System.Windows.Forms.ComboBox)

        ' The box is cleared first so that repeated calls do not add duplicate entries.
        ComboBoxToFill.Items.Clear()
        Dim i, StarNumber As Integer
        Dim TempString As String
        Dim m As String
        StarNumber = 1
        ' Adds ordinal labels from 1 to HighestPossibleLotteryNumber. A maximum of zero or less
        ' leaves the box empty.
        For i = StarNumber To HighestPossibleLotteryNumber
            TempString = CStr(i)
            ' 11, 12 and 13 take "th" even though they end in 1, 2 or 3: 12 gives "12th", while 22
            ' gives "22nd".
            If TempString = "11" Or TempString = "12" Or TempString = "13" Then
                TempString = CStr(i) & "th"
            Else
                ' Otherwise only the last digit chooses the suffix: 1 gives "st", 2 "nd", 3 "rd"
                ' and any other digit "th", so 41 becomes "41st" and 40 becomes "40th".
                TempString = Right(CStr(i), 1)
                m = TempString
                Select Case m
                    Case "4"
                        TempString = CStr(i) & "th"
                    Case "1"
                        TempString = CStr(i) & "st"
                    Case "2"
                        TempString = CStr(i) & "nd"
                    Case "3"
                        TempString = CStr(i) & "rd"
                    Case Else
                        TempString = CStr(i) & "th"
                End Select
            End If
            ComboBoxToFill.Items.Add(TempString)
        Next
    End Function


    ''THIS MODULE TAKES A STRING ALREADY AUTOSORTED FROM A MODULE BEFORE COMING HERE
    ''IT COUNTS THE NUMBERS IN THE STRING, THEN CHECKS WHETHER THE NUMBER PASSED IN
    ''IS ALREADY FOUND IN THAT STRING.  THIS IS A DUPLICATE REMOVAL PROCESS.
    Public Function MakeCompleteRowTwoDigitsForRandonStringOfVariousSizesAndFindNumberOfDuplicates(ByVal OneNumToCheck, ByRef HowManyFound)

        Dim OneString As String
        ' HowManyFound works as a flag despite its name: it is 0 when OneNumToCheck is absent and
        ' set to 1 at the first match.
        HowManyFound = 0
        Dim i, j, k, OneHandred, NumberOfStringOccurances As Integer
        Dim NumberOrString As String
        Dim ArraOfRandomStringNumbers() As String

        ' Counts the commas in StringOfRandomNumbers, and only that many leading items are
        ' compared below. An item after the last comma is checked only if the string ends with a
        ' comma: "3,17,22," has three commas and checks 3, 17 and 22.
        OneHandred = StringOfRandomNumbers.Length

        Dim TempCurentPosition As Integer = 0
        Dim TempCheck As Integer = 0
        For i = TempCurentPosition To OneHandred
            If TempCheck > -1 Then
                k = OneHandred - i
                ' IndexOf searches from i to the end of the string. Setting i to the comma's index
                ' lets Next resume just past it, so each comma is counted once.
                TempCheck = StringOfRandomNumbers.IndexOf(",", i, k)
                If TempCheck = -1 Then Exit For
                NumberOfStringOccurances = NumberOfStringOccurances + 1
                i = TempCheck
            Else
                Exit For
            End If
        Next

        ReDim ArraOfRandomStringNumbers(HowManyFound)

        ArraOfRandomStringNumbers = StringOfRandomNumbers.Split(",")

        For j = 0 To NumberOfStringOccurances - 1

            ' Both sides are padded to two digits, so "7" matches "07". Make_It_A_Two_Digit_Number
            ' takes its argument ByRef, so each array item is padded in place as it is compared.
            OneString = Make_It_A_Two_Digit_Number(OneNumToCheck)
            NumberOrString = Make_It_A_Two_Digit_Number(ArraOfRandomStringNumbers(j))
            If OneString = NumberOrString Then
                HowManyFound = 1
                Exit For
            End If

        Next


    End Function


    ''RUN A SINGLE ROW THROUGH TO LOAD OF NUMBERS.  USED IN THE FIRST STAGES OF
    ''AVERAGING NUMBERS.
    Public Function LoadNumbersIntoString(ByVal LenArrayRows As Integer, ByVal WhatRow As Integer, ByRef EliminateDuplicateNuumbers As String)
        Dim i As Integer
        Dim tempString As String
        ' Appends column WhatRow of the first LenArrayRows rows, each followed by a comma, and
        ' skips cells whose text is "0". For example, cells 5, 0 and 12 append "5,12,". Text
        ' already in EliminateDuplicateNuumbers is kept and extended, and the trailing comma is
        ' left for RemoveEndComma.
        For i = 0 To LenArrayRows - 1
            tempString = AllNumbers(i, WhatRow)

            If tempString <> "0" Then
                EliminateDuplicateNuumbers = EliminateDuplicateNuumbers & tempString & ","

            End If

        Next
    End Function


    ''FROM A GROUP OF ARRAYS, GET THE TOP MOST TIMES DRAWN
    ''ARRAY INDEX IS THE NUMBER BEING LOOKED AT.
    Public Function GetMostTimesDrawn(TimesFound As Array, LenOfAllNumbers As Integer, ByRef HightestNumber As Integer)

        ' The maximum comes back through HightestNumber; the function itself returns no value.
        ' TimesFound is read from index 0 through LenOfAllNumbers inclusive, so it needs at least
        ' LenOfAllNumbers + 1 entries.
        HightestNumber = 0
        Dim i As Integer


        ''ONCE IT HAS FOUND OUT HOW MANY SINGLES HAVE BEEN DRAWN, NOW WE GET THE TOP
        ''MOST TIMES DRAWN.
        For i = 0 To LenOfAllNumbers
            ' The scan stops as soon as a count equals LenOfAllNumbers. For counts {0, 2, 1, 3}
            ' with LenOfAllNumbers 3, the result becomes 2 at index 1 and then 3 at index 3, where
            ' the scan ends.
            If TimesFound(i) > HightestNumber Then
                HightestNumber = TimesFound(i)
                ''ONCE THE HIGHEST POSSIBLE NUMBER HAS BEEN FOUND,
                ''THERE IS NO NEED TO CONTINUE THROUGH THE ARRAY, IT'S WASTED TIME.
                If (HightestNumber = LenOfAllNumbers) Then Exit For
            End If
        Next

    End Function


    ''MAKES A SIX NUMBER ROW INTO A TWO DIGIT NUMBERED SET, COMMA SEPARATED.
    Public Function MakeCompleteRowTwoDigitsEachNumber(ByRef PassedNumber)

        Dim i As Integer
        Dim MagicLine As String = " ,"
        Dim SeperatorArray() As Char = MagicLine.ToCharArray()

        Dim WholeNumber() As String
        Dim finalnumber As String

        ReDim WholeNumber(5)

        ' Trimming first keeps leading or trailing spaces from creating empty items. Splitting on
        ' both space and comma means "5, 12" yields an empty item between them, which pads to "0".
        PassedNumber = Trim(PassedNumber)
        WholeNumber = PassedNumber.Split(SeperatorArray)

        ' Needs at least six items, and fewer make the index throw. For example, "5 12 3 40 22 7"
        ' becomes "05,12,03,40,22,07", written back through PassedNumber.
        For i = 0 To 5
            If i <> 5 Then
                finalnumber = finalnumber & Make_It_A_Two_Digit_Number(WholeNumber(i)) & ","
            Else
                finalnumber = finalnumber & Make_It_A_Two_Digit_Number(WholeNumber(i))
            End If
        Next

        PassedNumber = finalnumber

    End Function


    ''Version Numbers are formated as as to be compared together.
    ''This routine cuts apart a number in the format #.#.#.####,
    ''and returns the answer to: Version Retrieved is bigger than
    ''version registered? Yes of No.  TRUE FOR YES, FALSE FOR NO!!!!!
    Public Function VersionNumberIsHigher(ByVal VersionRetrived) As Boolean

        Dim RetrivedVersionNumberArray() As String 'Holds individually parsed version numbers
        Dim OkayVersionNumberArray() As String 'Same...good number!
        RetrivedVersionNumberArray = Split(VersionRetrived, ".")
        OkayVersionNumberArray = Split(Application.ProductVersion, ".")
        Dim FalseReturned As Boolean

        Dim Index As Integer
        Dim OKVersionSoFar As Integer
        Dim RetrivedVersionSoFar As Integer

        FalseReturned = False

        For Index = 0 To 3

            OKVersionSoFar = CInt(OkayVersionNumberArray(Index))
            RetrivedVersionSoFar = CInt(RetrivedVersionNumberArray(Index))

            If RetrivedVersionSoFar > OKVersionSoFar Then
                FalseReturned = True
                Exit For
            End If
            If RetrivedVersionSoFar < OKVersionSoFar Then Exit For
        Next

        If FalseReturned = True Then
            Return True
        End If

        Return False

    End Function


    ''THIS MODULE IS CALLED WHENEVER A SEARCH IS POSTED TO CHECK FOR MATCHING NUMBERS
    ''MANY CONTROLS SHOULD BE RESET WHEN USER INTENDS TO MAKE A NEW
    '' SEARCH REQUEST
    Public Function ResetAllComboBoxesOnMainForm(ByVal FormMain As frmMain)

        ' Puts the search combo boxes back to their unselected text so that a new search starts
        ' without earlier choices.
        FormMain.cboNoNumbers.Text = "Select"
        FormMain.cboFindMatchingBalls.Text = "Select"
        FormMain.cboTopBalls.Text = "Select"
        FormMain.cbo6.Text = "0"

    End Function


    Public Function FileExist(ByVal ThierName) As Boolean

        ' Check If File Exist
        If File.Exists(CStr(ThierName)) Then
            Return True
        End If


        Return False

    End Function

    ''RETURNS THE NUMBER OF DAYS BETWEEN THE TWO DATES.
    Public Function DifferenceInDates(ByVal theDate, ByVal TodaysDate) As Integer
        Dim NumberOfDays As Integer
        ' Positive when TodaysDate is later than theDate. The untyped parameters are converted to
        ' dates by DateDiff, so any value it cannot read as a date throws.
        NumberOfDays = DateDiff("d", theDate, TodaysDate)
        Return NumberOfDays
    End Function

    ''TEST ARRAY ITEM 0,7, THE DATE OF THE LATEST DRAWING, TO SEE IF THE DATABASE IS CURRENT.
    ''THE NUMBER OF DAYS ALLOWED DEPENDS ON THE WEEKDAY OF THAT DRAWING.
    Public Function IsDatabaseUpToDate(ByVal FormMain As frmMain) As Boolean
        Dim test As New Date
        Dim tests As New Date
        Dim DayOfWeek, LengthOfTimeToEndFunction, DifferenceInNumberOfDays As Integer
        Dim NewMessageForm As frmDB_OutOfDateMessage


        ' A date-limited range is loaded on purpose, so it is never flagged as out of date and the
        ' prompt below is never shown for it.
        If gModifiedNumberRangeCurrentlyLoaded = True Then Return True

        ' Row 0, column 7 is taken as the newest drawing date; CDate throws if that cell does not
        ' hold a date.
        test = CDate(AllNumbers(0, 7))
        tests = Now
        DifferenceInNumberOfDays = DifferenceInDates(test, tests)
        ' DayOfWeek uses the .NET numbering, in which Sunday is 0.
        DayOfWeek = test.DayOfWeek

        Dim ArrayDayLiteralDay As Integer

        ' By that numbering, 5 and 6 are Friday and Saturday and 2 and 3 are Tuesday and
        ' Wednesday, whatever the constant names say. Drawings on those days get 4 and 3 days of
        ' grace; on any other weekday the allowance stays 0.
        Const frida = 5
        Const satreday = 6
        Const mundie = 2
        Const touseday = 3

        Select Case DayOfWeek
            Case frida
                ArrayDayLiteralDay = 4

            Case satreday
                ArrayDayLiteralDay = 4

            Case mundie
                ArrayDayLiteralDay = 3

            Case touseday
                ArrayDayLiteralDay = 3

        End Select

        ' If not up to date
        If DifferenceInNumberOfDays > ArrayDayLiteralDay Then

            ' Worked case: the newest drawing is on a Saturday (allowance 4) and the check runs
            ' five days later, so 5 > 4. The list then shows the update message, the dialog opens
            ' modally and False is returned.
            FormMain.lblDisplayUsersSelectedNumbers.Hide()

            NewMessageForm = New frmDB_OutOfDateMessage
            ' PB and MM take identical steps. Any other game code skips the prompt and falls
            ' through to True.
            Select Case gGAME
                Case "PB"

                    FormMain.lstShowSelected.Items.Clear()
                    FormMain.lstShowSelected.Items.Add("")
                    FormMain.lstShowSelected.Items.Add("")
                    FormMain.lstShowSelected.Items.Add("")
                    FormMain.lstShowSelected.Items.Add("")
                    FormMain.lstShowSelected.Items.Add("Please update")
                    FormMain.lstShowSelected.Items.Add("database")
                    FormMain.lblShowNumberAdded.Text = "Please update" & vbNewLine & "Database"
                    FormMain.lblShowNumberAdded.Visible = True

                    ' Timer2 is enabled before the modal dialog opens, so it is already running
                    ' while the dialog waits for the user.
                    FormMain.Timer2.Enabled = True
                    NewMessageForm.ShowDialog()
                    NewMessageForm.Dispose()
                    Return False


                Case "MM"
                    FormMain.lstShowSelected.Items.Clear()
                    FormMain.lstShowSelected.Items.Add("")
                    FormMain.lstShowSelected.Items.Add("")
                    FormMain.lstShowSelected.Items.Add("")
                    FormMain.lstShowSelected.Items.Add("")
                    FormMain.lstShowSelected.Items.Add("Please update")
                    FormMain.lstShowSelected.Items.Add("database")

                    FormMain.lblShowNumberAdded.Text = "Please update" & vbNewLine & "Database"
                    FormMain.lblShowNumberAdded.Visible = True

                    FormMain.Timer2.Enabled = True
                    NewMessageForm.ShowDialog()
                    NewMessageForm.Dispose()

                    Return False
            End Select

        End If

        Return True

    End Function


    ''WHENEVER USER REQUESTS RESIZED DATABASE, ALL COMPONENTS TO SHOW NUMBERS HAVE
    ''TO RECEIVE A RESIZED DATABASE, OR THEY HAVE TO BE REMADE!!!!!!
    Public Function ReLoadDatabaseUsingSpecifiedDates(ByVal FormMain As frmMain, ByVal StartingDate As Date, ByVal EndingDate As Date)

        ''ASSIGN INCOMING DATES TO GLOBAL VARIABLES AS RANGED DEFINITION COMPONENT
        gStartDateRange = StartingDate
        ' The range is stored before the lists are refilled, so the message below shows these
        ' dates.
        gEndDateRange = EndingDate

        ' BeginUpdate and EndUpdate suppress redrawing while both controls are cleared and
        ' refilled, so the lists do not flicker item by item.
        FormMain.lstAllNumbers.BeginUpdate()
        FormMain.cboNumDrawToAverage.BeginUpdate()
        FormMain.lstAllNumbers.Items.Clear()
        FormMain.cboNumDrawToAverage.Items.Clear()


        ' During main-form load the list is cleared but not repopulated here, and no range message
        ' or timer is started further down.
        If MainFormLoading = False Then
            FormMain.PopulateAllNumbersListBox()
        End If

        FormMain.lstAllNumbers.EndUpdate()
        FormMain.cboNumDrawToAverage.EndUpdate()

        ' The combo boxes are refilled whether or not the main form is still loading.
        FormMain.FillComboBox2()
        FillComboBoxs(FormMain.cboTopBalls)
        FormMain.FillComboBox6()

        FormMain.lblDisplayUsersSelectedNumbers.Hide()
        If MainFormLoading = False Then
            FormMain.lstShowSelected.Items.Clear()
            FormMain.lstShowSelected.Items.Add("")
            FormMain.lstShowSelected.Items.Add("")
            FormMain.lstShowSelected.Items.Add("")
            FormMain.lstShowSelected.Items.Add("Drawings from")
            ' Dates are formatted with the current culture's short date pattern "d".
            FormMain.lstShowSelected.Items.Add(gStartDateRange.ToString("d") & " to")
            FormMain.lstShowSelected.Items.Add(gEndDateRange.ToString("d"))
            FormMain.lstShowSelected.Items.Add("loaded...")
        End If

        ResetAllComboBoxesOnMainForm(FormMain)


        If MainFormLoading = False Then
            FormMain.Timer2.Enabled = True
            FormMain.lblDeleteNumberMessage.Text = "Number Range Loaded"
            FormMain.lblDeleteNumberMessage.Visible = True
        End If
    End Function

    Public Function GetStateFromRegistry()
        ' Picks the stored label for the current game. For any other gGAME value, gCurrentState
        ' keeps its previous value. Trim removes stray spaces so that the two-character slice in
        ' the printer lookup starts at the code.
        Select Case gGAME
            Case "PB"  ' <--POWERBALL DETECTED
                gCurrentState = Trim(GetSetting(ProgramNameInRegistry, "Preferences", "PB State To Print", ""))

            Case "MM"  ' <--MEGAMILLION DETECTED
                gCurrentState = Trim(GetSetting(ProgramNameInRegistry, "Preferences", "MM State To Print", ""))

        End Select
    End Function

    ''' <summary>
    ''' Despite the name, the values come from PrintSet.ini, not the registry. Each offset is read
    ''' from the section named by the state's first two characters, and the slip-number position
    ''' from the shared SlipNumberAlign section.
    ''' </summary>
    Public Function GetUserPrinterSettingsFromRegistry(ByVal State) ''This function will ONLY get USER settings, except for the slipnumberalign unsettables

        Dim ValueTogetherSetting As String = ""
        Dim Values As Double = 0.0
        Dim ValueNames As String = ""

        ' ValueTogetherSetting and ValueNames record the current step before each read, so the
        ' error message can name the step and key that failed.
        Try

            ValueTogetherSetting = "1"
            ValueNames = "State"
            ' For example, "MN = MINNESOTA" becomes the section name "MN".
            State = Left(CStr(State), 2)

            ValueTogetherSetting = "2"
            ValueNames = "MB_H_Align"
            ' Each key is read twice: once into Values for the error message and once into the
            ' global. Text that CDbl cannot convert throws and lands in the Catch.
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_H_Align"))
            gMB_H_Align = CDbl(INIRead(Printer_INI_File, State, "MB_H_Align"))

            ValueTogetherSetting = "3"
            ValueNames = "MB_V_Align"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_V_Align"))
            gMB_V_Align = CDbl(INIRead(Printer_INI_File, State, "MB_V_Align"))

            ValueTogetherSetting = "4"
            ValueNames = "MB_H_Space"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_H_Space"))
            gMB_H_Space = CDbl(INIRead(Printer_INI_File, State, "MB_H_Space"))

            ValueTogetherSetting = "5"
            ValueNames = "MB_V_Space"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_V_Space"))
            gMB_V_Space = CDbl(INIRead(Printer_INI_File, State, "MB_V_Space"))

            ValueTogetherSetting = "6"
            ValueNames = "WB_BlockHeight"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_BlockHeight"))
            gWB_BlockHeight = CDbl(INIRead(Printer_INI_File, State, "WB_BlockHeight"))

            ValueTogetherSetting = "7"
            ValueNames = "WB_BlockWidth"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_BlockWidth"))
            gWB_BlockWidth = CDbl(INIRead(Printer_INI_File, State, "WB_BlockWidth"))

            ValueTogetherSetting = "8"
            ValueNames = "MB_BlockHeight"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_BlockHeight"))
            gMB_BlockHeight = CDbl(INIRead(Printer_INI_File, State, "MB_BlockHeight"))

            ValueTogetherSetting = "9"
            ValueNames = "MB_BlockWidth"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_BlockWidth"))
            gMB_BlockWidth = CDbl(INIRead(Printer_INI_File, State, "MB_BlockWidth"))

            ValueTogetherSetting = "10"
            ValueNames = "MultiPlay_H_Align"
            Values = CDbl(INIRead(Printer_INI_File, State, "MultiPlay_H_Align"))
            gMultiPlay_H_Align = CDbl(INIRead(Printer_INI_File, State, "MultiPlay_H_Align"))

            ValueTogetherSetting = "11"
            ValueNames = "MultiPlay_V_Align"
            Values = CDbl(INIRead(Printer_INI_File, State, "MultiPlay_V_Align"))
            gMultiPlay_V_Align = CDbl(INIRead(Printer_INI_File, State, "MultiPlay_V_Align"))

            ValueTogetherSetting = "12"
            ValueNames = "MultiPlay_H_Space"
            Values = CDbl(INIRead(Printer_INI_File, State, "MultiPlay_H_Space"))
            gMultiPlay_H_Space = CDbl(INIRead(Printer_INI_File, State, "MultiPlay_H_Space"))

            ValueTogetherSetting = "13"
            ValueNames = "MultiPlay_V_Space"
            Values = CDbl(INIRead(Printer_INI_File, State, "MultiPlay_V_Space"))
            gMultiPlay_V_Space = CDbl(INIRead(Printer_INI_File, State, "MultiPlay_V_Space"))

            ValueTogetherSetting = "14"
            ValueNames = "WB_H_Align"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_H_Align"))
            gWB_H_Align = CDbl(INIRead(Printer_INI_File, State, "WB_H_Align"))

            ValueTogetherSetting = "15"
            ValueNames = "WB_V_Align"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_V_Align"))
            gWB_V_Align = CDbl(INIRead(Printer_INI_File, State, "WB_V_Align"))

            ValueTogetherSetting = "16"
            ValueNames = "WB_H_Space"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_H_Space"))
            gWB_H_Space = CDbl(INIRead(Printer_INI_File, State, "WB_H_Space"))

            ValueTogetherSetting = "17"
            ValueNames = "WB_V_Space"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_V_Space"))
            gWB_V_Space = CDbl(INIRead(Printer_INI_File, State, "WB_V_Space"))

            ValueTogetherSetting = "18"
            ValueNames = "PP_H_Adjustment"
            Values = CDbl(INIRead(Printer_INI_File, State, "PP_H_Adjustment"))
            gPP_H_Adjustment = CDbl(INIRead(Printer_INI_File, State, "PP_H_Adjustment"))

            ValueTogetherSetting = "19"
            ValueNames = "PP_V_Adjustment"
            Values = CDbl(INIRead(Printer_INI_File, State, "PP_V_Adjustment"))
            gPP_V_Adjustment = CDbl(INIRead(Printer_INI_File, State, "PP_V_Adjustment"))

            ValueTogetherSetting = "20"
            ValueNames = "SectionSpace"
            Values = CDbl(INIRead(Printer_INI_File, State, "SectionSpace"))
            gSectionSpace = CDbl(INIRead(Printer_INI_File, State, "SectionSpace"))

            ValueTogetherSetting = "21"
            ValueNames = "WB_Initial_H_Offset"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_Initial_H_Offset"))
            gWB_Initial_H_Offset = CDbl(INIRead(Printer_INI_File, State, "WB_Initial_H_Offset"))

            ValueTogetherSetting = "22"
            ValueNames = "WB_Initial_V_Offset"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_Initial_V_Offset"))
            gWB_Initial_V_Offset = CDbl(INIRead(Printer_INI_File, State, "WB_Initial_V_Offset"))

            ValueTogetherSetting = "23"
            ValueNames = "WB_No_H_Rows"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_No_H_Rows"))
            gWB_No_H_Rows = CDbl(INIRead(Printer_INI_File, State, "WB_No_H_Rows"))

            ValueTogetherSetting = "24"
            ValueNames = "WB_No_V_Columns"
            Values = CDbl(INIRead(Printer_INI_File, State, "WB_No_V_Columns"))
            gWB_No_V_Columns = CDbl(INIRead(Printer_INI_File, State, "WB_No_V_Columns"))

            ValueTogetherSetting = "25"
            ValueNames = "MB_Initial_H_Offset"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_Initial_H_Offset"))
            gMB_Initial_H_Offset = CDbl(INIRead(Printer_INI_File, State, "MB_Initial_H_Offset"))

            ValueTogetherSetting = "26"
            ValueNames = "MB_Initial_V_Offset"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_Initial_V_Offset"))
            gMB_Initial_V_Offset = CDbl(INIRead(Printer_INI_File, State, "MB_Initial_V_Offset"))

            ValueTogetherSetting = "27"
            ValueNames = "MB_No_H_Rows"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_No_H_Rows"))
            gMB_No_H_Rows = CDbl(INIRead(Printer_INI_File, State, "MB_No_H_Rows"))

            ValueTogetherSetting = "28"
            ValueNames = "MB_No_V_Columns"
            Values = CDbl(INIRead(Printer_INI_File, State, "MB_No_V_Columns"))
            gMB_No_V_Columns = CDbl(INIRead(Printer_INI_File, State, "MB_No_V_Columns"))

            ValueTogetherSetting = "29"
            ValueNames = "Difference_In_Rows"
            Values = CDbl(INIRead(Printer_INI_File, State, "Difference_In_Rows"))
            gRowDifference = CDbl(INIRead(Printer_INI_File, State, "Difference_In_Rows"))

            ValueTogetherSetting = "30"
            ValueNames = "PayChoice_H_Align"
            Values = CDbl(INIRead(Printer_INI_File, State, "PayChoice_H_Align"))
            gPayChoice_H_Align = CDbl(INIRead(Printer_INI_File, State, "PayChoice_H_Align"))

            ValueTogetherSetting = "31"
            ValueNames = "PayChoice_V_Align"
            Values = CDbl(INIRead(Printer_INI_File, State, "PayChoice_V_Align"))
            gPayChoice_V_Align = CDbl(INIRead(Printer_INI_File, State, "PayChoice_V_Align"))

            ValueTogetherSetting = "32"
            ValueNames = "PayChoice_H_Space"
            Values = CDbl(INIRead(Printer_INI_File, State, "PayChoice_H_Space"))
            gPayChoice_H_Space = CDbl(INIRead(Printer_INI_File, State, "PayChoice_H_Space"))

            ValueTogetherSetting = "33"
            ValueNames = "H_Align"
            ' Not per state: every state shares this one slip-number position.
            Values = CDbl(INIRead(Printer_INI_File, "SlipNumberAlign", "H_Align"))
            gSlipNumber_H_Align = CDbl(INIRead(Printer_INI_File, "SlipNumberAlign", "H_Align"))
            ''Adding SlipNumber into the mix
            ValueTogetherSetting = "34"
            ValueNames = "V_Align"
            Values = CDbl(INIRead(Printer_INI_File, "SlipNumberAlign", "V_Align"))
            gSlipNumber_V_Align = CDbl(INIRead(Printer_INI_File, "SlipNumberAlign", "V_Align"))


        Catch ex As Exception
            MsgBox("An Error has occured." & vbNewLine & "Please contact http://braravio.com/Support/ with the following information:" &
                   vbNewLine & vbNewLine & "Routine = 45912677" & vbNewLine & "ERROR ANGLE = " & ValueTogetherSetting & vbNewLine & "Value = " & CStr(Values) &
                   vbNewLine & "Processing = " & ValueNames & vbNewLine & "ERROR DESCRIPTION = " & Err.Description)

            ' After the message the application is asked to exit. Globals read before the failing
            ' key keep their new values, and the rest keep their old ones.
            Application.Exit()
        End Try

    End Function


    ''' <summary>
    ''' Loads the globals from the "&lt;State&gt;-Defaults" section written by
    ''' CreateOrAddToThePrinter_INI_SettingsFile, so State should be the two-letter code: "MN" reads
    ''' "MN-Defaults". There is no error handling, so a value that cannot be converted throws to the
    ''' caller after earlier globals have already changed.
    ''' </summary>
    Public Function GetDefaultPrinterSettingsFromRegistry(ByVal State)

        Dim DefaultState As String = State & "-Defaults"

        gSlipNumber_H_Align = CDbl("0")  '' This the location of the slipnumber on the paper. It's not variable, so it has a default only
        gSlipNumber_V_Align = CDbl("0")  '' This the location of the slipnumber on the paper. It's not variable, so it has a default only
        gMB_H_Align = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_H_Align"))
        gMB_V_Align = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_V_Align"))
        gMB_H_Space = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_H_Space"))
        gMB_V_Space = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_V_Space"))
        gWB_BlockHeight = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_BlockHeight"))
        gWB_BlockWidth = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_BlockWidth"))
        gMB_BlockHeight = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_BlockHeight"))
        gMB_BlockWidth = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_BlockWidth"))
        gMultiPlay_H_Align = CDbl(INIRead(Printer_INI_File, DefaultState, "MultiPlay_H_Align"))
        gMultiPlay_V_Align = CDbl(INIRead(Printer_INI_File, DefaultState, "MultiPlay_V_Align"))
        gMultiPlay_H_Space = CDbl(INIRead(Printer_INI_File, DefaultState, "MultiPlay_H_Space"))
        gMultiPlay_V_Space = CDbl(INIRead(Printer_INI_File, DefaultState, "MultiPlay_V_Space"))
        gWB_H_Align = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_H_Align"))
        gWB_V_Align = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_V_Align"))
        gWB_H_Space = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_H_Space"))
        gWB_V_Space = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_V_Space"))
        gPP_H_Adjustment = CDbl(INIRead(Printer_INI_File, DefaultState, "PP_H_Adjustment"))
        gPP_V_Adjustment = CDbl(INIRead(Printer_INI_File, DefaultState, "PP_V_Adjustment"))
        gSectionSpace = CDbl(INIRead(Printer_INI_File, DefaultState, "SectionSpace"))
        gWB_Initial_H_Offset = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_Initial_H_Offset"))
        gWB_Initial_V_Offset = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_Initial_V_Offset"))
        gWB_No_H_Rows = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_No_H_Rows"))
        gWB_No_V_Columns = CDbl(INIRead(Printer_INI_File, DefaultState, "WB_No_V_Columns"))
        gMB_Initial_H_Offset = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_Initial_H_Offset"))
        gMB_Initial_V_Offset = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_Initial_V_Offset"))
        gMB_No_H_Rows = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_No_H_Rows"))
        gMB_No_V_Columns = CDbl(INIRead(Printer_INI_File, DefaultState, "MB_No_V_Columns"))
        gRowDifference = CDbl(INIRead(Printer_INI_File, DefaultState, "Difference_In_Rows"))
        gPayChoice_H_Align = CDbl(INIRead(Printer_INI_File, DefaultState, "PayChoice_H_Align"))
        gPayChoice_V_Align = CDbl(INIRead(Printer_INI_File, DefaultState, "PayChoice_V_Align"))
        gPayChoice_H_Space = CDbl(INIRead(Printer_INI_File, DefaultState, "PayChoice_H_Space"))

    End Function


    ''' <summary>
    ''' Writes the current globals into the state's plain section, which
    ''' GetUserPrinterSettingsFromRegistry reads, and into the shared slip position; the "-Defaults"
    ''' section is not written. Calling GetDefaultPrinterSettingsFromRegistry first therefore copies
    ''' the defaults over the user's values.
    ''' </summary>
    Public Function ChangeAllPrinterSettingsInRegistryToDefaultValuesFromGlobalVariables(ByVal State) ''This function will ONLY set the DEFAULTS!!!!

        Dim DefaultState As String = State & "-Defaults"
        Dim NormalState As String = State

        ' The slip position is written from the globals, and GetDefaultPrinterSettingsFromRegistry
        ' sets those to zero, so a reset after loading defaults also zeroes the shared slip
        ' position.
        INIWrite(Printer_INI_File, "SlipNumberAlign", "H_Align", gSlipNumber_H_Align)
        INIWrite(Printer_INI_File, "SlipNumberAlign", "V_Align", gSlipNumber_V_Align)
        INIWrite(Printer_INI_File, NormalState, "MB_H_Align", gMB_H_Align)
        INIWrite(Printer_INI_File, NormalState, "MB_V_Align", gMB_V_Align)
        INIWrite(Printer_INI_File, NormalState, "MB_H_Space", gMB_H_Space)
        INIWrite(Printer_INI_File, NormalState, "MB_V_Space", gMB_V_Space)
        INIWrite(Printer_INI_File, NormalState, "WB_BlockHeight", gWB_BlockHeight)
        INIWrite(Printer_INI_File, NormalState, "WB_BlockWidth", gWB_BlockWidth)
        INIWrite(Printer_INI_File, NormalState, "MB_BlockHeight", gMB_BlockHeight)
        INIWrite(Printer_INI_File, NormalState, "MB_BlockWidth", gMB_BlockWidth)
        INIWrite(Printer_INI_File, NormalState, "MultiPlay_H_Align", gMultiPlay_H_Align)
        INIWrite(Printer_INI_File, NormalState, "MultiPlay_V_Align", gMultiPlay_V_Align)
        INIWrite(Printer_INI_File, NormalState, "MultiPlay_H_Space", gMultiPlay_H_Space)
        INIWrite(Printer_INI_File, NormalState, "MultiPlay_V_Space", gMultiPlay_V_Space)
        INIWrite(Printer_INI_File, NormalState, "WB_H_Align", gWB_H_Align)
        INIWrite(Printer_INI_File, NormalState, "WB_V_Align", gWB_V_Align)
        INIWrite(Printer_INI_File, NormalState, "WB_H_Space", gWB_H_Space)
        INIWrite(Printer_INI_File, NormalState, "WB_V_Space", gWB_V_Space)
        INIWrite(Printer_INI_File, NormalState, "PP_H_Adjustment", gPP_H_Adjustment)
        INIWrite(Printer_INI_File, NormalState, "PP_V_Adjustment", gPP_V_Adjustment)
        INIWrite(Printer_INI_File, NormalState, "SectionSpace", gSectionSpace)
        INIWrite(Printer_INI_File, NormalState, "WB_Initial_H_Offset", gWB_Initial_H_Offset)
        INIWrite(Printer_INI_File, NormalState, "WB_Initial_V_Offset", gWB_Initial_V_Offset)
        INIWrite(Printer_INI_File, NormalState, "WB_No_H_Rows", gWB_No_H_Rows)
        INIWrite(Printer_INI_File, NormalState, "WB_No_V_Columns", gWB_No_V_Columns)
        INIWrite(Printer_INI_File, NormalState, "MB_Initial_H_Offset", gMB_Initial_H_Offset)
        INIWrite(Printer_INI_File, NormalState, "MB_Initial_V_Offset", gMB_Initial_V_Offset)
        INIWrite(Printer_INI_File, NormalState, "MB_No_H_Rows", gMB_No_H_Rows)
        INIWrite(Printer_INI_File, NormalState, "MB_No_V_Columns", gMB_No_V_Columns)
        INIWrite(Printer_INI_File, NormalState, "Difference_In_Rows", gRowDifference)
        INIWrite(Printer_INI_File, NormalState, "PayChoice_H_Align", gPayChoice_H_Align)
        INIWrite(Printer_INI_File, NormalState, "PayChoice_V_Align", gPayChoice_V_Align)
        INIWrite(Printer_INI_File, NormalState, "PayChoice_H_Space", gPayChoice_H_Space)

    End Function

    ''PLACE PRINT SETTINGS IN THE APPLICATION INI AS FOLLOWS:
    ''  GET TWODIGITSTATE COMPONENT
    ''  MAKE A STRING WITH "Defaults" ADDED AS A SUFFIX TO THE END.
    ''  THIS WILL BE USED AS THE DEFAULT LOCATION
    ''  WRITE CURRENT GPRINTING SETTING VARIABLES TO THIS SET LOCATION
    Public Function CreateOrAddToThePrinter_INI_SettingsFile(ByVal TwoDigitState)

        ' The code is used as it is for the user section and with "-Defaults" appended for the
        ' defaults section, which are the names the two readers look up.
        Dim DefaultState As String = TwoDigitState & "-Defaults"

        INIWrite(Printer_INI_File, "SlipNumberAlign", "H_Align", gSlipNumber_H_Align)
        INIWrite(Printer_INI_File, "SlipNumberAlign", "V_Align", gSlipNumber_V_Align)
        ' The first pass writes the user section. The second pass below writes the same values as
        ' defaults, so a newly added state starts with both sections equal.
        INIWrite(Printer_INI_File, TwoDigitState, "MB_H_Align", gMB_H_Align)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_V_Align", gMB_V_Align)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_H_Space", gMB_H_Space)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_V_Space", gMB_V_Space)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_BlockHeight", gWB_BlockHeight)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_BlockWidth", gWB_BlockWidth)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_BlockHeight", gMB_BlockHeight)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_BlockWidth", gMB_BlockWidth)
        INIWrite(Printer_INI_File, TwoDigitState, "MultiPlay_H_Align", gMultiPlay_H_Align)
        INIWrite(Printer_INI_File, TwoDigitState, "MultiPlay_V_Align", gMultiPlay_V_Align)
        INIWrite(Printer_INI_File, TwoDigitState, "MultiPlay_H_Space", gMultiPlay_H_Space)
        INIWrite(Printer_INI_File, TwoDigitState, "MultiPlay_V_Space", gMultiPlay_V_Space)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_H_Align", gWB_H_Align)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_V_Align", gWB_V_Align)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_H_Space", gWB_H_Space)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_V_Space", gWB_V_Space)
        INIWrite(Printer_INI_File, TwoDigitState, "PP_H_Adjustment", gPP_H_Adjustment)
        INIWrite(Printer_INI_File, TwoDigitState, "PP_V_Adjustment", gPP_V_Adjustment)
        INIWrite(Printer_INI_File, TwoDigitState, "SectionSpace", gSectionSpace)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_Initial_H_Offset", gWB_Initial_H_Offset)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_Initial_V_Offset", gWB_Initial_V_Offset)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_No_H_Rows", gWB_No_H_Rows)
        INIWrite(Printer_INI_File, TwoDigitState, "WB_No_V_Columns", gWB_No_V_Columns)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_Initial_H_Offset", gMB_Initial_H_Offset)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_Initial_V_Offset", gMB_Initial_V_Offset)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_No_H_Rows", gMB_No_H_Rows)
        INIWrite(Printer_INI_File, TwoDigitState, "MB_No_V_Columns", gMB_No_V_Columns)
        INIWrite(Printer_INI_File, TwoDigitState, "Difference_In_Rows", gRowDifference)
        INIWrite(Printer_INI_File, TwoDigitState, "PayChoice_H_Align", gPayChoice_H_Align)
        INIWrite(Printer_INI_File, TwoDigitState, "PayChoice_V_Align", gPayChoice_V_Align)
        INIWrite(Printer_INI_File, TwoDigitState, "PayChoice_H_Space", gPayChoice_H_Space)

        ' The slip position is written a second time with the same values, which leaves the file
        ' unchanged.
        INIWrite(Printer_INI_File, "SlipNumberAlign", "H_Align", gSlipNumber_H_Align)
        INIWrite(Printer_INI_File, "SlipNumberAlign", "V_Align", gSlipNumber_V_Align)
        INIWrite(Printer_INI_File, DefaultState, "MB_H_Align", gMB_H_Align)
        INIWrite(Printer_INI_File, DefaultState, "MB_V_Align", gMB_V_Align)
        INIWrite(Printer_INI_File, DefaultState, "MB_H_Space", gMB_H_Space)
        INIWrite(Printer_INI_File, DefaultState, "MB_V_Space", gMB_V_Space)
        INIWrite(Printer_INI_File, DefaultState, "WB_BlockHeight", gWB_BlockHeight)
        INIWrite(Printer_INI_File, DefaultState, "WB_BlockWidth", gWB_BlockWidth)
        INIWrite(Printer_INI_File, DefaultState, "MB_BlockHeight", gMB_BlockHeight)
        INIWrite(Printer_INI_File, DefaultState, "MB_BlockWidth", gMB_BlockWidth)
        INIWrite(Printer_INI_File, DefaultState, "MultiPlay_H_Align", gMultiPlay_H_Align)
        INIWrite(Printer_INI_File, DefaultState, "MultiPlay_V_Align", gMultiPlay_V_Align)
        INIWrite(Printer_INI_File, DefaultState, "MultiPlay_H_Space", gMultiPlay_H_Space)
        INIWrite(Printer_INI_File, DefaultState, "MultiPlay_V_Space", gMultiPlay_V_Space)
        INIWrite(Printer_INI_File, DefaultState, "WB_H_Align", gWB_H_Align)
        INIWrite(Printer_INI_File, DefaultState, "WB_V_Align", gWB_V_Align)
        INIWrite(Printer_INI_File, DefaultState, "WB_H_Space", gWB_H_Space)
        INIWrite(Printer_INI_File, DefaultState, "WB_V_Space", gWB_V_Space)
        INIWrite(Printer_INI_File, DefaultState, "PP_H_Adjustment", gPP_H_Adjustment)
        INIWrite(Printer_INI_File, DefaultState, "PP_V_Adjustment", gPP_V_Adjustment)
        INIWrite(Printer_INI_File, DefaultState, "SectionSpace", gSectionSpace)
        INIWrite(Printer_INI_File, DefaultState, "WB_Initial_H_Offset", gWB_Initial_H_Offset)
        INIWrite(Printer_INI_File, DefaultState, "WB_Initial_V_Offset", gWB_Initial_V_Offset)
        INIWrite(Printer_INI_File, DefaultState, "WB_No_H_Rows", gWB_No_H_Rows)
        INIWrite(Printer_INI_File, DefaultState, "WB_No_V_Columns", gWB_No_V_Columns)
        INIWrite(Printer_INI_File, DefaultState, "MB_Initial_H_Offset", gMB_Initial_H_Offset)
        INIWrite(Printer_INI_File, DefaultState, "MB_Initial_V_Offset", gMB_Initial_V_Offset)
        INIWrite(Printer_INI_File, DefaultState, "MB_No_H_Rows", gMB_No_H_Rows)
        INIWrite(Printer_INI_File, DefaultState, "MB_No_V_Columns", gMB_No_V_Columns)
        INIWrite(Printer_INI_File, DefaultState, "Difference_In_Rows", gRowDifference)
        INIWrite(Printer_INI_File, DefaultState, "PayChoice_H_Align", gPayChoice_H_Align)
        INIWrite(Printer_INI_File, DefaultState, "PayChoice_V_Align", gPayChoice_V_Align)
        INIWrite(Printer_INI_File, DefaultState, "PayChoice_H_Space", gPayChoice_H_Space)

        ' Confirms which file and which state section were written; it is shown after every call,
        ' including when an existing state is overwritten.
        MsgBox("Settings added to the INI File " & Printer_INI_File & vbNewLine & "for the State """ & TwoDigitState & """", MsgBoxStyle.Information, ProgramName)

    End Function


    ''*****************************************************************************************************
    '''' THE REGISTERED SERIAL NUMBER IS BUILT UP PIECE BY PIECE BELOW
    ''*****************************************************************************************************


    Public Function HumptyDumptyDumpty1()
        ' Starts RegisteredSerialNumber from scratch. Each later method appends one piece and
        ' calls the next, so calling this first method alone yields the complete value, and
        ' calling it again rebuilds the value instead of doubling it.
        RegisteredSerialNumber = "<SERIAL_PART_01>"
        HumptyDumpty2()
    End Function

    Public Function HumptyDumpty2()
        ' Each link appends its piece and then hands on, so the pieces always join in the same
        ' order.
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_02>"
        HumptyDumpty3()
    End Function

    Public Function HumptyDumpty3()
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_03>"
        HumptyDumpty4()
    End Function

    Public Function HumptyDumpty4()
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_04>"
        HumptyDumpty5()
    End Function

    Public Function HumptyDumpty5()
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_05>"
        HumptyDumpty6()
    End Function

    Public Function HumptyDumpty6()
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_06>"
        HumptyDumpty7()
    End Function

    Public Function HumptyDumpty7()
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_07>"
        HumptyDumpty8()
    End Function

    Public Function HumptyDumpty8()
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_08>"
        HumptyDumpty9()
    End Function

    Public Function HumptyDumpty9()
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_09>"
        HumptyDumpty10()
    End Function
    Public Function HumptyDumpty10()
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_10>"
        HumptyDumpty11()
    End Function
    Public Function HumptyDumpty11()
        ' Last piece; the chain ends here and control returns to the first caller.
        RegisteredSerialNumber = RegisteredSerialNumber & "<SERIAL_PART_11>"

    End Function

    ''TO BE USED ON A NAME TEXT BOX!..
    Public Function TextBoxIsEmpty(ByVal strToCheck) As Boolean

        ' Only an exactly empty value counts as empty; a string of spaces returns False.
        If strToCheck = "" Then
            Return True
        Else
            Return False
        End If

    End Function

    ''Checks if name is valid.  If not, returns false.
    ''Note that this sub isn't for checking if a
    ''Certain person is in any kind of data base.
    ''Any name should be ok here.
    Public Function NameIsValid(ByRef NameToCheck) As Boolean

        Dim length As Integer
        Dim i As Integer
        Dim letter As String
        ' The result starts as True, and only names made entirely of characters not in the
        ' rejection list below keep it.
        NameIsValid = True

        ' Length of name
        length = Len(NameToCheck)

        ' If nothing is in box.
        If NameToCheck = "" Then
            Return False
        End If

        ' Loop through each letter.
        For i = 1 To length
            letter = Mid(NameToCheck, i, 1)
            Select Case letter
                ' Rejects spaces, digits and the listed punctuation, so "Mary Ann", "O'Neil" and
                ' "Smith-Jones" all fail. Letters, including accented ones, pass because they are
                ' not listed.
                Case " ", "~", "!", "@", "#", "$", "%", "^", "&", "*", "(", ")", "_", "+", "`", "-", "=", "<", ">", "?", "/", ".", "[", "]", "{", "}", "\", "|", ",", ";", "'", ":", Chr(34), "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"
                    Return False
            End Select
        Next i

    End Function

    ' This sub checks if an email is valid.  If not, returns false.
    Public Function eMailIsValid(ByRef eMailEntered) As Boolean


        Dim length As Integer
        Dim i As Integer
        Dim letter As String
        Dim dotCheck As String
        Dim LowerCaseEmail As String

        Dim hasDot As Boolean = False
        Dim hasAt As Boolean = False

        eMailIsValid = True

        ' Length of email
        length = Len(eMailEntered)

        ' If nothing is in box.
        If eMailEntered = "" Then
            Return False
        End If

        ' Loop through each letter.
        For i = 1 To length
            letter = Mid(eMailEntered, i, 1)

            ' Only the presence of a dot and an at sign is recorded; their order and the number of
            ' at signs are not checked.
            If letter = "." Then
                hasDot = True
            End If
            If letter = "@" Then
                hasAt = True
            End If

            Select Case letter
                ' Letters, digits and "@", ".", "-" and "_" are allowed, and each allowed
                ' character is collected in lower case.
                Case " ", "~", "!", "#", "$", "%", "^", "&", "*", "(", ")", "+", "`", "=", "<", ">", "?", "/", "[", "]", "{", "}", "\", "|", ",", ";", "'", ":", Chr(34)
                    Return False
                Case Else
                    LowerCaseEmail = LowerCaseEmail & LCase(letter)

            End Select
        Next i

        ' The lower-cased text is written back through the ByRef argument before the final checks,
        ' so the caller's value changes even when the address is then rejected.
        eMailEntered = LowerCaseEmail

        ' Check for a dot and an at sign
        If hasDot = False Or hasAt = False Then
            Return False
        End If

        ' Check for a dot again, with at least two characters after the last one
        dotCheck = Mid(eMailEntered, InStrRev(eMailEntered, ".") + 1)
        If Len(dotCheck) < 2 Then
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns True at the first character found in the rejection list. For the "Tab3" caller,
    ''' commas and periods are removed first, so "1,500" passes there but fails for any other
    ''' caller. Trim turns a space into "", which is listed, so spaces count as non-integer.
    ''' Characters not listed pass, and an empty input returns False.
    ''' </summary>
    Public Function IsNonIntegerCharacters(ByVal NumberToCheck, ByVal WhosCalling) As Boolean
        Dim NumberLength, i As Integer
        Dim IndividualNumber As String
        ' NumberToCheck is ByVal, so the stripping changes only this local copy, not the caller's
        ' text.
        If WhosCalling = "Tab3" Then
            RemoveCommasForTesting(NumberToCheck)
        End If
        NumberLength = Len(NumberToCheck)

        For i = 1 To NumberLength
            IndividualNumber = Trim(Mid(NumberToCheck, i, 1))

            Select Case IndividualNumber
                Case " ", "~", "!", "@", "#", "$", "%", "^", "&", "*", "(", ")", "_", "+", "`", "-", "=", "<", ">", "?", "/", ".", "[", "]", "{", "}", "\", "|", ",", "q", "w", "e", "r", "t", "y", "u", "i", "o", "p", "a", "s", "d", "f", "g", "h", "j", "k", "l", "z", "x", "c", "v", "b", "n", "m", "Q", "W", "E", "R", "T", "Y", "U", "I", "O", "P", "A", "S", "D", "F", "G", "H", "J", "K", "L", "Z", "X", "C", "V", "B", "N", "M", ";", "'", "", ":"
                    Return True
            End Select
            IsNonIntegerCharacters = False
        Next i

    End Function

    ''When testing for characters in a string, commas are never counted.
    ''so they must be eliminated if in fact its more than 3 digits.
    Public Function RemoveCommasForTesting(ByRef NumberToCheck)

        Dim i As Integer
        Dim OneDigit As String
        Dim PrimaryStringWithoutComma As String

        ' Periods are dropped as well as commas: "1,234.50" becomes "123450", and that result
        ' replaces the caller's value.
        For i = 1 To Len(NumberToCheck)
            If Mid(NumberToCheck, i, 1) <> "," Then
                If Mid(NumberToCheck, i, 1) <> "." Then
                    PrimaryStringWithoutComma = PrimaryStringWithoutComma & Mid(NumberToCheck, i, 1)
                End If
            End If
        Next

        NumberToCheck = PrimaryStringWithoutComma

    End Function

    Public Function Digit_Is_A_Number(ByVal OneDigit) As Boolean

        ' Meant for a single character. The sign and the decimal point count as numeric, and any
        ' longer string returns False.
        Select Case OneDigit

            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", "-", "+"
                Return True

        End Select

        Return False

    End Function


    ''FIND EVERY POWERBALL IN A STRING OF ONE ROW, COMMA SEPARATED
    Public Function MakeStringOf_AllPowerballs()

        strOfPowerballNumbers = ""
        Dim i As Integer
        Const PowerballColumn As Integer = 5

        ' Column 5 of every row is joined with commas, and RemoveEndComma then drops the trailing
        ' comma.
        For i = 0 To AllNumbers.GetUpperBound(0)
            strOfPowerballNumbers = strOfPowerballNumbers & AllNumbers(i, PowerballColumn) & ","
        Next

        RemoveEndComma(strOfPowerballNumbers)

    End Function


    'This function will remove the extra comma at the end
    'of a string.  Always call this when making strings
    'to prevent an empty last item when splitting.
    Public Function RemoveEndComma(ByRef StringToFix) As String

        ' Removes one trailing comma in place: "5,12,," becomes "5,12,". The return value is set
        ' only when a comma was removed and is Nothing otherwise, so callers rely on the ByRef
        ' argument.
        If StringToFix <> "" Then
            If Right(StringToFix, 1) = "," Then
                StringToFix = Left(StringToFix, (Len(StringToFix) - 1))

                Return StringToFix
            End If
        End If

    End Function

    Public Function StringEqualsZero(ByVal StringTOCheck) As Boolean
        Dim BooleanToReturn As Boolean
        BooleanToReturn = False
        ' CInt reads "0", "00" and " 0" as zero. An empty or non-numeric string throws instead of
        ' returning False.
        If CInt(StringTOCheck) = 0 Then
            Return True
        End If
        Return False

    End Function
    Public Function Make_It_A_Two_Digit_Number(ByRef SingleDigitNumberToChange) As String

        ' Pads only when the trimmed text is shorter than two characters: "7" and " 7" become
        ' "07", an empty value becomes "0", and "12" or " 12" is returned untouched. Because the
        ' parameter is ByRef, the caller's variable changes too.
        If Len(Trim(SingleDigitNumberToChange)) < 2 Then
            SingleDigitNumberToChange = "0" & Trim(SingleDigitNumberToChange)

        End If

        Return SingleDigitNumberToChange

    End Function

    Public Function CapitalizeFirstLetterInString(ByRef NameToCapitalize)

        ' Everything is lower-cased first, so only the first character ends up upper case: "mARY
        ' ann" becomes "Mary ann".
        NameToCapitalize = LCase(NameToCapitalize)
        Dim FirstLetter As String
        Dim RestOfName As String

        FirstLetter = UCase(Mid(NameToCapitalize, 1, 1))
        RestOfName = Mid(NameToCapitalize, 2, (Len(NameToCapitalize)))

        NameToCapitalize = FirstLetter & RestOfName

    End Function


    ' Put numbers into proper order. Example: 24 3 11 51 ---> 3 11 24 51
    Public Function PutStringsInOrderLowToHightest(ByRef StringTOChange)

        Dim PrimaryNumberStrings() As String
        ReDim PrimaryNumberStrings(5)
        Dim TempString As String
        Dim numsplit As Integer
        Dim sizes As Integer
        Dim HigestNumber As Integer
        Dim LowestNumber As Integer
        Dim numbersFound As Integer
        Dim i As Integer
        Dim MagicLine As String = " ,"
        Dim SeperatorArray() As Char = MagicLine.ToCharArray()

        ' Splits on spaces and commas after dropping a trailing comma. Six items are needed; the
        ' sixth is kept apart as the extra ball and is not sorted.
        RemoveEndComma(StringTOChange)
        PrimaryNumberStrings = StringTOChange.Split(SeperatorArray)

        ' LowestNumber starts at the game maximum and HigestNumber at 0, so this pass finds the
        ' actual range of the first five values.
        LowestNumber = HighestPossibleLotteryNumber

        For i = 0 To 4
            numsplit = CInt(Val(PrimaryNumberStrings(i)))
            If numsplit <= LowestNumber Then LowestNumber = numsplit
            If numsplit >= HigestNumber Then HigestNumber = numsplit
        Next


        numbersFound = 1

        ' Counting sort by value: each value from lowest to highest is matched against the five
        ' items, and the first match is taken with its original text. "24 3 11 51 7 12" gives "3 7
        ' 11 24 51 12". A repeated value is emitted only once, so duplicates make the result
        ' shorter.
        For sizes = LowestNumber To HigestNumber
            For i = 0 To 4

                If Val(PrimaryNumberStrings(i)) = sizes Then
                    TempString = TempString & PrimaryNumberStrings(i) & " "
                    numbersFound = numbersFound + 1
                    Exit For
                End If

            Next
            ' numbersFound starts at 1, so reaching 6 means all five values have been placed and
            ' the remaining range can be skipped.
            If numbersFound = 6 Then
                Exit For
            End If
        Next

        ' The sixth item is appended last, unsorted, after the space that follows the fifth value.
        ' The whole result is space-separated.
        TempString = TempString & PrimaryNumberStrings(5)

        StringTOChange = TempString


    End Function


    Public Function MakeArrayFromLinesInRichTextBox()

    End Function

    ''FIND EVERY WHITE BALL IN A SINGLE STRING, COMMA SEPARATED
    Public Function MakeStringOf_AllWhiteNumbers(ByVal FormMain As frmMain)
        strOfWhiteNumbers = ""
        Dim i As Integer
        Const FirstNumberInString As Integer = 1
        Const LastNumberInString As Integer = 14


        For i = 0 To FormMain.lstAllNumbers.Items.Count - 1

            ' Takes the first 14 characters of each list row, the width of five two-digit numbers
            ' with single separators such as "01 02 03 04 05", and joins the rows with commas.
            strOfWhiteNumbers = strOfWhiteNumbers & Mid(FormMain.lstAllNumbers.Items(i), FirstNumberInString, LastNumberInString) & ","
        Next


        RemoveEndComma(strOfWhiteNumbers)

    End Function

    ''REPLACE COMMAS WITH SPACES
    Public Function ReplaceCommasWithSpaces(ByRef StringToChange)

        ' Late-bound Replace on the untyped argument replaces every comma, so "5,12,30" becomes "5
        ' 12 30".
        StringToChange = StringToChange.replace(",", " ")

    End Function

    ''When a string is reorganized and put together into a string,
    ''the numbers are seperated by spaces.  This function changes
    ''that space into a comma.
    Public Function ReplaceSpaceswithCommasInSingleRowOfNumbers(ByRef StringToChange)

        ' The reverse conversion: every space becomes a comma, so a doubled space yields an empty
        ' item when the text is split later.
        StringToChange = StringToChange.replace(" ", ",")

    End Function



    ''HOW MANY COMMAS IN A STRING....
    Public Function NumberOfCommasFound(ByVal LengthOfString, ByVal StringToCheck)

        Dim i, NumberOfCommas As Integer
        Dim CheckFor_Comma As String

        ' Counts commas only within the first LengthOfString characters: ("1,2,3", 5) returns 2,
        ' and a smaller length counts only a prefix.
        For i = 1 To LengthOfString
            CheckFor_Comma = Mid(StringToCheck, i, 1)
            If CheckFor_Comma = "," Then

                NumberOfCommas = NumberOfCommas + 1

            End If
        Next

        Return NumberOfCommas

    End Function

    ' If String has Zero 00 then return true
    ''Checks each number between the commas, then the last number of the string.
    Public Function CheckForZeros(ByVal StringToCheck) As Boolean

        Dim OneNumberFromString, IndividualDigit, SofarString As String
        Dim LastCharacterOfString, SecondToLastCharacterOfString As String
        Dim i, CommaLocation As Integer

        CheckForZeros = False

        ' StringToCheck is ByVal, so removing the end comma changes only this copy.
        RemoveEndComma(StringToCheck)

        Dim EndOfString As Integer = Len(StringToCheck)

        For i = 1 To EndOfString
            IndividualDigit = Mid(StringToCheck, i, 1)
            ' CommaLocation counts the characters since the previous comma, including the comma
            ' itself: 3 means a two-digit item comes before it, and 2 a one-digit item.
            CommaLocation = CommaLocation + 1
            If IndividualDigit = "," Then
                ' In "05,00,12" the second comma is reached with a count of 3, so "00" is checked
                ' and True is returned. Items of any other length leave OneNumberFromString
                ' holding the previous item.
                If CommaLocation = 3 Then
                    OneNumberFromString = Mid(StringToCheck, i - 2, 2) 'Picks up the two digits before the comma
                End If
                If CommaLocation = 2 Then
                    OneNumberFromString = Mid(StringToCheck, i - 1, 1)  'Picks up the one digit before the comma
                End If
                CommaLocation = 0

                If StringEqualsZero(OneNumberFromString) = True Then
                    Return True
                End If
            End If

        Next

        ' Catch if user puts number there and it's zero
        LastCharacterOfString = Mid(StringToCheck, EndOfString, 1)
        ' The last item has no comma after it, so it is checked here: two characters when neither
        ' of the last two is a comma, otherwise just the last character. For example, "5,12,0"
        ' checks "0" and returns True.
        SecondToLastCharacterOfString = Mid(StringToCheck, (EndOfString - 1), 1)

        If LastCharacterOfString <> "," Then
            If LastCharacterOfString <> "," And SecondToLastCharacterOfString <> "," Then
                OneNumberFromString = Mid(StringToCheck, (EndOfString - 1), 2)
                If StringEqualsZero(OneNumberFromString) = True Then
                    Return True
                End If
            Else
                SofarString = LastCharacterOfString
                If StringEqualsZero(SofarString) = True Then
                    Return True
                End If
            End If
        End If

    End Function


    ' Easy spotting for number of duplicates in a string
    Public Function Find_Number_Of_Duplicates(ByRef NumberToCheck, ByRef HowManyFound, ByVal EliminateDuplicateNuumbers)
        Dim i, j, k, NumberOfStringOccurances As Integer
        HowManyFound = 0

        ' NumberToCheck is ByRef, so the caller's value is padded to two digits here.
        Call Make_It_A_Two_Digit_Number(NumberToCheck)

        NumberOfStringOccurances = EliminateDuplicateNuumbers.Length

        j = 0

        ' Counts occurrences of the padded text as a substring, jumping past each match start.
        ' With a list of two-digit items the count is exact, since a two-digit needle cannot span
        ' a comma: "05,12,05,33,40" searched for "5" finds "05" twice.
        For i = 0 To NumberOfStringOccurances

            If j > -1 Then
                k = NumberOfStringOccurances - i
                j = EliminateDuplicateNuumbers.IndexOf(CStr(NumberToCheck), i, k)
                If j = -1 Then Exit For
                HowManyFound = HowManyFound + 1
                i = j
            Else
                Exit For
            End If

        Next

    End Function

    Public Function MakeCompleteRowTwoDigitsEachNumberForFiveNumbers(ByRef PassedNumber)

        Dim i As Integer
        Dim MagicLine As String = " ,"
        Dim SeperatorArray() As Char = MagicLine.ToCharArray()

        Dim WholeNumber() As String
        ReDim WholeNumber(4)
        Dim finalnumber As String

        PassedNumber = Trim(PassedNumber)
        WholeNumber = PassedNumber.Split(SeperatorArray)

        ' "3 17 5 40 9" becomes "03,17,05,40,09", both returned and written back. The split rules
        ' match the six-number version, and fewer than five items throw.
        For i = 0 To 4
            If i <> 4 Then
                finalnumber = finalnumber & Make_It_A_Two_Digit_Number(WholeNumber(i)) & ","
            Else
                finalnumber = finalnumber & Make_It_A_Two_Digit_Number(WholeNumber(i))
            End If
        Next

        MakeCompleteRowTwoDigitsEachNumberForFiveNumbers = finalnumber
        PassedNumber = finalnumber

    End Function

    Public Function DuplicateNumbersInString(ByVal NumbersToCheck) As Boolean
        Dim TempStuff() As String
        Dim HowManyFound As Integer
        Dim WhatToLookFor As String
        Dim EliminateDuplicateNumbers As String
        Dim i As Integer

        DuplicateNumbersInString = False

        TempStuff = Split(NumbersToCheck, ",")

        ' Joins only the first five items into the search list, leaving out any sixth item such as
        ' the extra ball. At least five items are required.
        EliminateDuplicateNumbers = TempStuff(0) & "," & TempStuff(1) & "," & TempStuff(2) & "," & TempStuff(3) & "," & TempStuff(4)

        For i = 0 To 4


            WhatToLookFor = TempStuff(i)
            ' Each item is counted in that list, and a count above one means it appears twice. The
            ' list is not padded, so counts are exact for two-digit input like that from
            ' MakeCompleteRowTwoDigitsEachNumberForFiveNumbers: "05,12,05,33,40" returns True.
            Find_Number_Of_Duplicates(WhatToLookFor, HowManyFound, EliminateDuplicateNumbers)


            If HowManyFound > 1 Then
                DuplicateNumbersInString = True
                Exit For
            End If
        Next
    End Function

    Public Function MakeSureMegaBallIsNoGreaterThanTheMaxNumberAllowed(ByRef PassedNumber)

        ' Clamps only from above and writes back through ByRef. With a maximum of 42, 50 becomes
        ' 42, while zero or negative values pass unchanged.
        If PassedNumber > HighestPossiblePowerBallNumber Then
            PassedNumber = HighestPossiblePowerBallNumber
        End If

        Return PassedNumber

    End Function

    Public Function CheckScreenResolution()

        Dim ScreenHeightString As String
        Dim ScreenWidthString As String
        Dim ScreenResolutionExplaner As String

        ' Right(..., 4) keeps the last four characters of the labelled text, which is the number
        ' itself for three- and four-digit sizes: 768 yields " 768", trimmed below. VirtualScreen
        ' spans all monitors together.
        ScreenHeightString = Right(("VirtualScreen: " & (System.Windows.Forms.SystemInformation.VirtualScreen.Height).ToString), 4)
        ScreenWidthString = Right(("VirtualScreen: " & (System.Windows.Forms.SystemInformation.VirtualScreen.Width).ToString), 4)

        ScreenResolutionExplaner = "Your Screen Resolution is " & Trim(ScreenWidthString) & " x " & Trim(ScreenHeightString) & "." & vbNewLine & vbNewLine &
            "This program is designed to run on machines running a screen Resolution of 800 x 600 or higher." & vbNewLine &
            vbNewLine & "Please adjust your settings to meet these requirments and run The Lottery Picker 2007 again"

        ' Below 800 wide or 600 high, two messages are shown and End stops the process
        ' immediately, so no later startup code runs.
        If CInt(Trim(ScreenWidthString)) < 800 Or CInt(Trim(ScreenHeightString)) < 600 Then
            MsgBox(ScreenResolutionExplaner, MsgBoxStyle.Information, ProgramName)
            MsgBox("The Lottery Picker 2007 will now Exit...", MsgBoxStyle.Exclamation, ProgramName)
            End
        End If

    End Function

    Public Function CheckColorBitDepth()

    End Function


    Public Function ToolTips()

        ' The delays are applied to the main form that Main created.
        Dim TipForm As frmMain = FormMain

        ' Delays are in milliseconds: half a second before the first tip, a tenth of a second
        ' between tips, and five seconds visible.
        TipForm.ToolTip1.InitialDelay = 500
        TipForm.ToolTip1.ReshowDelay = 100
        TipForm.ToolTip1.AutoPopDelay = 5000

    End Function

End Module
