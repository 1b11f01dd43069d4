Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDeleteNumberMessage As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents btnWB_Initial_V_Offset As System.Windows.Forms.Button
    Friend WithEvents btnWB_Initial_H_Offset As System.Windows.Forms.Button
    Friend WithEvents btnWB_No_V_Columns As System.Windows.Forms.Button
    Friend WithEvents btnWB_No_H_Rows As System.Windows.Forms.Button
    Friend WithEvents btnMB_No_V_Columns As System.Windows.Forms.Button
    Friend WithEvents btnMB_No_H_Rows As System.Windows.Forms.Button
    Friend WithEvents btnMB_Initial_V_Offset As System.Windows.Forms.Button
    Friend WithEvents btnMB_Initial_H_Offset As System.Windows.Forms.Button
    Friend WithEvents txtWB_Initial_V_Offset As System.Windows.Forms.TextBox
    Friend WithEvents txtWB_Initial_H_Offset As System.Windows.Forms.TextBox
    Friend WithEvents txtWB_No_H_Rows As System.Windows.Forms.TextBox
    Friend WithEvents txtWB_No_V_Columns As System.Windows.Forms.TextBox
    Friend WithEvents txtMB_No_V_Columns As System.Windows.Forms.TextBox
    Friend WithEvents txtMB_No_H_Rows As System.Windows.Forms.TextBox
    Friend WithEvents txtMB_Initial_V_Offset As System.Windows.Forms.TextBox
    Friend WithEvents txtMB_Initial_H_Offset As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRowDifference As System.Windows.Forms.Button
    Friend WithEvents txtRowDifference As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lblStateForSettings As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtMB_V_Space As System.Windows.Forms.TextBox
    Friend WithEvents txtMB_H_Align As System.Windows.Forms.TextBox
    Friend WithEvents btnMB_Alignment As System.Windows.Forms.Button
    Friend WithEvents txtMB_V_Align As System.Windows.Forms.TextBox
    Friend WithEvents txtMB_H_Space As System.Windows.Forms.TextBox
    Friend WithEvents txtWB_BlockHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWB_BlockWidth As System.Windows.Forms.TextBox
    Friend WithEvents btnWB_BlockSize As System.Windows.Forms.Button
End Class
