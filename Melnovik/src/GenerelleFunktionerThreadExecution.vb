''' <summary>
''' Stops Windows from sleeping or blanking the display by resetting its idle timers with
''' SetThreadExecutionState, repeated by BlokerDvale at most every 25 seconds.
''' </summary>
Module GenerelleFunktionerThreadExecution
    Declare Function SetThreadExecutionState Lib "kernel32" (ByVal esFlags As Integer) As Integer
    Friend Const ES_SYSTEM_REQUIRED As Integer = &H1
    Friend Const ES_DISPLAY_REQUIRED As Integer = &H2
    Friend Const ES_CONTINUOUS As Integer = &H80000000

    Private BlokerDvaleSenest As DateTime

    Friend Const BlokerDvaleTimerTics As Integer = 1000 'MS
    Friend Const BlokerDvaleSekunder As Integer = 25

    Public Sub BlokerDvaleStart()
        BlokerDvaleSenest = Now
        ' Without ES_CONTINUOUS this only resets the idle timers once, so it must be repeated.
        SetThreadExecutionState(ES_DISPLAY_REQUIRED Or ES_SYSTEM_REQUIRED)
    End Sub

    Public Sub BlokerDvale()
        Dim Nu As DateTime
        Nu = Now
        ' If BlokerDvaleStart never ran, the stored time is DateTime.MinValue, so the first call
        ' refreshes at once.
        If DateDiff(DateInterval.Second, BlokerDvaleSenest, Nu) > 25 Then
            BlokerDvaleSenest = Nu
            SetThreadExecutionState(ES_DISPLAY_REQUIRED Or ES_SYSTEM_REQUIRED)
        End If
    End Sub

End Module
