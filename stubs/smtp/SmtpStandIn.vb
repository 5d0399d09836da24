' Stand-in for the user's mail server (SMTP with STARTTLS), which cannot be had here. It listens on
' 127.0.0.1 at the given port, speaks EHLO, STARTTLS (with the certificate of a PFX file), AUTH (any
' login is accepted), MAIL, RCPT, DATA and QUIT, and writes each message it receives, unchanged, as
' an .eml file into the given folder. It sends nothing on.
' Start: mono SmtpStandIn.exe PORT FOLDER CERT.pfx
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

Public Module SmtpStandIn

    Public Sub Main(ByVal args() As String)
        Starten(CInt(args(0)), args(1), New X509Certificate2(args(2), ""))
        Console.WriteLine("SmtpStandIn: 127.0.0.1:" & args(0) & " -> " & Path.GetFullPath(args(1)))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Listens on 127.0.0.1:port and takes mails on a background thread.</summary>
    Public Function Starten(ByVal port As Integer, ByVal ordner As String, ByVal zertifikat As X509Certificate2) As TcpListener
        Directory.CreateDirectory(ordner)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Do
                                                  Dim client = listener.AcceptTcpClient()
                                                  Threading.ThreadPool.QueueUserWorkItem(Sub() Sitzung(client, ordner, zertifikat))
                                              Loop
                                          Catch ex As SocketException
                                              ' listener stopped
                                          End Try
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Return listener
    End Function

    Private Sub Sitzung(ByVal client As TcpClient, ByVal ordner As String, ByVal zertifikat As X509Certificate2)
        Using client
            Dim stream As Stream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.UTF8)
            Dim writer As New StreamWriter(stream, New UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True}
            Dim tls As Boolean = False
            writer.WriteLine("220 localhost SMTP stand-in")
            Do
                Dim zeile = reader.ReadLine()
                If zeile Is Nothing Then Exit Do
                Dim befehl = zeile.Split(" "c)(0).ToUpperInvariant()
                Select Case befehl
                    Case "EHLO", "HELO"
                        writer.WriteLine("250-localhost")
                        If Not tls Then writer.WriteLine("250-STARTTLS")
                        writer.WriteLine("250-AUTH LOGIN PLAIN")
                        writer.WriteLine("250 8BITMIME")
                    Case "STARTTLS"
                        writer.WriteLine("220 Ready to start TLS")
                        Dim ssl As New SslStream(client.GetStream(), False)
                        ssl.AuthenticateAsServer(zertifikat)
                        stream = ssl
                        reader = New StreamReader(stream, Encoding.UTF8)
                        writer = New StreamWriter(stream, New UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True}
                        tls = True
                    Case "AUTH"
                        Dim teile = zeile.Split(" "c)
                        If teile(1).ToUpperInvariant() = "LOGIN" Then
                            ' User name and password follow; any pair is accepted.
                            If teile.Length < 3 Then
                                writer.WriteLine("334 VXNlcm5hbWU6")
                                reader.ReadLine()
                            End If
                            writer.WriteLine("334 UGFzc3dvcmQ6")
                            reader.ReadLine()
                        ElseIf teile.Length < 3 Then
                            writer.WriteLine("334 ")
                            reader.ReadLine()
                        End If
                        writer.WriteLine("235 Authentication successful")
                    ' MAIL and RCPT get 250 with no check of the address or the order of commands,
                    ' and RSET resets nothing. A real server refuses RCPT before MAIL and refuses
                    ' DATA before any recipient.
                    Case "MAIL", "RCPT", "RSET", "NOOP"
                        writer.WriteLine("250 OK")
                    Case "DATA"
                        writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim mail As New StringBuilder()
                        Do
                            Dim datenzeile = reader.ReadLine()
                            ' If the connection drops before the lone dot, the lines read so far
                            ' are still saved as a mail. A real server discards a message whose
                            ' end-of-data mark never came.
                            If datenzeile Is Nothing OrElse datenzeile = "." Then Exit Do
                            ' Undo the dot-stuffing of the transfer.
                            If datenzeile.StartsWith("..") Then datenzeile = datenzeile.Substring(1)
                            mail.Append(datenzeile).Append(vbCrLf)
                        Loop
                        File.WriteAllText(Path.Combine(ordner, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".eml"), mail.ToString(), New UTF8Encoding(False))
                        writer.WriteLine("250 OK: queued")
                    Case "QUIT"
                        writer.WriteLine("221 Bye")
                        Exit Do
                    Case Else
                        writer.WriteLine("502 Command not implemented")
                End Select
            Loop
        End Using
    End Sub
End Module
