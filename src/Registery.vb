Option Strict On
''' <summary>
''' Holds no fields, so instances carry no state.
''' </summary>
Public Class Registery

    ''' <summary>
    ''' Writes the first-run settings that the program reads with no default: the game, the
    ''' maximum numbers of both games (their ranges since the 2005 matrix changes), the browser
    ''' choice and both games' payouts. Only keys that are missing are written.
    ''' </summary>
    Public Shared Sub MakeKeys()
        MakeKey("Game", "PB")
        MakeKey("Max5 Lottery Numbers", "55")
        MakeKey("Max Powerball numbers", "42")
        MakeKey("Max5 Lottery NumbersMM", "56")
        MakeKey("Max MegaBall numbers", "46")
        MakeKey("AutoLaunchBrowser", "False")

        ' SetDefaultMoneyPaymentsForLottery writes the payouts of the game in gGAME, which Main
        ' reads from the registry right after this.
        If GetSetting(ProgramNameInRegistry, "Program Settings", "PowerballPayment", "") = "" Then
            gGAME = "PB"
            SetDefaultMoneyPaymentsForLottery()
        End If
        If GetSetting(ProgramNameInRegistry, "Program Settings", "MegaBallPayment", "") = "" Then
            gGAME = "MM"
            SetDefaultMoneyPaymentsForLottery()
        End If
    End Sub

    Private Shared Sub MakeKey(ByVal KeyName As String, ByVal DefaultValue As String)
        If GetSetting(ProgramNameInRegistry, "Program Settings", KeyName, "") = "" Then
            SaveSetting(ProgramNameInRegistry, "Program Settings", KeyName, DefaultValue)
        End If
    End Sub

End Class
