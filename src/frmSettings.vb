Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Win32
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend makes the control reachable from any code in the same assembly. WithEvents lets
    ''' methods of this class attach to its events through Handles clauses. If the field is assigned
    ''' a new instance, those handlers follow it to the new instance.
    ''' </summary>
    Friend WithEvents txtSectionSpace As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ToolTip2 is a component, not a control on the form. It shows text only for controls given
    ''' text through SetToolTip, and its Active property switches all of its tips on or off at once.
    ''' </summary>
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' ErrorProvider2 shows an icon beside a control once SetError gives that control a message.
    ''' The icon stays until SetError is called again for the same control, and it does not stop the
    ''' user from moving on or saving.
    ''' </summary>
    Friend WithEvents ErrorProvider2 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnCancelPayoffs As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnEditPayoffs As System.Windows.Forms.Button
    ''' <summary>
    ''' A GroupBox is a container. Setting its Enabled or Visible to False disables or hides every
    ''' control inside it, which lets a whole set of inputs be locked or shown with one property.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSavePayoffs As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnDefaults As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnSectionSpace As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnClose2 As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBoxMultiPlay As System.Windows.Forms.GroupBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents txtMaxPowerball As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtMaxi5LotteryNumbers As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged on a CheckBox fires when the user clicks it and also when code sets Checked.
    ''' Filling these boxes from stored values in code therefore runs the same handlers a click
    ''' would.
    ''' </summary>
    Friend WithEvents chkKeepOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAllBlocks As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ChkAutolaunch As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String. A setting typed here reaches other code only as text, with
    ''' no check on its form.
    ''' </summary>
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxPowerplay As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSaveURL As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnHelpTab2 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btnHelpTab3 As System.Windows.Forms.Button
    Friend WithEvents btnPrintPowerPlayAdjust As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnHelpTab1 As System.Windows.Forms.Button
    Friend WithEvents chkToolTip As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' HelpProvider1 shows help on F1 only for controls that have been given a help string, keyword
    ''' or namespace through its Set methods. A control given nothing shows nothing.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblMaxMoneyBall As System.Windows.Forms.Label
    Friend WithEvents lblMaxLotteryBalls As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrintMulityPlaySpacing As System.Windows.Forms.Button
    Friend WithEvents lbl5AndMoneyBall As System.Windows.Forms.Label
    Friend WithEvents lbl4AndMoneyBall As System.Windows.Forms.Label
    Friend WithEvents lbl3AndMoneyBall As System.Windows.Forms.Label
    Friend WithEvents btnPrintMulityPlayAdjust As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lbl2AndMoneyBall As System.Windows.Forms.Label
    Friend WithEvents btnWB_Spacing As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lbl1AndMoneyBall As System.Windows.Forms.Label
    Friend WithEvents btnWB_Alignment As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents chkUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents txtMultiPlay_V_Adjust As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtMultiPlay_H_Adjust As System.Windows.Forms.TextBox
    ''' <summary>
    ''' chkPBNewDrawingsUpdate, chkMMNewDrawingsUpdate, chkUpdates and
    ''' chkUsePowerfallURLToGetDrawings are independent CheckBoxes. Any of them can be on together,
    ''' unlike radio buttons in a shared container.
    ''' </summary>
    Friend WithEvents chkPBNewDrawingsUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents chkMMNewDrawingsUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents txtMulityPlay_H_Space As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TPagePayoffs As System.Windows.Forms.TabPage
    Friend WithEvents txtMulityPlay_V_Space As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TPagePrinterSettings As System.Windows.Forms.TabPage
    Friend WithEvents TPageSound As System.Windows.Forms.TabPage
    Friend WithEvents txtWB_H_Space As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents btnPrintClose As System.Windows.Forms.Button
    Friend WithEvents btnPrintHelp As System.Windows.Forms.Button
    Friend WithEvents btnPrintDefault As System.Windows.Forms.Button
    Friend WithEvents txtWB_V_Align As System.Windows.Forms.TextBox
    Friend WithEvents btnMB_Spacing As System.Windows.Forms.Button
    Friend WithEvents txtPP_V_Adjust As System.Windows.Forms.TextBox
    Friend WithEvents txtMB_BlockWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtPP_H_Adjust As System.Windows.Forms.TextBox
    Friend WithEvents btnMB_BlockSize As System.Windows.Forms.Button
    Friend WithEvents txtWB_V_Space As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtMB_BlockHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWB_H_Align As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A Dim at class level is Private to frmSettings. The field starts as Nothing, so reaching a
    ''' member of frmMain through it before it is assigned raises a NullReferenceException.
    ''' </summary>
    Dim FormMain As frmMain
    ''' <summary>
    ''' KeysToOpen is a String field that is Nothing until assigned. VB functions such as Len treat
    ''' Nothing as zero length, but calling an instance member such as .Length on it throws.
    ''' </summary>
    Dim KeysToOpen As String
    ''' <summary>
    ''' components is an IContainer, which can hold non-visual components so they can be disposed
    ''' together. It is Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
