''' <summary>
''' On load, shows the application's product version on the version label.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblVersion.Text = "Version " & Application.ProductVersion
    End Sub
End Class
