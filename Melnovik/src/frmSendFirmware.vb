''' <summary>
''' Declares a class reachable only within its assembly; this declaration adds no members.
''' </summary>
Friend Class frmSendFirmware
End Class
