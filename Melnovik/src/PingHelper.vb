Imports Microsoft.VisualBasic
Imports System.Net

Module PingHelper
    Sub PerformPing(ByVal ipAddress As String, ByVal port As Integer, ByRef pingResult As Boolean)
        ' ICMP ping with a 1000 ms timeout; the outcome is passed back through the ByRef argument.
        pingResult = My.Computer.Network.Ping(ipAddress, 1000)
    End Sub

End Module
