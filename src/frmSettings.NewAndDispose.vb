Option Strict On
Option Explicit On

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared Public, unlike most controls here, so code in another assembly that holds this form
    ''' can reach the tab control directly; Friend members are visible only inside this assembly.
    ''' </summary>
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' TabPage1 is also Public, so it can be reached from outside the assembly along with
    ''' TabControl1.
    ''' </summary>
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' The main form is stored before InitializeComponent runs, so any handler raised while the
    ''' designer sets control properties already has that reference.
    ''' </summary>
    Public Sub New(ByVal PassedFormName As frmMain)
        MyBase.New()

        FormMain = PassedFormName

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only when disposing is True, which means Dispose was
        ' called from code. On the finalizer path they are left alone because they may already
        ' have been finalized.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs whatever the value of disposing, so the base form always releases its controls
        ' and window handle.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' VB array bounds give the upper index, so this holds nine TextBox slots, 0 through 8, each
    ''' Nothing until assigned. Dim at class level makes the array private.
    ''' </summary>
    Dim TB(8) As TextBox

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string calls on it see no null reference
    ''' until it is otherwise assigned.
    ''' </summary>
    Private strSavedatabaseStartingDate As String = ""

    ''' <summary>
    ''' Form-wide flag that starts False and is shared by all members of this class.
    ''' </summary>
    Private SettingsFormLoading As Boolean = False
End Class
