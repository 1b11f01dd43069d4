Public Class frmSplash
    ''' <summary>
    ''' Main form that shows this splash while it loads; frmMain passes itself from its field
    ''' initializer, before its own controls exist.
    ''' </summary>
    Dim FormMain As System.Windows.Forms.Form

    Public Sub New(ByVal PassedFormName As System.Windows.Forms.Form)
        FormMain = PassedFormName
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
End Class
