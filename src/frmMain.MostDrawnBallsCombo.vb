Imports Microsoft.Win32
Imports System.Drawing
Imports System.Drawing.Font
Imports System.Drawing.FontStyle
Imports System.Threading
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Unlike the other controls, cbo6 is Public, so code outside this assembly that holds the form
    ''' can read or change it.
    ''' </summary>
    Public WithEvents cbo6 As System.Windows.Forms.ComboBox
#End Region

End Class
