''' <summary>
''' The form reads and writes shared globals (gKeeperFile, EditRequest, gGAME, ProgramDisabled) and
''' writes its results into controls on the main form passed to the constructor. The value of
''' EditRequest when the form opens decides whether Save creates a new file or renames the current
''' one.
''' </summary>
Public Class frmNewKeeperFile

    ''' <summary>
    ''' The main form reference is stored before InitializeComponent so that Load, which reads the
    ''' main form's combo box in rename mode, can use it.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        MyBase.New()

        FormMain = PassedFormName

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Reference to the calling main form; every list, label and timer update after a save goes
    ''' through it.
    ''' </summary>
    Dim FormMain As frmMain

    ''' <summary>
    ''' Runs the whole save: check the typed name, record it as the last keeper file, then either
    ''' create an empty file or copy-and-delete the old one, update the main form and close. Every
    ''' rejection puts a reason in lblInstructions, beeps and exits, leaving the form open for
    ''' another try.
    ''' </summary>
    Function MakeNewKeeperFile()
        Dim NewFileName, NotValidMessage As String
        Dim SreamWriter As System.IO.StreamWriter
        Dim NewName As String
        Dim OldName As String

        ' Captured before anything changes so the rename can copy from it and a failed rename can
        ' restore it.
        OldName = gKeeperFile
        ' A disabled program stops here, before any name is checked or any file is touched.
        If ProgramDisabled = True Then
            FormMain.UnRegisteredUserInfo()
            Exit Function
        End If

        ' Trimming means a name of only spaces counts as empty in the check below.
        NewFileName = Trim(Me.txtNewKeeperFile.Text)    'Get the name from the textbox

        'Add the appropraiet extention to the name
        Select Case gGAME
            ' The extension follows the current game: "Mine" becomes "Mine.win" under PB and
            ' "Mine.mmb" under MM. The name has no folder, so StreamWriter and File.Copy resolve
            ' it against the current working directory.
            Case "PB"
                NewName = Trim(NewFileName & ".win")
            Case "MM"
                NewName = Trim(NewFileName & ".mmb")
        End Select

        ' The checks run in order and stop at the first failure: empty, illegal for Windows,
        ' already on disk, then the two refused test names.
        If NewFileName = "" Then
            Me.lblInstructions.ForeColor = Color.Red
            Me.lblInstructions.Text = "Nothing to save.  Please enter a file name..."
            CallBeeper()
            Exit Function

        ElseIf FileNameIsValid(NewFileName, NotValidMessage) = False Then   'the file name may not be legal
            ' FileNameIsValid has already filled NotValidMessage and set the label colour, so only
            ' the text is set here.
            lblInstructions.Text = NotValidMessage
            CallBeeper()
            Exit Function

            'Check to see if the file name exist
        ElseIf FileExist(NewName) = True Then
            Me.lblInstructions.ForeColor = Color.Red
            Me.lblInstructions.Text = "The name you have entered: (" & Trim(Me.txtNewKeeperFile.Text) & ") already exist." & vbCrLf & vbCrLf & "Please choose another file name."
            txtNewKeeperFile.Focus()
            txtNewKeeperFile.SelectionStart = 0
            txtNewKeeperFile.SelectionLength = Len(Me.lblInstructions.Text)
            CallBeeper()
            Exit Function


            'check to see that the file name is not "Test"
        ElseIf UCase(NewFileName) = "TEST" Then
            Me.lblInstructions.ForeColor = Color.Red
            Me.lblInstructions.Text = "The name you have entered: (" & Trim(NewFileName) & ") is not allowed." & vbCrLf & vbCrLf & "Please choose another file name."
            txtNewKeeperFile.Focus()
            txtNewKeeperFile.SelectionStart = 0
            txtNewKeeperFile.SelectionLength = Len(Me.lblInstructions.Text)
            CallBeeper()
            Exit Function


            'check to see that the file name is not "Test1"
        ElseIf UCase(NewFileName) = "TEST1" Then
            Me.lblInstructions.ForeColor = Color.Red
            Me.lblInstructions.Text = "The name you have entered: (" & Trim(NewFileName) & ") is not allowed." & vbCrLf & vbCrLf & "Please choose another file name."
            txtNewKeeperFile.Focus()
            txtNewKeeperFile.SelectionStart = 0
            txtNewKeeperFile.SelectionLength = Len(Me.lblInstructions.Text)
            CallBeeper()
            Exit Function

        Else
            ' From here the name is accepted. The setting and gKeeperFile are updated before the
            ' file work and are put back only if the file work below throws.
            NewKeeperFileCreated = True
            JustCreatedANewFile = True
            ' Persisted through SaveSetting, so the name outlasts this session.
            SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", NewName)
            gKeeperFile = NewName

            If EditRequest = False Then
                'add a new keeper file
                Try
                    ' Writing an empty string and closing leaves a zero-length file on disk.
                    SreamWriter = New System.IO.StreamWriter(NewName)   'Create a new file
                    SreamWriter.Write("")
                    SreamWriter.Close()
                Catch ex As Exception
                    MsgBox("Error: " & ex.Message & vbCrLf & "Try a different file name.", MsgBoxStyle.Critical, "The Lottery Picker 2007")
                    gKeeperFile = OldName
                    SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", gKeeperFile)
                    NewKeeperFileCreated = False
                    Exit Function
                End Try
            End If
            'The code below will rename the keeperfile if the user needed to rename it.
            Try
                If EditRequest = True Then
                    ' Copy followed by Delete rather than a move. File.Copy throws if NewName
                    ' already exists, which sends control to the Catch below.
                    System.IO.File.Copy(OldName, NewName)  'Copy all the data from the old file to the new one
                    System.IO.File.Delete(OldName)         'Remove the old file

                    'Now change the program settings, and program to reflecf the new name

                    JustCreatedANewFile = False
                    Dim recNo As Integer = 0
                    ' The combo box lists names without extension, so the last four characters
                    ' (".win" or ".mmb") are cut off to find the old entry. For example, "Old.win"
                    ' becomes "Old".
                    FormMain.cboListOfKeepers.Items.Remove(Mid(OldName, 1, Len(OldName) - 4))
                    ' recNo is 0, so the renamed entry goes to the top of the list, not to the old
                    ' entry's position.
                    FormMain.cboListOfKeepers.Items.Insert(recNo, NewFileName)


                    FormMain.cboListOfKeepers.SelectedItem = NewFileName

                Else
                    ' A new file's name is appended at the end of the list and then selected.
                    FormMain.cboListOfKeepers.Items.Add(NewFileName)
                    FormMain.cboListOfKeepers.SelectedItem = NewFileName
                End If

            Catch ex As Exception
                ' Any failure while renaming or updating the list sets gKeeperFile and the saved
                ' setting back to the old name.
                MsgBox("Error: " & ex.Message & vbCrLf & "Could not rename file!.", MsgBoxStyle.Critical, "The Lottery Picker 2007")
                gKeeperFile = OldName
                SaveSetting("The Lottery Picker", "Program Settings", "Last Keeper File", gKeeperFile)
                NewKeeperFileCreated = False
                Exit Function
            End Try

            'let the user know which file he just created.
            FormMain.lstShowSelected.Items.Clear()
            ' The main form's list is cleared and its selected-numbers label hidden, so the
            ' message lines below take their place.
            FormMain.lblDisplayUsersSelectedNumbers.Hide()

            'Let the user know whata file he just changed or created
            If EditRequest = True Then
                'Let the user know what file name was changed and to what.
                For i As Integer = 0 To 3
                    ' Four blank rows pad the rename message downward; the new-file branch adds
                    ' five.
                    FormMain.lstShowSelected.Items.Add(" ")
                Next

                FormMain.lstShowSelected.Items.Add("You just Renamed")
                FormMain.lstShowSelected.Items.Add("the file")
                FormMain.lstShowSelected.Items.Add("(" & Mid(OldName, 1, Len(OldName) - 4) & ")")
                FormMain.lstShowSelected.Items.Add("to")
                FormMain.lstShowSelected.Items.Add("(" & NewFileName & ")")
                FormMain.lstShowSelected.Items.Add(" ")
                FormMain.lstShowSelected.Items.Add("To learn more,")
                FormMain.lstShowSelected.Items.Add("press F1 for Help")

                'Show the floating reminder
                FormMain.lblShowNumberAdded.Text = "--- Renamed ---" & vbCrLf & "(" & Mid(OldName, 1, Len(OldName) - 4) & ")" & vbCrLf & "to" & vbCrLf & "(" & NewFileName & ")"
                FormMain.lblShowNumberAdded.Visible = True
                FormMain.Timer2.Enabled = True
                ' Cleared here after a rename. The Closed handler clears it as well.
                EditRequest = False
            Else
                'Let the user know a new file was created.
                For i As Integer = 0 To 4
                    FormMain.lstShowSelected.Items.Add(" ")
                Next

                FormMain.lstShowSelected.Items.Add("You just created a")
                FormMain.lstShowSelected.Items.Add("blank file.  You now")
                FormMain.lstShowSelected.Items.Add("need to add numbers")
                FormMain.lstShowSelected.Items.Add("to it.")
                FormMain.lstShowSelected.Items.Add(" ")
                FormMain.lstShowSelected.Items.Add("To learn more,")
                FormMain.lstShowSelected.Items.Add("press F1 for Help")

                'Show the floating reminder
                FormMain.lblShowNumberAdded.Text = "--- New File ---" & vbCrLf & "(" & NewFileName & ")"
                FormMain.lblShowNumberAdded.Visible = True
                FormMain.Timer2.Enabled = True

                'Update the number of keepers on the main form 
                FormMain.NumberOfKeepers.Text = "0 Keepers"

                ' Only a new file gets a message box; a rename is reported only on the main form.
                MsgBox("New File: " & Chr(34) & NewFileName & Chr(34) & " has been created..." & vbCrLf & vbCrLf & "You may now add Keeper Numbers to this file.", vbInformation, "The Lottery Picker 2007")
            End If

            ' The flag is true only while the save work above runs and is cleared before the form
            ' closes.
            NewKeeperFileCreated = False

            'Close this form
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Returns False with ReturnMessage filled on the first problem found, in this order: length
    ''' over 255, a reserved device name, then the first forbidden character. The label is reset to
    ''' black on entry and turned red on any failure, so the caller only copies the message.
    ''' </summary>
    Function FileNameIsValid(ByVal ThierName As String, ByRef ReturnMessage As String) As Boolean
        Dim i As Integer
        Dim character As String
        Dim Keep As Integer


        'check the limit
        Me.lblInstructions.ForeColor = Color.Black  'This is just so we can use the label for below

        'Check the file length (255 characters is the limit).

        If Len(Trim(ThierName)) > 255 Then
            ReturnMessage = "File names are limited to 32 characters long.  Please pick a shorter name."
            lblInstructions.ForeColor = Color.Red
            FileNameIsValid = False
            Exit Function
        End If

        'check for 'reserve' file names
        Select Case LCase(ThierName)
            ' LCase makes the match case-insensitive, so "CON" and "Con" are both refused. Only
            ' the exact name matches, so "con1" passes this check.
            Case "com1", "com2", "com3", "com4", "com5", "com6", "com7", "com8", "com9", "lpt1", "lpt2", "lpt3", "lpt4", "lpt5", "lpt6", "lpt7", "lpt8", "lpt9", "con", "nul", "prn"
                ReturnMessage = "The name you selected (" & ThierName & ") is a reserve name for windows." & vbCrLf & vbCrLf & "Please select another name."
                lblInstructions.ForeColor = Color.Red
                txtNewKeeperFile.Focus()
                txtNewKeeperFile.SelectionStart = 0
                ' Highlights the whole reserved name in the text box.
                txtNewKeeperFile.SelectionLength = Len(ThierName)
                FileNameIsValid = False
                Exit Function

        End Select

        'Check for BAD character
        'Windows can not except (those chatacters listed below in a file name)
        For i = 1 To Len(ThierName) Step 1
            ' Characters are checked one at a time, and the first one found in the list below ends
            ' the scan. "." is in the list, so a typed extension is rejected.
            character = Mid(ThierName, i, 1)

            Select Case character
                Case ".", ",", ":", ";", "?", "\", "/", "<", ">", "|", "*", "%", "$", "@", "[", "]", "{", "}", "(", ")", "!", "=", "^", "|", "'", Chr(34)
                    lblInstructions.ForeColor = Color.Red
                    ' Mid is 1-based but SelectionStart is 0-based. A "?" as the fifth character
                    ' gives i = 5 and SelectionStart = 4.
                    Keep = i - 1
                    txtNewKeeperFile.Focus()
                    txtNewKeeperFile.SelectionStart = Keep
                    txtNewKeeperFile.SelectionLength = 1
                    ' The message ends with the text selected at this moment, which is the one
                    ' highlighted character.
                    ReturnMessage = "Your file name contains invalid characters. Please remove any of the following chracters:---> " & txtNewKeeperFile.SelectedText
                    FileNameIsValid = False
                    Exit Function

            End Select
        Next

        ' Reached only when every check above has passed.
        FileNameIsValid = True
    End Function

    Private Sub frmNewKeeperFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In rename mode the text box is prefilled with the main form's selected combo item, which
        ' is the name without extension.
        If EditRequest = True Then
            Dim EditItemIndex As Integer

            EditItemIndex = FormMain.cboListOfKeepers.SelectedIndex
            txtNewKeeperFile.Text = FormMain.cboListOfKeepers.SelectedItem
            Me.lblInstructions.Text = "Rename the file below and click " & Chr(34) & "Save" & Chr(34) & "."
        Else
            Me.lblInstructions.Text = "To make a new Keeper file, " & "Type a name for it below and click " & Chr(34) & "Save" & Chr(34) & "."
        End If
    End Sub

    Private Sub btnSaveKeeper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKeeper.Click
        ' Save is also the form's AcceptButton, so Enter runs the same path.
        MakeNewKeeperFile()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' Opens the help page by starting the browser executable with a path under
            ' ProgramPath. A failure to start it is shown in a message box instead of being
            ' thrown.
            System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\NewFile.htm")
        Catch ex As Exception
            MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings, Restart this program, and try again." & vbCrLf & "ERROR NUMBER = HSF84R4S5S57", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
            Exit Sub
        End Try
    End Sub

    Private Sub frmNewKeeperFile_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clearing EditRequest on close means a rename cancelled by closing the form does not
        ' leave the next opening in rename mode.
        EditRequest = False
    End Sub

    Private Sub frmNewKeeperFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Integer
        KeyCode = e.KeyValue

        Select Case KeyCode
            ' Keys.F1 has the value 112, so both labels match the same key and open the same page
            ' as the Help button.
            Case Keys.F1, 112
                Try
                    System.Diagnostics.Process.Start("IExplore.exe", ProgramPath & "\Lottery Help\NewFile.htm")
                Catch ex As Exception
                    MsgBox("Error opening help files..." & vbCrLf & vbCrLf & "This program uses your web browser to display the help files and thus must be granted permission to use the browser." & vbCrLf & vbCrLf & "Check your firewall settings, Restart this program, and try again." & vbCrLf & "ERROR NUMBER = H65C8C1SF46S", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "The Lottery Picker 2007" & "Unable to open web browser")
                    Exit Sub
                End Try
        End Select
    End Sub

End Class
