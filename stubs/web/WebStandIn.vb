' Stand-in for the maker's web server (www.dienstplan-service.example and friends), which cannot
' be had here. A tiny HTTP server on 127.0.0.1: it answers GET requests, also proxy requests with
' an absolute URL ("GET http://host/path"), with the file of that path from a folder, 404 otherwise.
' The program reaches it with http_proxy=http://127.0.0.1:PORT and no change of its URLs.
' Start: mono WebStandIn.exe PORT FOLDER
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module WebStandIn

    Public Sub Main(ByVal args() As String)
        Dim listener = Starten(CInt(args(0)), args(1))
        Console.WriteLine("WebStandIn: 127.0.0.1:" & args(0) & " -> " & Path.GetFullPath(args(1)))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Listens on 127.0.0.1:port and serves the files below folder on a background thread.</summary>
    Public Function Starten(ByVal port As Integer, ByVal ordner As String) As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Do
                                                  Dim client = listener.AcceptTcpClient()
                                                  Threading.ThreadPool.QueueUserWorkItem(Sub() Beantworten(client, ordner))
                                              Loop
                                          Catch ex As SocketException
                                              ' listener stopped
                                          End Try
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Return listener
    End Function

    Private Sub Beantworten(ByVal client As TcpClient, ByVal ordner As String)
        Using client
            Dim stream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim anfrage = reader.ReadLine()
            Do
                Dim zeile = reader.ReadLine()
                If String.IsNullOrEmpty(zeile) Then Exit Do
            Loop
            If anfrage Is Nothing Then Return
            Dim teile = anfrage.Split(" "c)
            Dim ziel = If(teile.Length > 1, teile(1), "/")
            ' An absolute URL (proxy request) keeps only its path.
            If ziel.StartsWith("http://") Then ziel = New Uri(ziel).AbsolutePath
            Dim datei = Path.Combine(Path.GetFullPath(ordner), Uri.UnescapeDataString(ziel.Split("?"c)(0)).TrimStart("/"c))
            Dim inhalt As Byte()
            Dim status As String
            If teile(0) = "GET" AndAlso File.Exists(datei) Then
                inhalt = File.ReadAllBytes(datei)
                status = "200 OK"
            Else
                inhalt = Encoding.ASCII.GetBytes("not found")
                status = "404 Not Found"
            End If
            Dim kopf = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Length: " & inhalt.Length & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(kopf, 0, kopf.Length)
            stream.Write(inhalt, 0, inhalt.Length)
        End Using
    End Sub
End Module
