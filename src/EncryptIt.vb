''' <summary>
''' Trial bookkeeping for an unregistered copy: the trial runs for TrialLengthInDays from the
''' "Install Date" that the first run stores, and the CLEARIT word of the settings form wipes the
''' program's stored settings.
''' </summary>
Public Class EncryptIt

    Public Const TrialLengthInDays As Integer = 30

    ''' <summary>
    ''' True while today lies within the trial length counted from the stored install date. A
    ''' missing or unreadable date, or one later than today, does not count as a running trial.
    ''' </summary>
    Public Shared Function InTtialPeriod() As Boolean
        Dim StoredInstallDate As String = GetSetting(ProgramNameInRegistry, "Program Settings", "Install Date", "")
        If Not IsDate(StoredInstallDate) Then Return False
        Dim DaysUsed As Long = DateDiff(DateInterval.Day, CDate(StoredInstallDate), Today)
        Return DaysUsed >= 0 AndAlso DaysUsed < TrialLengthInDays
    End Function

    ''' <summary>
    ''' Removes every setting the program stored; nothing happens when none are there.
    ''' </summary>
    Public Shared Sub DeleteRigestryKeys()
        Try
            DeleteSetting(ProgramNameInRegistry)
        Catch ex As ArgumentException
            ' DeleteSetting throws when the program has no stored settings.
        End Try
    End Sub

End Class
