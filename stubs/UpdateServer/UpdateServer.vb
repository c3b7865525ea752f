' Stand-in for the maker's update server (not the real server): it serves the files under FOLDER
' on 127.0.0.1:PORT by their URL path, so the dealer help's list .../OpdNet/Forhandler/OpdOpl.txt
' is FOLDER/OpdNet/Forhandler/OpdOpl.txt. The program reaches it as its HTTP proxy
' (http_proxy=http://127.0.0.1:PORT/), so the address in its code stays. It answers GET requests,
' one connection at a time; a file that is not there gets 404. Each request and answer is printed.
' (A TcpListener: Mono's HttpListener refuses a proxy's request for another host unless it listens
' on all addresses.)
' Usage: mono UpdateServer.exe PORT FOLDER  (the sample folder is stubs/UpdateServer/www)

Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module Program
    Sub Main(Args() As String)
        Dim Server As New Opdateringsserver(Args(1))
        Server.Start(Integer.Parse(Args(0)))
        Console.WriteLine("Klar: http://127.0.0.1:" & Args(0) & "/ -> " & Path.GetFullPath(Args(1)))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module

Public Class Opdateringsserver
    Private ReadOnly Mappe As String
    Private Lytter As TcpListener

    Public Sub New(Mappe As String)
        Me.Mappe = Path.GetFullPath(Mappe)
    End Sub

    Public Sub Start(Port As Integer)
        Lytter = New TcpListener(IPAddress.Loopback, Port)
        Lytter.Start()
        Dim Traad As New Thread(AddressOf Lyt) With {.IsBackground = True}
        Traad.Start()
    End Sub

    Private Sub Lyt()
        Do
            Try
                Using Klient As TcpClient = Lytter.AcceptTcpClient(), Strøm As NetworkStream = Klient.GetStream()
                    Svar(Strøm)
                End Using
            Catch ex As IOException
            End Try
        Loop
    End Sub

    ' Anmodningen "GET <url> HTTP/1.1" og dens hoveder; svaret er filen under Mappe for url'ens sti.
    Private Sub Svar(Strøm As NetworkStream)
        Dim Læser As New StreamReader(Strøm, Encoding.ASCII)
        Dim Anmodning As String = Læser.ReadLine()
        If Anmodning Is Nothing Then Exit Sub
        Do While Læser.ReadLine() <> ""
        Loop
        Dim Dele() As String = Anmodning.Split(" "c)
        Dim Sti As String = Uri.UnescapeDataString(New Uri(New Uri("http://127.0.0.1/"), Dele(1)).AbsolutePath)
        Dim Fil As String = Path.GetFullPath(Path.Combine(Mappe, Sti.TrimStart("/"c)))
        Dim Status As String = "200 OK"
        Dim Indhold() As Byte = {}
        If Dele(0) <> "GET" Then
            Status = "405 Method Not Allowed"
        ElseIf Not Fil.StartsWith(Mappe & Path.DirectorySeparatorChar) OrElse Not File.Exists(Fil) Then
            Status = "404 Not Found"
        Else
            Indhold = File.ReadAllBytes(Fil)
        End If
        Dim Hoved() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & Status & vbCrLf & "Content-Length: " & Indhold.Length &
                                                        vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        Strøm.Write(Hoved, 0, Hoved.Length)
        Strøm.Write(Indhold, 0, Indhold.Length)
        Console.WriteLine(Anmodning & " -> " & Status)
    End Sub
End Class
