Imports System.IO
Imports System.IO.Ports

''' <summary>
''' Finder de serielle porte og deres USB VID/PID. Under Mono på Linux findes WMI ikke, så USB
''' enhederne læses fra /sys/bus/usb/devices: et interface (fx "1-1:1.0") har sin tty som
''' undermappe ("ttyUSB0", eller "tty/ttyACM0"), og enheden ("1-1") har idVendor og idProduct.
''' </summary>
Module USBPorts

    Private Const UsbSti As String = "/sys/bus/usb/devices"

    ''' <summary>
    ''' Et element pr. USB seriel port: 4 hex VID, 4 hex PID og portnavnet, fx "04036001/dev/ttyUSB0".
    ''' </summary>
    Friend Function GetAllSerialPortsName() As List(Of String)
        Dim Porte As New List(Of String)
        If Not Directory.Exists(UsbSti) Then Return Porte

        For Each Interfacesti In Directory.GetFileSystemEntries(UsbSti)
            Dim Navn As String = Path.GetFileName(Interfacesti)
            ' Kun interfaces har ":" i navnet; enheden er navnet foran ":".
            If Not Navn.Contains(":") Then Continue For
            Dim Enhedsti As String = UsbSti & "/" & Navn.Substring(0, Navn.IndexOf(":"))
            Dim Ttyer As New List(Of String)
            For Each Under In Directory.GetFileSystemEntries(Interfacesti, "tty*")
                If Path.GetFileName(Under) = "tty" Then
                    Ttyer.AddRange(Directory.GetFileSystemEntries(Under))
                Else
                    Ttyer.Add(Under)
                End If
            Next
            For Each Tty In Ttyer
                Try
                    Porte.Add(File.ReadAllText(Enhedsti & "/idVendor").Trim.ToUpper &
                              File.ReadAllText(Enhedsti & "/idProduct").Trim.ToUpper &
                              "/dev/" & Path.GetFileName(Tty))
                Catch ex As Exception
                    ' Enheden er fjernet under gennemløbet
                End Try
            Next
        Next
        Return Porte
    End Function

    ''' <summary>
    ''' Portnavnene der må bruges efter indstillingen PorteTilBrug. VidPid er "VVVVPPPP" elementer
    ''' fra ini-filen og bruges kun ved SpecifiedVidPid.
    ''' </summary>
    Friend Function HentPorte(PorteTilBrug As PorteTilBrugType, VidPid As List(Of String)) As List(Of String)
        Dim Porte As New List(Of String)
        Dim Tilladte() As String

        Select Case PorteTilBrug
            Case PorteTilBrugType.AllSerialports
                Porte.AddRange(SerialPort.GetPortNames())
                Return Porte
            Case PorteTilBrugType.AllUSBSerialPorts
                Tilladte = {""}
            Case PorteTilBrugType.USBFTDIPorts
                Tilladte = {"0403"}
            Case PorteTilBrugType.USBFTDIStdBrimeno
                Tilladte = {"04036001", "040391E0", "04D8F55F", "04D8EAC2"}
            Case PorteTilBrugType.USBBrimeno
                Tilladte = {"040391E0", "04D8F55F", "04D8EAC2"}
            Case PorteTilBrugType.SpecifiedVidPid
                Tilladte = VidPid.Select(Function(x) x.ToUpper).ToArray
            Case Else
                ' MelnovikIP: forbindelsen går over TCP, ingen serielle porte
                Return Porte
        End Select

        For Each Element In GetAllSerialPortsName()
            If Tilladte.Any(Function(x) Element.StartsWith(x)) Then Porte.Add(Element.Substring(8))
        Next
        Return Porte
    End Function

End Module
