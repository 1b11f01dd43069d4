''' <summary>
''' Modal notice shown by IsDatabaseUpToDate when the newest drawing on file is older than the
''' game's draw schedule allows; OK closes it.
''' </summary>
Public Class frmDB_OutOfDateMessage
End Class
