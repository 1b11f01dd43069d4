Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " *** Windows Form Designer generated code *** "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed child objects are released only when disposing is True, which is the explicit
        ' Dispose path; on the finalizer path other objects may already be gone, so only the base
        ' class is told.
        If disposing Then
            ' The components container can be Nothing when none of the form's components need one,
            ' so it is checked before use to avoid a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is always called last, on both paths, so the window handle and the
        ' controls it owns are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents so that Handles clauses can bind event handlers to it.
    ''' Assigning a new object to one of these fields moves those handlers to the new object. Friend
    ''' scope lets other code in the same assembly reach the controls.
    ''' </summary>
    Friend WithEvents mnuGame As System.Windows.Forms.MenuItem
    Friend WithEvents lblRemindToRegister As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents AddFile As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuGamePB As System.Windows.Forms.MenuItem
    Friend WithEvents mnuKeepersMakeNewKeeperFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGameMM As System.Windows.Forms.MenuItem
    Friend WithEvents cboListOfKeepers As System.Windows.Forms.ComboBox
    Friend WithEvents TimerSplashClose As System.Windows.Forms.Timer
    Friend WithEvents sep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents YB_PrintSlips As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TB_CheckNumbers As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuCheckForUpdates As System.Windows.Forms.MenuItem
    Friend WithEvents sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TB_URL As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' The UsingTimer_TOpen_For flags further down name this timer.
    ''' </summary>
    Friend WithEvents TOpen As System.Windows.Forms.Timer
    Friend WithEvents TB_Add_NewDrawing As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuLottery As System.Windows.Forms.MenuItem
    Friend WithEvents TimerFlashNewNumberSelection As System.Windows.Forms.Timer
    Friend WithEvents mnuKeepers As System.Windows.Forms.MenuItem
    Friend WithEvents lblDisplayUsersSelectedNumbers As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TBExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnRandomNumbers As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lstShowSelected As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents TBAddKeeper As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' A ToolBar raises one ButtonClick event for all of its buttons, so a handler has to compare
    ''' the event argument's Button with fields such as TBExit or sep1 to learn which one was
    ''' pressed.
    ''' </summary>
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents lblDeleteNumberMessage As System.Windows.Forms.Label
    Friend WithEvents lblShowNumberAdded As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuLotteryWWWDotPowerballDotCom As System.Windows.Forms.MenuItem
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    Friend WithEvents btnDateRangeGetter As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mnuLotteryAddDrawing As System.Windows.Forms.MenuItem
    Friend WithEvents lblDateRange As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents btnTotalTimesDrawnEachBall As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mnuKeepersClearNumbers As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mnuKeepersCheckNumbers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuKeepersAddKeeperNumbers As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuFilePrintPlaySlips As System.Windows.Forms.MenuItem
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents mnuFilePrintKeepers As System.Windows.Forms.MenuItem
    Friend WithEvents TB_ImportExport As System.Windows.Forms.ToolBarButton
    Friend WithEvents TimerClearDateRangeBoxes As System.Windows.Forms.Timer
    Friend WithEvents mnuFilePrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lstAllNumbers As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Old-style MainMenu and MenuItem objects are used here rather than a MenuStrip, so each
    ''' MenuItem raises its own Click event.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' ToolTip1 is the only Public control field, so code outside the assembly can reach it, unlike
    ''' the Friend fields around it.
    ''' </summary>
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' ErrorProvider shows its icon next to a control only while a non-empty error string is set
    ''' for that control, and an empty string clears it.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MenuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSettingsSettings As System.Windows.Forms.MenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MenuHelpHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MenuHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuHelpRegister As System.Windows.Forms.MenuItem
    Friend WithEvents lstKeepers As System.Windows.Forms.ListBox
    ''' <summary>
    ''' The StatusBarPanel fields below are shown only while the status bar's ShowPanels property is
    ''' True; otherwise the bar shows only its Text.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TotalRows As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ProgBar As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SelectedRows As System.Windows.Forms.StatusBarPanel
    Friend WithEvents NumberOfKeepers As System.Windows.Forms.StatusBarPanel
    Friend WithEvents DisplayDate As System.Windows.Forms.StatusBarPanel
#End Region

    ''' <summary>
    ''' Integer fields start at zero for each new instance of the form.
    ''' </summary>
    Private NumberOfComboPasses As Integer
    Private printFont As System.Drawing.Font
    ''' <summary>
    ''' This open reader is held across calls, but Dispose above releases only components and the
    ''' base form, so whatever opens streamToPrint must also close it.
    ''' </summary>
    Private streamToPrint As System.IO.StreamReader
    ''' <summary>
    ''' mouseOffset starts at (0,0) and isMouseDown starts False until code sets them.
    ''' </summary>
    Private mouseOffset As System.Drawing.Point
    ''' <summary>
    ''' These child-form references are typed only as Form, so any member specific to the real form
    ''' class needs a cast before use. Each stays Nothing until assigned, so it should be checked
    ''' before it is shown or closed.
    ''' </summary>
    Private FP As System.Windows.Forms.Form
    ''' <summary>
    ''' FM is typed as frmMatchingNumbers rather than Form, so that class's own members can be used
    ''' without a cast.
    ''' </summary>
    Private FM As frmMatchingNumbers
    Private FA_A_F As System.Windows.Forms.Form
    Private FAK As System.Windows.Forms.Form
    Private FST As System.Windows.Forms.Form
    Private FK As System.Windows.Forms.Form
    Private FA As System.Windows.Forms.Form
    Private FR As System.Windows.Forms.Form
    Private FUD As System.Windows.Forms.Form
    Private FRR As System.Windows.Forms.Form
    Private FRN As System.Windows.Forms.Form
    Private FrmImport As System.Windows.Forms.Form
    Private FormStats As System.Windows.Forms.Form
End Class
