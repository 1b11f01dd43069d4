Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' WithEvents lets methods in this partial class declared with a Handles clause for LinkLabel2
	''' receive its events, and assigning another control to the field moves those handlers to the
	''' new control.
	''' </summary>
	Private WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
	Private WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Public rather than private, so code outside the assembly can read or change its selection,
    ''' which should be done on the UI thread.
    ''' </summary>
    Public WithEvents cboNumDrawToAverage As System.Windows.Forms.ComboBox
	Private WithEvents Label6 As System.Windows.Forms.Label
	Private WithEvents Label7 As System.Windows.Forms.Label
	Private WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents cboNoNumbers As System.Windows.Forms.ComboBox
	Private WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents cboFindMatchingBalls As System.Windows.Forms.ComboBox
	Private WithEvents Label11 As System.Windows.Forms.Label
	Private WithEvents Label12 As System.Windows.Forms.Label
	Private WithEvents Label13 As System.Windows.Forms.Label
	Private WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents cboTopBalls As System.Windows.Forms.ComboBox
    Private WithEvents btnAllMatching As System.Windows.Forms.Button
    Public WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
#Region "Windows Form Designer generated code "
#End Region

End Class
