Imports System.Drawing
Imports System.Drawing.Printing

Partial Public Class frmPrint
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing argument is True only when Dispose is called from code and False when it
        ' comes from the finalizer, so the component container is released only on the first path.
        If disposing Then
            ' The components container is never assigned in the code shown, so it may still be
            ' Nothing here, and this check stops a NullReferenceException when the form closes.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            myBrush.Dispose()
            SlipNumberdrawFont.Dispose()
            SlipNumberdrawBrush.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's window handle and
        ' child controls are released on both paths.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ChkLstKeepers As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    ''' <summary>
    ''' The numeric suffixes of the RB radio buttons (1 to 10, 12, 15, 16, 20, 24, 26, 52) are the
    ''' same counts that appear in the MultiDraw rectangle names below, for example RB26 and
    ''' NC_MultiDraw26, so adding a count means adding both a button and the rectangles that carry
    ''' it.
    ''' </summary>
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB10 As System.Windows.Forms.RadioButton
    Friend WithEvents RB9 As System.Windows.Forms.RadioButton
    Friend WithEvents RB8 As System.Windows.Forms.RadioButton
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents RB7 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' chkPowerPlay, chkAdvancePlay and cboOptionalPlays are the controls whose names line up with
    ''' the RecPowerPlay, AdvancePlay and OptionalPlays rectangle groups further down.
    ''' </summary>
    Friend WithEvents chkPowerPlay As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents RB6 As System.Windows.Forms.RadioButton
    Friend WithEvents lblTellHowToRePrint As System.Windows.Forms.Label
    Friend WithEvents btnRePrintMySelections As System.Windows.Forms.Button
    Friend WithEvents RB5 As System.Windows.Forms.RadioButton
    Friend WithEvents btnDoneRePrinting As System.Windows.Forms.Button
    Friend WithEvents pnlRePrintCheckBoxHolder As System.Windows.Forms.Panel
    Friend WithEvents RTB_RePrintList As System.Windows.Forms.RichTextBox
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
    Friend WithEvents btnRePrint As System.Windows.Forms.Button
    Friend WithEvents lblMessageToUser As System.Windows.Forms.Label
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' PrintDialog1 is a component on the form, so it goes away with the form rather than being
    ''' created for each print.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents lblTestPrintLabel2 As System.Windows.Forms.Label
    Friend WithEvents RB24 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB12 As System.Windows.Forms.RadioButton
    Friend WithEvents chkAdvancePlay As System.Windows.Forms.CheckBox
    Friend WithEvents RB16 As System.Windows.Forms.RadioButton
    Friend WithEvents lblTotalSelected As System.Windows.Forms.Label
    Friend WithEvents RB26 As System.Windows.Forms.RadioButton
    Friend WithEvents Topen As System.Windows.Forms.Timer
    ''' <summary>
    ''' chkAnnualOption and chkCashOption are RadioButtons despite their prefix, so when they share
    ''' a container, checking one clears the other and at most one payout choice can be on at a
    ''' time.
    ''' </summary>
    Friend WithEvents chkAnnualOption As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblPlaySlips As System.Windows.Forms.Label
    Friend WithEvents chkCashOption As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The group box name is spelled GroubBoxPayoutOption, and any code or designer reference must
    ''' use that exact spelling.
    ''' </summary>
    Friend WithEvents GroubBoxPayoutOption As System.Windows.Forms.GroupBox
    Friend WithEvents cboOptionalPlays As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAskForPlaySlps As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblOptionalPlays As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RB15 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboStates As System.Windows.Forms.ComboBox
    Friend WithEvents lblTestPrintLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkTestPrint As System.Windows.Forms.CheckBox
    Friend WithEvents RB20 As System.Windows.Forms.RadioButton
    Friend WithEvents lblPrinterSettings As System.Windows.Forms.Label

    ''' <summary>
    ''' ChkBox is declared without bounds, so it is Nothing until it is assigned or ReDim'd, and
    ''' indexing it before then throws.
    ''' </summary>
    Dim ChkBox() As CheckBox    'This will be used as the array for the check boxes. CheckBox1-7
    ''' <summary>
    ''' The array starts with one slot, index 0, holding Nothing, so UBound returns 0 even before
    ''' any number has been stored.
    ''' </summary>
    Dim aNumbersToReprint(0) As String ' This will be used to hold the numbers to be re-printed
    Dim booRePrintingSlips As Boolean = False ' This boolean will check to see if we are in the process of re-printing already printed slips.
    ''' <summary>
    ''' aArrayOfCheckedCheckBoxes has no bounds either, so reading its Length or UBound before it is
    ''' sized raises an exception rather than returning zero.
    ''' </summary>
    Dim aArrayOfCheckedCheckBoxes() As Integer
    ''' <summary>
    ''' A single brush is created when the form is constructed and shared by every page drawn during
    ''' the form's lifetime.
    ''' </summary>
    Dim myBrush As New SolidBrush(Color.Black) 'This will be used to set the color of the note that is printed on the slips
    Dim NumberOfRounds As Integer
    ''' <summary>
    ''' gMasterNumberOfSlips and NumberOfRounds start at 0, the Integer default, while
    ''' intNumberOfPlaySlips below starts at 1, so code that counts slips from these fields begins
    ''' from different bases.
    ''' </summary>
    Dim gMasterNumberOfSlips As Integer
    ''' <summary>
    ''' FormMain holds the frmMain instance passed to the constructor, and it is the only link the
    ''' shown code keeps back to the calling form.
    ''' </summary>
    Dim FormMain As frmMain
    Dim FST As System.Windows.Forms.Form
    ''' <summary>
    ''' Both flags start False, so a test print and the loading state are off until something sets
    ''' them.
    ''' </summary>
    Dim gEnablePrinterTest As Boolean = False
    Dim PrintFormLoading As Boolean = False
    ''' <summary>
    ''' aAllKeeperNumbers is an Object array with no bounds, so it is Nothing until filled, and each
    ''' element must be converted before use as a number or string.
    ''' </summary>
    Dim aAllKeeperNumbers() As Object
    ''' <summary>
    ''' ArrayCount and AdvanceThruArray both start at 0, so any walk through an array that uses them
    ''' begins at index 0 unless they are set first.
    ''' </summary>
    Dim ArrayCount As Integer
    Dim AdvanceThruArray As Integer
    ''' <summary>
    ''' gPayOutOption starts as Nothing, not an empty string, until a payout choice is stored.
    ''' </summary>
    Dim gPayOutOption As String
    Dim intNumberOfPlaySlips As Integer = 1
    ''' <summary>
    ''' The red 8-point bold Arial font and brush are created once per form instance, so every slip
    ''' printed from this window uses the same style.
    ''' </summary>
    Dim SlipNumberdrawFont As New Font("Arial", 8, FontStyle.Bold)
    Dim SlipNumberdrawBrush As New SolidBrush(Color.Red)
    ''' <summary>
    ''' Rectangle is a structure, so every one of these fields starts as all zeros (X, Y, Width and
    ''' Height 0) until it is assigned, and an unassigned one covers no area on the page.
    ''' </summary>
    Dim AZ_MultiDraw2 As Rectangle
    Dim AZ_MultiDraw3 As Rectangle
    Dim AZ_MultiDraw4 As Rectangle
    Dim AZ_MultiDraw5 As Rectangle
    Dim AZ_MultiDraw6 As Rectangle
    Dim AZ_MultiDraw7 As Rectangle
    Dim AZ_MultiDraw8 As Rectangle
    Dim AZ_MultiDraw9 As Rectangle
    Dim AZ_MultiDraw10 As Rectangle
    ''' <summary>
    ''' Each group usually ends with a single RecPowerPlay rectangle, but some groups split it into
    ''' _YES and _NO rectangles, so code for those groups must pick one of the two rather than one
    ''' shared rectangle.
    ''' </summary>
    Dim AZ_RecPowerPlay As Rectangle
    Dim CORecPowerPlay As Rectangle
    ''' <summary>
    ''' COAdvancePlay is the only AdvancePlay rectangle, and CT instead uses CT_AdvancedAction_YES,
    ''' so advance-type marks exist only for those two prefixes.
    ''' </summary>
    Dim COAdvancePlay As Rectangle
    Dim KY_MultiDraw2 As Rectangle
    Dim KY_MultiDraw4 As Rectangle
    Dim KY_MultiDraw6 As Rectangle
    Dim KY_MultiDraw10 As Rectangle
    Dim KY_MultiDraw26 As Rectangle
    Dim KY_RecPowerPlay As Rectangle
    Dim ID_MultiDraw2 As Rectangle
    Dim ID_MultiDraw3 As Rectangle
    Dim ID_MultiDraw4 As Rectangle
    Dim ID_MultiDraw5 As Rectangle
    Dim ID_MultiDraw10 As Rectangle
    Dim ID_RecPowerPlay As Rectangle
    Dim SCMultiDraw2 As Rectangle
    Dim SCMultiDraw3 As Rectangle
    Dim SCMultiDraw4 As Rectangle
    Dim SCMultiDraw5 As Rectangle
    Dim SCMultiDraw6 As Rectangle
    Dim SCMultiDraw7 As Rectangle
    Dim SCMultiDraw8 As Rectangle
    Dim SCMultiDraw9 As Rectangle
    Dim SCMultiDraw10 As Rectangle
    Dim SCMultiDraw15 As Rectangle
    Dim SCMultiDraw20 As Rectangle
    Dim SCRecPowerPlay As Rectangle
    Dim OKMultiDraw2 As Rectangle
    Dim OKMultiDraw3 As Rectangle
    Dim OKMultiDraw4 As Rectangle
    Dim OKMultiDraw5 As Rectangle
    Dim OKMultiDraw6 As Rectangle
    Dim OKMultiDraw7 As Rectangle
    Dim OKMultiDraw8 As Rectangle
    Dim OKMultiDraw9 As Rectangle
    Dim OKMultiDraw10 As Rectangle
    Dim OKRecPowerPlay As Rectangle
    ''' <summary>
    ''' ORMultiDraw1 and MA_MultiDraw1 start at 1, while every other group starts at 2.
    ''' </summary>
    Dim ORMultiDraw1 As Rectangle
    Dim ORMultiDraw2 As Rectangle
    Dim ORMultiDraw3 As Rectangle
    Dim ORMultiDraw4 As Rectangle
    Dim OR_RecPowerPlay As Rectangle
    Dim LA_MultiDraw2 As Rectangle
    Dim LA_MultiDraw3 As Rectangle
    Dim LA_MultiDraw4 As Rectangle
    Dim LA_MultiDraw5 As Rectangle
    Dim LA_MultiDraw10 As Rectangle
    Dim LA_MultiDraw20 As Rectangle
    Dim LA_RecPowerPlay As Rectangle
    Dim MEMultiDraw2 As Rectangle
    Dim MEMultiDraw3 As Rectangle
    Dim MEMultiDraw4 As Rectangle
    Dim MEMultiDraw5 As Rectangle
    Dim MEMultiDraw6 As Rectangle
    Dim MEMultiDraw7 As Rectangle
    Dim MEMultiDraw8 As Rectangle
    Dim MEMultiDraw9 As Rectangle
    Dim MEMultiDraw10 As Rectangle
    Dim MEMultiDraw15 As Rectangle
    Dim MEMultiDraw20 As Rectangle
    Dim MERecPowerPlay As Rectangle
    Dim NC_MultiDraw2 As Rectangle
    Dim NC_MultiDraw4 As Rectangle
    Dim NC_MultiDraw6 As Rectangle
    Dim NC_MultiDraw8 As Rectangle
    Dim NC_MultiDraw10 As Rectangle
    Dim NC_MultiDraw26 As Rectangle
    Dim NC_MultiDraw52 As Rectangle
    Dim NC_RecPowerPlay_YES As Rectangle
    Dim RI_MultiDraw2 As Rectangle
    Dim RI_MultiDraw4 As Rectangle
    Dim RI_MultiDraw6 As Rectangle
    Dim RI_MultiDraw8 As Rectangle
    Dim RI_MultiDraw10 As Rectangle
    Dim RI_MultiDraw26 As Rectangle
    Dim RI_RecPowerPlay As Rectangle
    Dim CT_MultiDraw2 As Rectangle
    Dim CT_MultiDraw4 As Rectangle
    Dim CT_MultiDraw8 As Rectangle
    Dim CT_MultiDraw10 As Rectangle
    Dim CT_MultiDraw12 As Rectangle
    Dim CT_MultiDraw26 As Rectangle
    Dim CT_RecPowerPlay_YES As Rectangle
    Dim CT_AdvancedAction_YES As Rectangle
    ''' <summary>
    ''' booPlayAdvancedAction sits among the rectangles but is a Boolean that starts False, and it
    ''' is the only flag declared next to CT_AdvancedAction_YES.
    ''' </summary>
    Dim booPlayAdvancedAction As Boolean = False
    Dim TN_MultiDraw2 As Rectangle
    Dim TN_MultiDraw3 As Rectangle
    Dim TN_MultiDraw4 As Rectangle
    Dim TN_MultiDraw5 As Rectangle
    Dim TN_MultiDraw6 As Rectangle
    Dim TN_MultiDraw7 As Rectangle
    Dim TN_MultiDraw8 As Rectangle
    Dim TN_MultiDraw9 As Rectangle
    Dim TN_MultiDraw10 As Rectangle
    Dim TN_RecPowerPlay_YES As Rectangle
    Dim TN_RecPowerPlay_NO As Rectangle
    Dim MN_MultiDraw2 As Rectangle
    Dim MN_MultiDraw3 As Rectangle
    Dim MN_MultiDraw4 As Rectangle
    Dim MN_MultiDraw5 As Rectangle
    Dim MN_MultiDraw6 As Rectangle
    Dim MN_MultiDraw7 As Rectangle
    Dim MN_MultiDraw8 As Rectangle
    Dim MN_RecPowerPlay_YES As Rectangle
    Dim MN_RecPowerPlay_NO As Rectangle
    Dim MO_MultiDraw2 As Rectangle
    Dim MO_MultiDraw3 As Rectangle
    Dim MO_MultiDraw4 As Rectangle
    Dim MO_MultiDraw5 As Rectangle
    Dim MO_MultiDraw10 As Rectangle
    Dim MO_MultiDraw15 As Rectangle
    Dim MO_RecPowerPlay As Rectangle
    Dim NH_MultiDraw2 As Rectangle
    Dim NH_MultiDraw3 As Rectangle
    Dim NH_MultiDraw4 As Rectangle
    Dim NH_MultiDraw5 As Rectangle
    Dim NH_MultiDraw6 As Rectangle
    Dim NH_MultiDraw7 As Rectangle
    Dim NH_MultiDraw8 As Rectangle
    Dim NH_MultiDraw9 As Rectangle
    Dim NH_MultiDraw10 As Rectangle
    Dim NH_MultiDraw15 As Rectangle
    Dim NH_MultiDraw20 As Rectangle
    Dim NH_RecPowerPlay As Rectangle
    Dim NDMultiDraw2 As Rectangle
    Dim NDMultiDraw3 As Rectangle
    Dim NDMultiDraw4 As Rectangle
    Dim NDMultiDraw5 As Rectangle
    Dim NDMultiDraw6 As Rectangle
    Dim NDMultiDraw7 As Rectangle
    Dim NDMultiDraw8 As Rectangle
    Dim NDMultiDraw9 As Rectangle
    Dim NDRecPowerPlay As Rectangle
    Dim NE_MultiDraw2 As Rectangle
    Dim NE_MultiDraw4 As Rectangle
    Dim NE_MultiDraw6 As Rectangle
    Dim NE_MultiDraw8 As Rectangle
    Dim NE_MultiDraw10 As Rectangle
    Dim NE_MultiDraw16 As Rectangle
    Dim NE_MultiDraw24 As Rectangle
    ''' <summary>
    ''' NE declares NE_RecPowerPlay_YES, NE_RecPowerPlay_NO and NERecPowerPlay without an
    ''' underscore; NM does the same with NMRecPowerPlay, so searches must cover both spellings.
    ''' </summary>
    Dim NE_RecPowerPlay_YES As Rectangle
    Dim NE_RecPowerPlay_NO As Rectangle
    Dim NERecPowerPlay As Rectangle
    Dim NM_MultiDraw2 As Rectangle
    Dim NM_MultiDraw3 As Rectangle
    Dim NM_MultiDraw4 As Rectangle
    Dim NM_MultiDraw5 As Rectangle
    Dim NM_MultiDraw10 As Rectangle
    Dim NM_RecPowerPlay_YES As Rectangle
    Dim NM_RecPowerPlay_NO As Rectangle
    Dim NMRecPowerPlay As Rectangle
    ''' <summary>
    ''' DC has only the two RecPowerPlay rectangles and no multi-draw rectangles at all.
    ''' </summary>
    Dim DC_RecPowerPlay_YES As Rectangle
    Dim DC_RecPowerPlay_NO As Rectangle
    ''' <summary>
    ''' VAOptionalPlays, IL_OptionalPlays and MI_OptionalPlays are single rectangles with no count
    ''' in their names, unlike the multi-draw groups.
    ''' </summary>
    Dim VAOptionalPlays As Rectangle
    Dim KS_MultiDraw2 As Rectangle
    Dim KS_MultiDraw3 As Rectangle
    Dim KS_MultiDraw4 As Rectangle
    Dim KS_MultiDraw5 As Rectangle
    Dim KS_MultiDraw10 As Rectangle
    Dim KS_MultiDraw15 As Rectangle
    Dim KS_RecPowerPlay As Rectangle
    Dim DE_RecPowerPlay As Rectangle
    Dim WV_MultiDraw2 As Rectangle
    Dim WV_MultiDraw4 As Rectangle
    Dim WV_MultiDraw8 As Rectangle
    Dim WV_MultiDraw10 As Rectangle
    Dim WV_MultiDraw12 As Rectangle
    Dim WV_MultiDraw24 As Rectangle
    Dim WV_RecPowerPlay As Rectangle
    Dim IAMultiDraw2 As Rectangle
    Dim IAMultiDraw3 As Rectangle
    Dim IAMultiDraw4 As Rectangle
    Dim IAMultiDraw5 As Rectangle
    Dim IAMultiDraw10 As Rectangle
    Dim IN_MultiDraw2 As Rectangle
    Dim IN_MultiDraw3 As Rectangle
    Dim IN_MultiDraw4 As Rectangle
    Dim IN_MultiDraw5 As Rectangle
    Dim IN_MultiDraw6 As Rectangle
    Dim IN_MultiDraw7 As Rectangle
    Dim IN_MultiDraw8 As Rectangle
    Dim IN_MultiDraw9 As Rectangle
    Dim IN_MultiDraw10 As Rectangle
    Dim PA_RecPowerPlay As Rectangle
    Dim PA_MultiDraw2 As Rectangle
    Dim PA_MultiDraw5 As Rectangle
    Dim PA_MultiDraw10 As Rectangle
    Dim PA_MultiDraw20 As Rectangle
    Dim PA_MultiDraw26 As Rectangle
    Dim SD_MultiDraw2 As Rectangle
    Dim SD_MultiDraw3 As Rectangle
    Dim SD_MultiDraw4 As Rectangle
    Dim SD_MultiDraw5 As Rectangle
    Dim SD_MultiDraw6 As Rectangle
    Dim SD_MultiDraw7 As Rectangle
    Dim SD_MultiDraw8 As Rectangle
    Dim SD_MultiDraw9 As Rectangle
    Dim SD_RecPowerPlay As Rectangle
    Dim WI_MultiDraw2 As Rectangle
    Dim WI_MultiDraw3 As Rectangle
    Dim WI_MultiDraw4 As Rectangle
    Dim WI_MultiDraw5 As Rectangle
    Dim WI_MultiDraw6 As Rectangle
    Dim WI_MultiDraw7 As Rectangle
    Dim WI_MultiDraw8 As Rectangle
    Dim WI_RecPowerPlay As Rectangle
    Dim VT_MultiDraw2 As Rectangle
    Dim VT_MultiDraw3 As Rectangle
    Dim VT_MultiDraw4 As Rectangle
    Dim VT_MultiDraw5 As Rectangle
    Dim VT_MultiDraw6 As Rectangle
    Dim VT_MultiDraw7 As Rectangle
    Dim VT_MultiDraw8 As Rectangle
    Dim VT_MultiDraw9 As Rectangle
    Dim VT_MultiDraw10 As Rectangle
    Dim VT_MultiDraw15 As Rectangle
    Dim VT_MultiDraw20 As Rectangle
    Dim VT_RecPowerPlay As Rectangle
    Dim CA_MultiDraw2 As Rectangle
    Dim CA_MultiDraw3 As Rectangle
    Dim CA_MultiDraw4 As Rectangle
    Dim CA_MultiDraw5 As Rectangle
    Dim CA_MultiDraw6 As Rectangle
    Dim CA_MultiDraw7 As Rectangle
    Dim CA_MultiDraw8 As Rectangle
    Dim CA_MultiDraw16 As Rectangle
    Dim CA_MultiDraw20 As Rectangle
    Dim GA_MultiDraw2 As Rectangle
    Dim GA_MultiDraw3 As Rectangle
    Dim GA_MultiDraw4 As Rectangle
    Dim GA_MultiDraw5 As Rectangle
    Dim GA_MultiDraw6 As Rectangle
    Dim GA_MultiDraw7 As Rectangle
    Dim GA_MultiDraw8 As Rectangle
    Dim GA_MultiDraw9 As Rectangle
    Dim GA_MultiDraw10 As Rectangle
    ''' <summary>
    ''' GA declares only a cash option rectangle, while NJ, NY and TX each declare both an annual
    ''' and a cash option rectangle.
    ''' </summary>
    Dim GA_PayChoice_CashOption As Rectangle
    Dim IL_OptionalPlays As Rectangle
    Dim MD_MultiDraw2 As Rectangle
    Dim MD_MultiDraw3 As Rectangle
    Dim MD_MultiDraw4 As Rectangle
    Dim MD_MultiDraw5 As Rectangle
    Dim MD_MultiDraw10 As Rectangle
    Dim MD_MultiDraw15 As Rectangle
    Dim MA_MultiDraw1 As Rectangle
    Dim MA_MultiDraw2 As Rectangle
    Dim MA_MultiDraw3 As Rectangle
    Dim MA_MultiDraw4 As Rectangle
    Dim MA_MultiDraw5 As Rectangle
    Dim MA_MultiDraw6 As Rectangle
    Dim MA_MultiDraw7 As Rectangle
    Dim MI_OptionalPlays As Rectangle
    Dim NJ_MultiDraw2 As Rectangle
    Dim NJ_MultiDraw3 As Rectangle
    Dim NJ_MultiDraw4 As Rectangle
    Dim NJ_MultiDraw5 As Rectangle
    Dim NJ_MultiDraw6 As Rectangle
    Dim NJ_MultiDraw7 As Rectangle
    Dim NJ_MultiDraw8 As Rectangle
    Dim NJ_PayChoice_AnnualOption As Rectangle
    Dim NJ_PayChoice_CashOption As Rectangle
    Dim NY_MultiDraw2 As Rectangle
    Dim NY_MultiDraw3 As Rectangle
    Dim NY_MultiDraw4 As Rectangle
    Dim NY_MultiDraw5 As Rectangle
    Dim NY_MultiDraw10 As Rectangle
    Dim NY_MultiDraw15 As Rectangle
    Dim NY_MultiDraw26 As Rectangle
    Dim NY_PayChoice_AnnualOption As Rectangle
    Dim NY_PayChoice_CashOption As Rectangle
    Dim OH_MultiDraw2 As Rectangle
    Dim OH_MultiDraw3 As Rectangle
    Dim OH_MultiDraw4 As Rectangle
    Dim OH_MultiDraw5 As Rectangle
    Dim OH_MultiDraw6 As Rectangle
    Dim OH_MultiDraw7 As Rectangle
    Dim OH_MultiDraw8 As Rectangle
    Dim OH_MultiDraw9 As Rectangle
    Dim OH_MultiDraw10 As Rectangle
    Dim TX_MultiDraw2 As Rectangle
    Dim TX_MultiDraw3 As Rectangle
    Dim TX_MultiDraw4 As Rectangle
    Dim TX_MultiDraw5 As Rectangle
    Dim TX_MultiDraw6 As Rectangle
    Dim TX_MultiDraw7 As Rectangle
    Dim TX_MultiDraw8 As Rectangle
    Dim TX_MultiDraw9 As Rectangle
    Dim TX_MultiDraw10 As Rectangle
    Dim TX_RecPowerPlay As Rectangle
    Dim TX_PayChoice_AnnualOption As Rectangle
    Dim TX_PayChoice_CashOption As Rectangle
    Dim WA_MultiDraw2 As Rectangle
    Dim WA_MultiDraw3 As Rectangle
    Dim WA_MultiDraw4 As Rectangle
    Dim WA_MultiDraw5 As Rectangle
    Dim WA_MultiDraw6 As Rectangle
    Dim WA_MultiDraw7 As Rectangle
    Dim WA_MultiDraw8 As Rectangle
    Dim WA_MultiDraw9 As Rectangle
    Dim WA_MultiDraw10 As Rectangle
#Region " General Proceedure for this form. "

    ''' <summary>
    ''' This is the form's only constructor, so it cannot be created without a frmMain reference.
    ''' FormMain is assigned before InitializeComponent because that method sets control properties
    ''' whose events can reach handlers on this form, and those handlers would otherwise find
    ''' FormMain still Nothing.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        '****************************************************************************************************
        FormMain = PassedFormName
        '****************************************************************************************************

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

End Class
