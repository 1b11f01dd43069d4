Option Strict On
''' <summary>
''' Holds no fields, so instances carry no state.
''' </summary>
Public Class Registery

    ''' <summary>
    ''' Has an empty body, so callers get no effect.
    ''' </summary>
    Public Shared Sub MakeKeys()
    End Sub



End Class
