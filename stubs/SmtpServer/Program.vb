Imports System.Security.Cryptography.X509Certificates

Module Program

    ''' <summary>
    ''' mono SmtpServer.exe [--out FOLDER] [--cert FILE.pfx] [--port N]
    ''' Runs the stand-in until it is stopped; the defaults are the folder "mail", the certificate that setup.sh makes
    ''' (obj/cert/smtp.gmail.com.pfx in this project's folder, made by setup.sh) and port 587.
    ''' </summary>
    Sub Main(args As String())
        Dim folder = "mail", port = 587
        Dim cert = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "obj", "cert", "smtp.gmail.com.pfx"))
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--out" : folder = args(i + 1)
                Case "--cert" : cert = args(i + 1)
                Case "--port" : port = CInt(args(i + 1))
            End Select
        Next
        Dim server As New Server(New X509Certificate2(cert, ""), Path.GetFullPath(folder), port)
        server.Start()
        Console.WriteLine("SMTP stand-in for smtp.gmail.com on port " & port & ", writing to " & server.Folder)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
