Partial Class frmImportFiles
    Inherits System.Windows.Forms.Form

    Friend WithEvents RBWelcomeImport As System.Windows.Forms.RadioButton
    Friend WithEvents RBWelcomeExport As System.Windows.Forms.RadioButton
    Friend WithEvents RBWelcomeCancel As System.Windows.Forms.RadioButton
    Friend WithEvents PBWelcomePanel As System.Windows.Forms.PictureBox
    Friend WithEvents pnlExport1 As System.Windows.Forms.Panel
    Friend WithEvents chklstKeepersToExport As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtExportPath As System.Windows.Forms.TextBox
    Friend WithEvents FBD_ExportFilePathFinder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblExportCompleted As System.Windows.Forms.Label
    Friend WithEvents lblExportCompleted3 As System.Windows.Forms.Label
    Friend WithEvents lblExportCompleted2 As System.Windows.Forms.Label
    Friend WithEvents btnCheckUnCheckAll As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnImportHelp As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
