Partial Class frmPrint
	Inherits System.Windows.Forms.Form

	Friend WithEvents RB52 As System.Windows.Forms.RadioButton
	Friend WithEvents btnRePrintCheck_UnCheckAll As System.Windows.Forms.Button
	Friend WithEvents pnlRePrintButtons As System.Windows.Forms.Panel
	Friend WithEvents ProgressBarRePrintProgress As System.Windows.Forms.ProgressBar
End Class
