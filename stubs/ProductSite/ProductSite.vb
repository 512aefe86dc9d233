' Stand-in for the product site (product-site.example), which cannot be reached here.
' A small web server on 127.0.0.1 that serves the files of a folder by the request's path:
' 200 with the file, 404 for anything else. Monitey reaches it as its web proxy
' (http_proxy), so the request line holds the whole address; only its path is used.
' Start: mono ProductSite.exe FOLDER [PORT]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class ProductSite

    Private ReadOnly Listener As TcpListener
    Private ReadOnly Folder As String

    Public Sub New(ByVal Folder As String, Optional ByVal Port As Integer = 0)
        Me.Folder = Folder
        Listener = New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Dim ServeThread As New Threading.Thread(AddressOf Serve)
        ServeThread.IsBackground = True
        ServeThread.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        Do
            Using Client As TcpClient = Listener.AcceptTcpClient(), Stream As NetworkStream = Client.GetStream()
                Dim Reader As New StreamReader(Stream, Encoding.ASCII)
                Dim Target As String = Reader.ReadLine().Split(" "c)(1)
                Do While Reader.ReadLine() <> String.Empty ' Skip the headers
                Loop
                Dim FilePath As String = Path.Combine(Folder, Uri.UnescapeDataString(New Uri(New Uri("http://localhost/"), Target).AbsolutePath).TrimStart("/"c))
                Dim Body As Byte() = Encoding.ASCII.GetBytes("Not Found")
                Dim Status As String = "404 Not Found"
                If File.Exists(FilePath) Then
                    Body = File.ReadAllBytes(FilePath)
                    Status = "200 OK"
                End If
                Dim Head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & Status & vbCrLf & "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                Stream.Write(Head, 0, Head.Length)
                Stream.Write(Body, 0, Body.Length)
            End Using
        Loop
    End Sub

    Shared Sub Main(ByVal Args As String())
        Dim Site As New ProductSite(Args(0), If(Args.Length > 1, CInt(Args(1)), 8080))
        Console.WriteLine("Serving " & Args(0) & " on http://127.0.0.1:" & Site.Port & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Class
