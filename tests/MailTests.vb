Imports System.Security.Cryptography.X509Certificates
Imports WindowsApplication1.My

''' <summary>
''' Sends mail from MailPage to a local SMTP server started from SmtpServer.Server, which stores
''' each received message in its own subfolder of a temporary folder (envelope.txt, message.eml,
''' body.txt and the attached files). A test composes on MailPage and adds files through the
''' Attach... dialog. SendAs then opens EMail and posts its Login click. Messages raised during the
''' send are read from UI's queue, and the handle returned by SendAs tells when the click has fully
''' returned. Each test stops the server, closes both forms and deletes its files in Finally, so the
''' next test in the UI collection starts with no forms or credentials left over.
''' </summary>
<Collection("UI")>
Public Class MailTests

    ''' <summary>The stand-in's certificate, made by stubs/SmtpServer/setup.sh (tests/run.sh runs it).</summary>
    Private Shared ReadOnly CertFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "SmtpServer", "obj", "cert", "smtp.gmail.com.pfx")

    ''' <summary>Opens MailPage from Form1's toolbar and writes the message.</summary>
    Private Shared Sub Compose(toAddress As String)
        ' A single UI-thread step shows Form1, opens MailPage, and fills in the recipient, subject
        ' and body.
        UI.Run(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.MailToolStripButton.PerformClick()
                   Forms.MailPage.TextBox1.Text = toAddress
                   Forms.MailPage.TextBox3.Text = "Lesson plan"
                   Forms.MailPage.TextBox4.Text = "See the plan for Monday."
               End Sub)
    End Sub

    ''' <summary>Picks a file in the Attach... dialog (Mono's file dialog: the file name box and Open).</summary>
    Private Shared Sub Attach(file As String)
        ' Posted because the button opens a modal file dialog; the wait finds that dialog by its
        ' title among the open forms.
        UI.Post(Sub() Forms.MailPage.Button1.PerformClick())
        UI.WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text = "Attach..."))
        ' PressOpen enters the path in the given dialog and confirms it; MailPage lists only the
        ' file name, which is what the last wait looks for.
        UI.PressOpen(UI.Run(Function() Forms.MailPage.OpenFileDialog1), file)
        UI.WaitFor(Function() Forms.MailPage.ListBox1.Items.Contains(Path.GetFileName(file)))
    End Sub

    ''' <summary>
    ''' Presses Send on MailPage, signs in on EMail and presses Login, whose message box the UI timer closes; the returned
    ''' handle is set when the Login click has ended (after its box), so the next step does not run inside the box's loop.
    ''' </summary>
    Private Shared Function SendAs(user As String, password As String, Optional remember As Boolean = False) As Threading.WaitHandle
        UI.Run(Sub() Forms.MailPage.Button2.PerformClick())
        UI.WaitFor(Function() Forms.EMail.Visible)
        UI.Run(Sub()
                   Forms.EMail.TextBox1.Text = user
                   Forms.EMail.TextBox2.Text = password
                   Forms.EMail.CheckBox1.Checked = remember
               End Sub)
        ' Set in Finally, so a Login click that throws still releases the waiter instead of
        ' leaving WaitOne to run out its timeout.
        Dim done As New Threading.ManualResetEvent(False)
        ' Posted, not run, because the click shows a message box whose own loop blocks until the
        ' UI timer closes it.
        UI.Post(Sub()
                    Try
                        Forms.EMail.Button1.PerformClick()
                    Finally
                        done.Set()
                    End Try
                End Sub)
        Return done
    End Function

    Private Shared Sub CloseAll()
        UI.Run(Sub()
                   ' Each form is closed only if it is open, so a form that is not showing is not
                   ' created just to be closed.
                   If Application.OpenForms.OfType(Of WindowsApplication1.EMail).Any() Then Forms.EMail.Close()
                   If Application.OpenForms.OfType(Of WindowsApplication1.MailPage).Any() Then Forms.MailPage.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SendWithAttachmentAndRememberTheLogin()
        ' A new folder for every run, so the one subfolder found after sending belongs to this
        ' message.
        Dim folder = Path.Combine(Path.GetTempPath(), "mail-" & Guid.NewGuid().ToString("N"))
        Dim plan = Path.Combine(UI.MyDocs(), "plan.txt")
        Dim sheet = Path.Combine(UI.MyDocs(), "sheet.pdf")
        Dim credentials = Path.Combine(UI.MyDocs(), "Mazurka", "User", "Logs", "Credentials.xml")
        File.WriteAllText(plan, "Scales: C major, A minor" & vbLf & "Arpeggios" & vbLf)
        ' 1024 bytes counting 0 to 255 four times cover every byte value, so the byte-for-byte
        ' check below shows the attachment was not changed in transit.
        File.WriteAllBytes(sheet, Enumerable.Range(0, 1024).Select(Function(i) CByte(i Mod 256)).ToArray())
        Dim server As New SmtpServer.Server(New X509Certificate2(CertFile, ""), folder)
        server.Start()
        Try
            UI.Messages.Clear()
            Compose("student@example.com")
            Attach(plan)
            Attach(sheet)
            Dim login = SendAs("teacher@gmail.com", "secret123", remember:=True)
            ' The longer wait of 30 allows for the SMTP exchange with the local server.
            Assert.Equal("Your mail has been send...", UI.NextMessage(30))
            Assert.True(login.WaitOne(10000))
            ' Single also proves that exactly one message arrived.
            Dim received = Directory.GetDirectories(folder).Single()
            Assert.Contains("Auth: teacher@gmail.com", File.ReadAllText(Path.Combine(received, "envelope.txt")))
            Assert.Contains("To: student@example.com", File.ReadAllText(Path.Combine(received, "envelope.txt")))
            Assert.Contains("Subject: Lesson plan", File.ReadAllText(Path.Combine(received, "message.eml")))
            Assert.Equal("See the plan for Monday.", File.ReadAllText(Path.Combine(received, "body.txt")).TrimEnd())
            Assert.Equal(File.ReadAllBytes(plan), File.ReadAllBytes(Path.Combine(received, "plan.txt")))
            Assert.Equal(File.ReadAllBytes(sheet), File.ReadAllBytes(Path.Combine(received, "sheet.pdf")))

            ' the next sign-in is filled in from Logs\Credentials.xml
            Assert.True(File.Exists(credentials))
            ' Ticking remember on the earlier Login wrote Credentials.xml, so pressing Send again
            ' opens EMail with both boxes already filled in.
            UI.Run(Sub() Forms.MailPage.Button2.PerformClick())
            Assert.Equal("teacher@gmail.com", UI.Run(Function() Forms.EMail.TextBox1.Text))
            Assert.Equal("secret123", UI.Run(Function() Forms.EMail.TextBox2.Text))
        Finally
            server.Stop()
            CloseAll()
            File.Delete(credentials) : File.Delete(plan) : File.Delete(sheet)
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub InvalidToAddressIsRefused()
        UI.Messages.Clear()
        Compose("student.example.com")
        Dim login = SendAs("teacher@gmail.com", "secret123")
        Assert.Contains("[ To: ] string is not in the form required", UI.NextMessage())
        Assert.True(login.WaitOne(10000))
        CloseAll()
    End Sub

    <Fact>
    Public Sub SignInFailsWhenTheServerIsNotReached()
        Dim folder = Path.Combine(Path.GetTempPath(), "mail-" & Guid.NewGuid().ToString("N"))
        Dim plan = Path.Combine(UI.MyDocs(), "plan.txt")
        File.WriteAllText(plan, "Scales: C major, A minor")
        ' Created but not started, so the first Login cannot connect.
        Dim server As New SmtpServer.Server(New X509Certificate2(CertFile, ""), folder)
        Try
            UI.Messages.Clear()
            Compose("student@example.com")
            Attach(plan)
            Dim login = SendAs("teacher@gmail.com", "secret123", remember:=True)
            Assert.Contains("Invalid Login credentials", UI.NextMessage(30))
            Assert.True(login.WaitOne(10000))
            ' A failed Login saves no credentials, even with remember ticked.
            Assert.False(File.Exists(Path.Combine(UI.MyDocs(), "Mazurka", "User", "Logs", "Credentials.xml")))

            ' Login again in the same window once the server is reached: one recipient, one copy of the attachment
            server.Start()
            ' Runs again on the same EMail window, now with the server running.
            login = SendAs("teacher@gmail.com", "secret123")
            Assert.Equal("Your mail has been send...", UI.NextMessage(30))
            Assert.True(login.WaitOne(10000))
            Dim received = Directory.GetDirectories(folder).Single()
            ' The line ending after the address and the single filename match show the retry added
            ' neither the recipient nor the attachment a second time.
            Assert.Contains("To: student@example.com" & vbCrLf, File.ReadAllText(Path.Combine(received, "envelope.txt")))
            Assert.Single(Text.RegularExpressions.Regex.Matches(File.ReadAllText(Path.Combine(received, "message.eml")), "filename=""?plan\.txt"))
        Finally
            server.Stop()
            CloseAll()
            File.Delete(plan)
            ' Checked first, so cleanup does not throw when no folder was created.
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

End Class
