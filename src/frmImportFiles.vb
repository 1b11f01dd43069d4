Partial Public Class frmImportFiles
    Inherits System.Windows.Forms.Form


#Region "Form Specific Code"

     ''' <summary>
     ''' Holds the state and controls of a multi-panel wizard form that imports number files and
     ''' exports saved keeper files. The constructor keeps a reference to the main form before
     ''' building the designer controls. Six string fields hold the import source and save target,
     ''' each as a bare name, a name with extension and a full path. Two more fields remember the
     ''' last import and export folders. Dispose releases the designer component container along
     ''' with the form.
     ''' </summary>
     Private FormMain As frmMain

    ''' <summary>
    ''' The main form reference is assigned before InitializeComponent, so it is already set while
    ''' the designer controls are created and wired.
    ''' </summary>
    Sub New(ByVal PassedFormName As frmMain)

        Me.FormMain = PassedFormName
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region


    ''' <summary>
    ''' These three fields describe one import source file in three forms. Keep them in step when
    ''' any one changes, because other code may read whichever form it needs.
    ''' </summary>
    Dim gFileNameToImport_NameOnly_NoExtension As String
    Dim gFileNameToImport_NameOnly_WithExtension As String
    Dim gFileNameToImport_FullPath As String

    ''' <summary>
    ''' These fields hold the same three forms for the saved file the import writes into. That file
    ''' is overwritten or appended to depending on which of the overwrite and append radio buttons
    ''' is chosen.
    ''' </summary>
    Dim gfileNameToSaveTo_NameOnly_NoExtension As String
    Dim gfileNameToSaveTo_NameOnly_WithExtension As String
    Dim gfileNameToSaveTo_FullPath As String

    ''' <summary>
    ''' Both fields start as Nothing until a path is stored, so code reading them must handle that
    ''' case.
    ''' </summary>
    Dim gLastImportedPath As String
    Dim gLastExportedPath As String
    ''' <summary>
    ''' This title is set by its initializer when the form is constructed, before the constructor
    ''' body runs.
    ''' </summary>
    Dim strMessageBoxTitle As String = "The Lottery Picker 2007 Import/Export Wizard"

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are disposed only on the explicit disposing path. On the finalizer
        ' path, where disposing is False, managed objects are left untouched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared WithEvents so that event handlers can attach to them through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    Friend WithEvents txtImportFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtImportFileNameToSaveTo As System.Windows.Forms.TextBox
    Friend WithEvents btnImportNow As System.Windows.Forms.Button
    Friend WithEvents btnGetFileNameTOImport As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstListOfSavedKeeperFiles As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lstHiddenListBox As System.Windows.Forms.ListBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblShowImportFile As System.Windows.Forms.Label
    Friend WithEvents lblshowSaveToFileName As System.Windows.Forms.Label

    Friend WithEvents btnAnalyzeImportButton As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents optOverWriteFIle As System.Windows.Forms.RadioButton
    Friend WithEvents optAppendFile As System.Windows.Forms.RadioButton
    Friend WithEvents lblTellUserWhatTheyHaveChoosen As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents chkConfirmFilePaths As System.Windows.Forms.CheckBox
    Friend WithEvents lblConfirmFilePaths As System.Windows.Forms.Label
    ''' <summary>
    ''' This dialog picks the file to import.
    ''' </summary>
    Friend WithEvents OFD_FindImportFiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label


End Class
