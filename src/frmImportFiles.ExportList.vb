Imports The_Lottery_Picker.CrossApplication
Imports The_Lottery_Picker.XMLDatabaseConnection
Imports System.Net.NetworkInformation

Partial Public Class frmImportFiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every keystroke, so editing even one character of the path drops the confirmation.
    ''' </summary>
    Private Sub txtExportPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExportPath.TextChanged
        ' A typed path is the export folder as much as a browsed one.
        gLastExportedPath = Trim(txtExportPath.Text)
        lblConfirmFilePaths.Text = "Confirm Export Path"
        lblConfirmFilePaths.ForeColor = Color.Red
        ' The confirm box is cleared before Next is disabled, so the form is never left with Next
        ' usable and nothing confirmed.
        chkConfirmFilePaths.Checked = False
        btnNext.BackColor = SystemColors.Control
        btnNext.Enabled = False
    End Sub
   
    Private Sub chklstKeepersToExport_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chklstKeepersToExport.SelectedIndexChanged

    End Sub

    Private Sub chklstKeepersToExport_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chklstKeepersToExport.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' ItemCheck is raised before the item's check state actually changes, and the reset runs
    ''' whatever the new state is, so both checking and unchecking a pick force the user to confirm
    ''' again.
    ''' </summary>
    Private Sub chklstKeepersToExport_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chklstKeepersToExport.ItemCheck
        lblConfirmFilePaths.Text = "Confirm Export Path"
        lblConfirmFilePaths.ForeColor = Color.Red
        chkConfirmFilePaths.Checked = False
        btnNext.BackColor = SystemColors.Control
        btnNext.Enabled = False
    End Sub

End Class
