Option Explicit On 

Partial Public Class frmImportFiles
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportFiles))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtImportFileName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtImportFileNameToSaveTo = New System.Windows.Forms.TextBox
        Me.btnImportNow = New System.Windows.Forms.Button
        Me.btnGetFileNameTOImport = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnAnalyzeImportButton = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstListOfSavedKeeperFiles = New System.Windows.Forms.ListBox
        Me.lstHiddenListBox = New System.Windows.Forms.ListBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblExportCompleted2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblshowSaveToFileName = New System.Windows.Forms.Label
        Me.lblShowImportFile = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblExportCompleted3 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblTellUserWhatTheyHaveChoosen = New System.Windows.Forms.Label
        Me.optAppendFile = New System.Windows.Forms.RadioButton
        Me.optOverWriteFIle = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkConfirmFilePaths = New System.Windows.Forms.CheckBox
        Me.lblConfirmFilePaths = New System.Windows.Forms.Label
        Me.OFD_FindImportFiles = New System.Windows.Forms.OpenFileDialog
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.RBWelcomeCancel = New System.Windows.Forms.RadioButton
        Me.RBWelcomeExport = New System.Windows.Forms.RadioButton
        Me.RBWelcomeImport = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.PBWelcomePanel = New System.Windows.Forms.PictureBox
        Me.pnlExport1 = New System.Windows.Forms.Panel
        Me.btnCheckUnCheckAll = New System.Windows.Forms.Button
        Me.lblExportCompleted = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.chklstKeepersToExport = New System.Windows.Forms.CheckedListBox
        Me.txtExportPath = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.FBD_ExportFilePathFinder = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnImportHelp = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlExport1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File Name to Import:"
        '
        'txtImportFileName
        '
        Me.txtImportFileName.Location = New System.Drawing.Point(8, 64)
        Me.txtImportFileName.Name = "txtImportFileName"
        Me.txtImportFileName.Size = New System.Drawing.Size(346, 20)
        Me.txtImportFileName.TabIndex = 1
        Me.txtImportFileName.TabStop = False
        Me.txtImportFileName.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtImportFileName, "This holds the path that the Import Wizard will look for files to Import from.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Enter New Name:"
        '
        'txtImportFileNameToSaveTo
        '
        Me.txtImportFileNameToSaveTo.Location = New System.Drawing.Point(16, 48)
        Me.txtImportFileNameToSaveTo.Name = "txtImportFileNameToSaveTo"
        Me.txtImportFileNameToSaveTo.Size = New System.Drawing.Size(144, 20)
        Me.txtImportFileNameToSaveTo.TabIndex = 3
        Me.txtImportFileNameToSaveTo.TabStop = False
        Me.txtImportFileNameToSaveTo.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtImportFileNameToSaveTo, "Here you can type in your own file name for the file that you are Importing.")
        '
        'btnImportNow
        '
        Me.btnImportNow.BackColor = System.Drawing.Color.Green
        Me.btnImportNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportNow.Location = New System.Drawing.Point(280, 128)
        Me.btnImportNow.Name = "btnImportNow"
        Me.btnImportNow.TabIndex = 5
        Me.btnImportNow.TabStop = False
        Me.btnImportNow.Text = "Import Now!"
        Me.ToolTip1.SetToolTip(Me.btnImportNow, "Chick here to complete the process.")
        Me.btnImportNow.Visible = False
        '
        'btnGetFileNameTOImport
        '
        Me.btnGetFileNameTOImport.Image = CType(resources.GetObject("btnGetFileNameTOImport.Image"), System.Drawing.Image)
        Me.btnGetFileNameTOImport.Location = New System.Drawing.Point(357, 61)
        Me.btnGetFileNameTOImport.Name = "btnGetFileNameTOImport"
        Me.btnGetFileNameTOImport.Size = New System.Drawing.Size(24, 26)
        Me.btnGetFileNameTOImport.TabIndex = 6
        Me.btnGetFileNameTOImport.TabStop = False
        Me.btnGetFileNameTOImport.Text = "1"
        Me.ToolTip1.SetToolTip(Me.btnGetFileNameTOImport, "Click here to select the folder that the Import files reside.")
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 112)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(362, 8)
        Me.ProgressBar1.TabIndex = 8
        Me.ProgressBar1.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Red
        Me.lblInfo.Location = New System.Drawing.Point(0, 88)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(384, 16)
        Me.lblInfo.TabIndex = 9
        Me.lblInfo.Text = "Analyzing Number File, Please wait…"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(280, 120)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 10
        Me.btnNext.TabStop = False
        Me.btnNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Click this Next button to continue the wizard.")
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(200, 120)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.TabIndex = 11
        Me.btnBack.TabStop = False
        Me.btnBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.btnBack, "Click here to go one step back in the wizard.")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblInfo)
        Me.Panel1.Controls.Add(Me.btnGetFileNameTOImport)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtImportFileName)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(384, 120)
        Me.Panel1.TabIndex = 12
        Me.Panel1.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(8, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "right to browse for it."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(358, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Please enter the path for the file to be imported or use the button to the"
        '
        'btnAnalyzeImportButton
        '
        Me.btnAnalyzeImportButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAnalyzeImportButton.Location = New System.Drawing.Point(75, 120)
        Me.btnAnalyzeImportButton.Name = "btnAnalyzeImportButton"
        Me.btnAnalyzeImportButton.Size = New System.Drawing.Size(184, 23)
        Me.btnAnalyzeImportButton.TabIndex = 14
        Me.btnAnalyzeImportButton.TabStop = False
        Me.btnAnalyzeImportButton.Text = "Analyze && Import"
        Me.ToolTip1.SetToolTip(Me.btnAnalyzeImportButton, "Click this button to analyze your Import file and check the integrity of it.")
        Me.btnAnalyzeImportButton.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lstListOfSavedKeeperFiles)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtImportFileNameToSaveTo)
        Me.Panel2.Location = New System.Drawing.Point(408, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(384, 120)
        Me.Panel2.TabIndex = 10
        Me.Panel2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(300, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Select a file name to save your newly imported numbers to."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(200, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Select Existing Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.IndianRed
        Me.Label3.Location = New System.Drawing.Point(169, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "(or)"
        '
        'lstListOfSavedKeeperFiles
        '
        Me.lstListOfSavedKeeperFiles.Location = New System.Drawing.Point(200, 48)
        Me.lstListOfSavedKeeperFiles.Name = "lstListOfSavedKeeperFiles"
        Me.lstListOfSavedKeeperFiles.Size = New System.Drawing.Size(160, 56)
        Me.lstListOfSavedKeeperFiles.TabIndex = 8
        Me.lstListOfSavedKeeperFiles.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lstListOfSavedKeeperFiles, "Selecting a file name here will allow you to either use your Imported file to ove" & _
                "rwrite or append to one of your current existing Keeper files.")
        '
        'lstHiddenListBox
        '
        Me.lstHiddenListBox.Location = New System.Drawing.Point(808, 16)
        Me.lstHiddenListBox.Name = "lstHiddenListBox"
        Me.lstHiddenListBox.Size = New System.Drawing.Size(120, 277)
        Me.lstHiddenListBox.TabIndex = 13
        Me.lstHiddenListBox.TabStop = False
        Me.lstHiddenListBox.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblExportCompleted2)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.lblshowSaveToFileName)
        Me.Panel3.Controls.Add(Me.lblShowImportFile)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Location = New System.Drawing.Point(16, 296)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(384, 120)
        Me.Panel3.TabIndex = 14
        Me.Panel3.Visible = False
        '
        'lblExportCompleted2
        '
        Me.lblExportCompleted2.AutoSize = True
        Me.lblExportCompleted2.BackColor = System.Drawing.Color.Red
        Me.lblExportCompleted2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExportCompleted2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblExportCompleted2.ForeColor = System.Drawing.Color.White
        Me.lblExportCompleted2.Location = New System.Drawing.Point(152, 64)
        Me.lblExportCompleted2.Name = "lblExportCompleted2"
        Me.lblExportCompleted2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExportCompleted2.Size = New System.Drawing.Size(94, 19)
        Me.lblExportCompleted2.TabIndex = 22
        Me.lblExportCompleted2.Text = "Export Complete!"
        Me.lblExportCompleted2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblExportCompleted2.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(72, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(304, 32)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Confirm Source && Destination File Names:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(40, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'lblshowSaveToFileName
        '
        Me.lblshowSaveToFileName.Location = New System.Drawing.Point(8, 88)
        Me.lblshowSaveToFileName.Name = "lblshowSaveToFileName"
        Me.lblshowSaveToFileName.Size = New System.Drawing.Size(368, 24)
        Me.lblshowSaveToFileName.TabIndex = 16
        '
        'lblShowImportFile
        '
        Me.lblShowImportFile.Location = New System.Drawing.Point(8, 48)
        Me.lblShowImportFile.Name = "lblShowImportFile"
        Me.lblShowImportFile.Size = New System.Drawing.Size(368, 24)
        Me.lblShowImportFile.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 16)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Saving to this file:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Importing contents of this file:"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblExportCompleted3)
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Controls.Add(Me.lblTellUserWhatTheyHaveChoosen)
        Me.Panel4.Controls.Add(Me.optAppendFile)
        Me.Panel4.Controls.Add(Me.optOverWriteFIle)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Location = New System.Drawing.Point(16, 168)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(384, 120)
        Me.Panel4.TabIndex = 15
        Me.Panel4.Visible = False
        '
        'lblExportCompleted3
        '
        Me.lblExportCompleted3.AutoSize = True
        Me.lblExportCompleted3.BackColor = System.Drawing.Color.Red
        Me.lblExportCompleted3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExportCompleted3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblExportCompleted3.ForeColor = System.Drawing.Color.White
        Me.lblExportCompleted3.Location = New System.Drawing.Point(142, 99)
        Me.lblExportCompleted3.Name = "lblExportCompleted3"
        Me.lblExportCompleted3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExportCompleted3.Size = New System.Drawing.Size(94, 19)
        Me.lblExportCompleted3.TabIndex = 22
        Me.lblExportCompleted3.Text = "Export Complete!"
        Me.lblExportCompleted3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblExportCompleted3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(30, 23)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'lblTellUserWhatTheyHaveChoosen
        '
        Me.lblTellUserWhatTheyHaveChoosen.BackColor = System.Drawing.Color.Yellow
        Me.lblTellUserWhatTheyHaveChoosen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTellUserWhatTheyHaveChoosen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTellUserWhatTheyHaveChoosen.ForeColor = System.Drawing.Color.Red
        Me.lblTellUserWhatTheyHaveChoosen.Location = New System.Drawing.Point(0, 97)
        Me.lblTellUserWhatTheyHaveChoosen.Name = "lblTellUserWhatTheyHaveChoosen"
        Me.lblTellUserWhatTheyHaveChoosen.Size = New System.Drawing.Size(384, 23)
        Me.lblTellUserWhatTheyHaveChoosen.TabIndex = 17
        Me.lblTellUserWhatTheyHaveChoosen.Text = "Label11"
        Me.lblTellUserWhatTheyHaveChoosen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTellUserWhatTheyHaveChoosen.Visible = False
        '
        'optAppendFile
        '
        Me.optAppendFile.Location = New System.Drawing.Point(352, 80)
        Me.optAppendFile.Name = "optAppendFile"
        Me.optAppendFile.Size = New System.Drawing.Size(15, 13)
        Me.optAppendFile.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.optAppendFile, "Selecting this will append the Keeper file that has the same name as the file tha" & _
                "t you are Importing.  No Numbers will be lost.")
        '
        'optOverWriteFIle
        '
        Me.optOverWriteFIle.Location = New System.Drawing.Point(352, 58)
        Me.optOverWriteFIle.Name = "optOverWriteFIle"
        Me.optOverWriteFIle.Size = New System.Drawing.Size(13, 10)
        Me.optOverWriteFIle.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.optOverWriteFIle, "Selecting this will overwrite the Keeper file that has the same name as the file " & _
                "that you are Importing.")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(334, 16)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Append newly imported numbers to the end of the selected file."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(339, 16)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Overwrite current selected file with the newly imported numbers."
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(57, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(308, 32)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "The filename you have chosen already exist in the Keepers list box.      What do y" & _
            "ou want to do?"
        '
        'chkConfirmFilePaths
        '
        Me.chkConfirmFilePaths.Location = New System.Drawing.Point(632, 16)
        Me.chkConfirmFilePaths.Name = "chkConfirmFilePaths"
        Me.chkConfirmFilePaths.Size = New System.Drawing.Size(16, 16)
        Me.chkConfirmFilePaths.TabIndex = 16
        Me.chkConfirmFilePaths.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkConfirmFilePaths, "You must check this box to confirm that the above paths are correct.")
        Me.chkConfirmFilePaths.Visible = False
        '
        'lblConfirmFilePaths
        '
        Me.lblConfirmFilePaths.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmFilePaths.ForeColor = System.Drawing.Color.Red
        Me.lblConfirmFilePaths.Location = New System.Drawing.Point(440, 8)
        Me.lblConfirmFilePaths.Name = "lblConfirmFilePaths"
        Me.lblConfirmFilePaths.Size = New System.Drawing.Size(160, 23)
        Me.lblConfirmFilePaths.TabIndex = 17
        Me.lblConfirmFilePaths.Text = "Confirm Import Paths"
        Me.lblConfirmFilePaths.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblConfirmFilePaths.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RBWelcomeCancel)
        Me.Panel5.Controls.Add(Me.RBWelcomeExport)
        Me.Panel5.Controls.Add(Me.RBWelcomeImport)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.PBWelcomePanel)
        Me.Panel5.Location = New System.Drawing.Point(416, 176)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(384, 120)
        Me.Panel5.TabIndex = 18
        '
        'RBWelcomeCancel
        '
        Me.RBWelcomeCancel.Location = New System.Drawing.Point(232, 93)
        Me.RBWelcomeCancel.Name = "RBWelcomeCancel"
        Me.RBWelcomeCancel.TabIndex = 19
        Me.RBWelcomeCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.RBWelcomeCancel, "Click here to cancel the wizard.")
        '
        'RBWelcomeExport
        '
        Me.RBWelcomeExport.Location = New System.Drawing.Point(232, 72)
        Me.RBWelcomeExport.Name = "RBWelcomeExport"
        Me.RBWelcomeExport.TabIndex = 18
        Me.RBWelcomeExport.Text = "Export File"
        Me.ToolTip1.SetToolTip(Me.RBWelcomeExport, "Click here to Exportyour Keeper files.")
        '
        'RBWelcomeImport
        '
        Me.RBWelcomeImport.Location = New System.Drawing.Point(232, 51)
        Me.RBWelcomeImport.Name = "RBWelcomeImport"
        Me.RBWelcomeImport.TabIndex = 17
        Me.RBWelcomeImport.Text = "Import File"
        Me.ToolTip1.SetToolTip(Me.RBWelcomeImport, "Click here to Import ASCII files.")
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(12, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(355, 32)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Welcome to the File Import/Export Wizard. Please choose an option below to contin" & _
            "ue…"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PBWelcomePanel
        '
        Me.PBWelcomePanel.Image = CType(resources.GetObject("PBWelcomePanel.Image"), System.Drawing.Image)
        Me.PBWelcomePanel.Location = New System.Drawing.Point(35, 50)
        Me.PBWelcomePanel.Name = "PBWelcomePanel"
        Me.PBWelcomePanel.Size = New System.Drawing.Size(166, 63)
        Me.PBWelcomePanel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBWelcomePanel.TabIndex = 20
        Me.PBWelcomePanel.TabStop = False
        '
        'pnlExport1
        '
        Me.pnlExport1.Controls.Add(Me.btnCheckUnCheckAll)
        Me.pnlExport1.Controls.Add(Me.lblExportCompleted)
        Me.pnlExport1.Controls.Add(Me.Button1)
        Me.pnlExport1.Controls.Add(Me.Label16)
        Me.pnlExport1.Controls.Add(Me.Label12)
        Me.pnlExport1.Controls.Add(Me.chklstKeepersToExport)
        Me.pnlExport1.Controls.Add(Me.txtExportPath)
        Me.pnlExport1.Controls.Add(Me.Label17)
        Me.pnlExport1.Location = New System.Drawing.Point(424, 312)
        Me.pnlExport1.Name = "pnlExport1"
        Me.pnlExport1.Size = New System.Drawing.Size(384, 120)
        Me.pnlExport1.TabIndex = 19
        Me.pnlExport1.Visible = False
        '
        'btnCheckUnCheckAll
        '
        Me.btnCheckUnCheckAll.Location = New System.Drawing.Point(163, 28)
        Me.btnCheckUnCheckAll.Name = "btnCheckUnCheckAll"
        Me.btnCheckUnCheckAll.Size = New System.Drawing.Size(67, 31)
        Me.btnCheckUnCheckAll.TabIndex = 22
        Me.btnCheckUnCheckAll.TabStop = False
        Me.btnCheckUnCheckAll.Text = "Check All"
        Me.ToolTip1.SetToolTip(Me.btnCheckUnCheckAll, "Click this button to select/de-select all your keeper files at once")
        '
        'lblExportCompleted
        '
        Me.lblExportCompleted.AutoSize = True
        Me.lblExportCompleted.BackColor = System.Drawing.Color.Red
        Me.lblExportCompleted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExportCompleted.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblExportCompleted.ForeColor = System.Drawing.Color.White
        Me.lblExportCompleted.Location = New System.Drawing.Point(246, 40)
        Me.lblExportCompleted.Name = "lblExportCompleted"
        Me.lblExportCompleted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExportCompleted.Size = New System.Drawing.Size(94, 19)
        Me.lblExportCompleted.TabIndex = 21
        Me.lblExportCompleted.Text = "Export Complete!"
        Me.lblExportCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblExportCompleted.Visible = False
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(350, 61)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 26)
        Me.Button1.TabIndex = 7
        Me.Button1.TabStop = False
        Me.Button1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.Button1, "Click here to select the folder that your Keeper files will be Exported to.")
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(156, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(170, 23)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "< Check Keepers to Export"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(182, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(170, 23)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Select destination path >"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chklstKeepersToExport
        '
        Me.chklstKeepersToExport.Location = New System.Drawing.Point(12, 10)
        Me.chklstKeepersToExport.Name = "chklstKeepersToExport"
        Me.chklstKeepersToExport.Size = New System.Drawing.Size(144, 64)
        Me.chklstKeepersToExport.TabIndex = 0
        Me.chklstKeepersToExport.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chklstKeepersToExport, "Select the Keeper files that you whis to Export.")
        '
        'txtExportPath
        '
        Me.txtExportPath.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtExportPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExportPath.ForeColor = System.Drawing.Color.Red
        Me.txtExportPath.Location = New System.Drawing.Point(0, 100)
        Me.txtExportPath.Name = "txtExportPath"
        Me.txtExportPath.Size = New System.Drawing.Size(384, 20)
        Me.txtExportPath.TabIndex = 20
        Me.txtExportPath.TabStop = False
        Me.txtExportPath.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtExportPath, "This holds the path that your Keeper files will be Exported to.")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 16)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Export Path:"
        '
        'FBD_ExportFilePathFinder
        '
        Me.FBD_ExportFilePathFinder.Description = "Below select the folder to which you would like to save your Exported Keeper file" & _
            "s to…"
        Me.FBD_ExportFilePathFinder.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'btnImportHelp
        '
        Me.btnImportHelp.Location = New System.Drawing.Point(13, 120)
        Me.btnImportHelp.Name = "btnImportHelp"
        Me.btnImportHelp.Size = New System.Drawing.Size(48, 23)
        Me.btnImportHelp.TabIndex = 20
        Me.btnImportHelp.TabStop = False
        Me.btnImportHelp.Text = "Help"
        '
        'frmImportFiles
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(386, 152)
        Me.Controls.Add(Me.btnImportHelp)
        Me.Controls.Add(Me.pnlExport1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.chkConfirmFilePaths)
        Me.Controls.Add(Me.lblConfirmFilePaths)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btnAnalyzeImportButton)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lstHiddenListBox)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnImportNow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmImportFiles"
        Me.Opacity = 0
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Number Import Wizard"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlExport1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
