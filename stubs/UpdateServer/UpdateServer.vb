' Stand-in for the program's update server (the HTTP host named in VerwalteUpdate), which cannot be had.
' It serves the files of one folder by their name (the version file, its MD5 file Update_md5_hash.dat and
' the build file) on 127.0.0.1. It also answers requests in proxy form, so the program is pointed at it with
' http_proxy=http://127.0.0.1:<port> and it answers for every host the update code asks (www.w3.org
' included; the path "/" lists the folder). Start: mono UpdateServer.exe <folder> [port, default 8080].
' The folder updates/ beside this file holds a sample: version 1.01.00, a placeholder build and its MD5.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class UpdateServer
    Private ReadOnly _Ordner As String
    Private ReadOnly _Listener As TcpListener

    Public Sub New(ByVal Ordner As String, ByVal Port As Integer)
        _Ordner = Ordner
        _Listener = New TcpListener(IPAddress.Loopback, Port)
        _Listener.Start()
        Dim Bediener As New Thread(AddressOf Bedienen)
        Bediener.IsBackground = True
        Bediener.Start()
    End Sub

    Public ReadOnly Property Port() As Integer
        Get
            Return CType(_Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Beenden()
        _Listener.Stop()
    End Sub

    Private Sub Bedienen()
        Do
            Dim Client As TcpClient
            Try
                Client = _Listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Sub ' Beenden
            End Try
            Using Client
                Dim Strom As NetworkStream = Client.GetStream()
                Dim Leser As New StreamReader(Strom, Encoding.ASCII)
                ' e.g. "GET http://updates.example/downloads/updateMELLENIA.dat HTTP/1.1", then the headers
                Dim Anfrage As String = Leser.ReadLine()
                Do While Leser.ReadLine() <> ""
                Loop
                If Anfrage IsNot Nothing Then Antworten(Strom, Anfrage)
            End Using
        Loop
    End Sub

    Private Sub Antworten(ByVal Strom As Stream, ByVal Anfrage As String)
        Dim Ziel As String = Anfrage.Split(" "c)(1).Split("?"c)(0)
        Dim Name As String = Ziel.Substring(Ziel.LastIndexOf("/"c) + 1)
        Dim Status As String = "200 OK"
        Dim Inhalt As Byte()

        If Name = "" Then
            Inhalt = Encoding.UTF8.GetBytes(String.Join(vbCrLf, Directory.GetFiles(_Ordner).Select(Function(f) Path.GetFileName(f))))
        ElseIf File.Exists(Path.Combine(_Ordner, Name)) Then
            Inhalt = File.ReadAllBytes(Path.Combine(_Ordner, Name))
        Else
            Status = "404 Not Found"
            Inhalt = Encoding.UTF8.GetBytes(Name & " not found")
        End If

        ' A client that asks through a proxy reads Proxy-Connection: without it, it keeps the closed connection.
        Dim Kopf As String = "HTTP/1.1 " & Status & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf &
            "Content-Length: " & Inhalt.Length & vbCrLf & "Connection: close" & vbCrLf & "Proxy-Connection: close" & vbCrLf & vbCrLf
        Strom.Write(Encoding.ASCII.GetBytes(Kopf), 0, Kopf.Length)
        Strom.Write(Inhalt, 0, Inhalt.Length)
    End Sub

    Public Shared Sub Main(ByVal Args() As String)
        Dim Server As New UpdateServer(Args(0), If(Args.Length > 1, CInt(Args(1)), 8080))
        Console.WriteLine("Update server stand-in: http_proxy=http://127.0.0.1:" & Server.Port & " serves " & Args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Class
