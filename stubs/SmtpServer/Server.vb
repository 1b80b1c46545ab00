' AcceptClients takes connections on a background thread and gives each one its own background
' thread running Serve, whose locals hold that session's TLS flag, signed-in user, sender and
' recipients; after STARTTLS the reader and writer are rebuilt over the SslStream. DATA reads up
' to the lone dot and passes the text to Save, which names each message folder by time and a
' shared counter raised with Interlocked, then hands the text to Mime.Extract.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.Security
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading

''' <summary>
''' The stand-in for smtp.gmail.com: an SMTP server on the loopback address that speaks EHLO, STARTTLS (with its own
''' certificate), AUTH LOGIN and PLAIN (any user name and password are accepted), MAIL, RCPT, DATA and QUIT, as Gmail
''' does: STARTTLS before AUTH, AUTH before MAIL. Each message it receives goes to a folder of its own under Folder:
''' envelope.txt (the signed-in user, MAIL FROM, RCPT TO), message.eml (as received) and the decoded MIME parts
''' (attachments under their file names, text parts as body.txt, body2.html, ...).
''' </summary>
Public Class Server
    Public ReadOnly Folder As String
    Private ReadOnly certificate As X509Certificate2
    Private ReadOnly listener As TcpListener
    Private Shared count As Integer = 0
    Friend Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

    Public Sub New(certificate As X509Certificate2, folder As String, Optional port As Integer = 587)
        Me.certificate = certificate : Me.Folder = folder
        listener = New TcpListener(IPAddress.Loopback, port)
    End Sub

    Public Sub Start()
        Directory.CreateDirectory(Folder)
        listener.Start()
        Dim t As New Thread(AddressOf AcceptClients) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    Private Sub AcceptClients()
        Try
            Do
                Dim client = listener.AcceptTcpClient()
                Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                t.Start()
            Loop
        Catch ex As SocketException ' stopped
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Shared Function Reader(s As Stream) As StreamReader
        Return New StreamReader(s, Latin1, False)
    End Function

    Private Shared Function Writer(s As Stream) As StreamWriter
        Return New StreamWriter(s, Latin1) With {.AutoFlush = True, .NewLine = vbCrLf}
    End Function

    Private Sub Serve(client As TcpClient)
        Using client
            Dim stream As Stream = client.GetStream()
            Dim r = Reader(stream), w = Writer(stream)
            Dim tls = False, user As String = Nothing, from As String = Nothing, rcpt As New List(Of String)
            Try
                w.WriteLine("220 smtp.gmail.com ESMTP stand-in ready")
                Do
                    Dim line = r.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim verb = line.Split(" "c)(0).ToUpperInvariant()
                    Dim arg = line.Substring(verb.Length).Trim()
                    Select Case verb
                        Case "EHLO"
                            w.WriteLine("250-smtp.gmail.com at your service")
                            w.WriteLine(If(tls, "250-AUTH LOGIN PLAIN", "250-STARTTLS"))
                            w.WriteLine("250 8BITMIME")
                        Case "HELO"
                            w.WriteLine("250 smtp.gmail.com at your service")
                        Case "STARTTLS"
                            w.WriteLine("220 2.0.0 Ready to start TLS")
                            Dim ssl As New SslStream(stream)
                            ssl.AuthenticateAsServer(certificate, False, SslProtocols.Tls12 Or SslProtocols.Tls11 Or SslProtocols.Tls, False)
                            stream = ssl : r = Reader(ssl) : w = Writer(ssl) : tls = True
                        Case "AUTH"
                            If Not tls Then
                                w.WriteLine("530 5.7.0 Must issue a STARTTLS command first")
                            Else
                                user = Authenticate(arg, r, w)
                            End If
                        Case "MAIL"
                            If user Is Nothing Then
                                w.WriteLine("530 5.7.0 Authentication Required")
                            Else
                                from = Address(arg) : rcpt.Clear() : w.WriteLine("250 2.1.0 OK")
                            End If
                        Case "RCPT"
                            If from Is Nothing Then
                                w.WriteLine("503 5.5.1 MAIL first")
                            Else
                                rcpt.Add(Address(arg)) : w.WriteLine("250 2.1.5 OK")
                            End If
                        Case "DATA"
                            If rcpt.Count = 0 Then
                                w.WriteLine("503 5.5.1 RCPT first")
                            Else
                                w.WriteLine("354 Go ahead")
                                Save(user, from, rcpt, ReadData(r))
                                from = Nothing : rcpt.Clear()
                                w.WriteLine("250 2.0.0 OK")
                            End If
                        Case "RSET"
                            from = Nothing : rcpt.Clear() : w.WriteLine("250 2.0.0 OK")
                        Case "NOOP"
                            w.WriteLine("250 2.0.0 OK")
                        Case "QUIT"
                            w.WriteLine("221 2.0.0 closing connection") : Exit Do
                        Case Else
                            w.WriteLine("502 5.5.1 Unrecognized command")
                    End Select
                Loop
            Catch ex As IOException ' the client went away
            Catch ex As AuthenticationException ' the client refused the certificate
            End Try
        End Using
    End Sub

    ''' <summary>AUTH LOGIN or PLAIN, with the first response on the command line or not. Returns the user name, or Nothing.</summary>
    Private Shared Function Authenticate(arg As String, r As StreamReader, w As StreamWriter) As String
        Dim parts = arg.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim mechanism = If(parts.Length > 0, parts(0).ToUpperInvariant(), "")
        Dim user As String
        Try
            Select Case mechanism
                Case "LOGIN"
                    If parts.Length > 1 Then
                        user = parts(1)
                    Else
                        w.WriteLine("334 VXNlcm5hbWU6") : user = r.ReadLine()
                    End If
                    w.WriteLine("334 UGFzc3dvcmQ6") : r.ReadLine()
                    user = Latin1.GetString(Convert.FromBase64String(user))
                Case "PLAIN"
                    Dim token = If(parts.Length > 1, parts(1), Nothing)
                    If token Is Nothing Then w.WriteLine("334 ") : token = r.ReadLine()
                    user = Latin1.GetString(Convert.FromBase64String(token)).Split(ChrW(0))(1)
                Case Else
                    w.WriteLine("504 5.7.4 Unrecognized authentication type") : Return Nothing
            End Select
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is IndexOutOfRangeException
            w.WriteLine("501 5.5.2 Cannot Decode response") : Return Nothing
        End Try
        w.WriteLine("235 2.7.0 Accepted")
        Return user
    End Function

    ''' <summary>The address in "FROM:&lt;a@b&gt; SIZE=..." or "TO:&lt;a@b&gt;".</summary>
    Private Shared Function Address(arg As String) As String
        Dim a = arg.Substring(arg.IndexOf(":"c) + 1).Trim()
        If a.StartsWith("<") AndAlso a.Contains(">") Then a = a.Substring(1, a.IndexOf(">"c) - 1)
        Return a
    End Function

    ''' <summary>The lines up to the lone ".", dot-stuffing undone.</summary>
    Private Shared Function ReadData(r As StreamReader) As String
        Dim data As New StringBuilder()
        Do
            Dim line = r.ReadLine()
            If line Is Nothing OrElse line = "." Then Exit Do
            If line.StartsWith(".") Then line = line.Substring(1)
            data.Append(line).Append(vbCrLf)
        Loop
        Return data.ToString()
    End Function

    Private Sub Save(user As String, from As String, rcpt As List(Of String), data As String)
        Dim dir = Path.Combine(Folder, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Interlocked.Increment(count))
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "envelope.txt"), "Auth: " & user & vbCrLf & "From: " & from & vbCrLf & "To: " & String.Join(", ", rcpt) & vbCrLf)
        File.WriteAllBytes(Path.Combine(dir, "message.eml"), Latin1.GetBytes(data))
        Mime.Extract(data, dir)
        Console.WriteLine("received a message from " & from & " to " & String.Join(", ", rcpt) & ": " & dir)
    End Sub

End Class
