''' <summary>
''' Serializable; new instances start with aftertouch filtered and volume 127, the MIDI maximum.
''' </summary>
<Serializable()>
Public Class InstrumentData
    Public Name As String
    Public InputDeviceName As String
    Public OutputDeviceName As String
    Public InputChannel As Byte
    Public OutputChannel As Byte
    Public NoteDuration As Integer
    Public SendPatchChangeOnOpen As Boolean
    Public LocalControl As Boolean
    Public FilterAftertouch As Boolean = True
    Public Transpose As Integer
    Public PatchNumber As Byte
    Public Volume As Byte = 127
End Class
