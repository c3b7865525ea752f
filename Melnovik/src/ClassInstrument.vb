Imports NAudio.Midi

''' <summary>
''' The program's MIDI input (keyboard or output-test generator) over NAudio.Midi's MidiIn, which
''' uses the Windows MIDI API. The settings are kept in an InstrumentData. Note events are raised
''' on the MIDI driver's thread, as they arrive; the forms queue them in their own ring buffers.
''' </summary>
Public Class ClassInstrument
    Public Event NoteOn(ByRef Channel As Byte, ByRef Note As Byte, ByRef Velocity As Byte, ByRef Cancel As Boolean)
    Public Event NoteOff(ByRef Channel As Byte, ByRef Note As Byte, ByRef Velocity As Byte, ByRef Cancel As Boolean)

    Private Indstillinger As New InstrumentData
    Private WithEvents Indgang As MidiIn

    ''' <summary>
    ''' Names of the MIDI input devices. Throws where the Windows MIDI API is missing; the callers
    ''' then offer only the PC keyboard.
    ''' </summary>
    Public Shared Function InDeviceNames() As String()
        Dim Navne(MidiIn.NumberOfDevices - 1) As String
        For i As Integer = 0 To Navne.GetUpperBound(0)
            Navne(i) = MidiIn.DeviceInfo(i).ProductName
        Next
        Return Navne
    End Function

    Public Property InputDeviceName As String
        Get
            Return Indstillinger.InputDeviceName
        End Get
        Set(value As String)
            Indstillinger.InputDeviceName = value
        End Set
    End Property

    ''' <summary>MIDI channel 0-15 that is listened to.</summary>
    Public Property InputChannel As Byte
        Get
            Return Indstillinger.InputChannel
        End Get
        Set(value As Byte)
            Indstillinger.InputChannel = value
        End Set
    End Property

    ''' <summary>Opens the device named InputDeviceName; throws when it cannot.</summary>
    Public Sub Open()
        Close()
        Dim Nr As Integer = Array.IndexOf(InDeviceNames(), Indstillinger.InputDeviceName)
        If Nr < 0 Then Throw New ArgumentException(Indstillinger.InputDeviceName)
        Indgang = New MidiIn(Nr)
        Indgang.Start()
    End Sub

    ''' <summary>Closes the device; does nothing when none is open.</summary>
    Public Sub Close()
        If Indgang Is Nothing Then Exit Sub
        Dim Aaben As MidiIn = Indgang
        Indgang = Nothing
        Aaben.Stop()
        Aaben.Dispose()
    End Sub

    Private Sub Indgang_MessageReceived(sender As Object, e As MidiInMessageEventArgs) Handles Indgang.MessageReceived
        Dim Node As NoteEvent = TryCast(e.MidiEvent, NoteEvent)
        If Node Is Nothing Then Exit Sub
        Dim Kanal As Byte = CByte(Node.Channel - 1)
        If Kanal <> Indstillinger.InputChannel Then Exit Sub
        Dim Nodenr As Byte = CByte(Node.NoteNumber)
        Dim Styrke As Byte = CByte(Node.Velocity)
        Dim Cancel As Boolean = False
        If Node.CommandCode = MidiCommandCode.NoteOn Then
            RaiseEvent NoteOn(Kanal, Nodenr, Styrke, Cancel)
        ElseIf Node.CommandCode = MidiCommandCode.NoteOff Then
            RaiseEvent NoteOff(Kanal, Nodenr, Styrke, Cancel)
        End If
    End Sub
End Class
