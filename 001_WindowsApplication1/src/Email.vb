Imports System.Xml
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Net

''' <summary>
''' Collects a sender address and password, sends the message composed on MailPage through Gmail's
''' SMTP server, and can remember the login in an encrypted XML file. On load, ReadExistingLogin
''' fills the two text boxes from that file when it exists. Button1 validates the entries and calls
''' SendMailUsingGoogle, which builds the message from MailPage's subject, recipient, body and
''' attachment list. CreateNewLogin writes the file only after a successful send with CheckBox1
''' checked, using the _UserName and _EMailPassword fields that Button1 set. AES_Encrypt and
''' AES_Decrypt derive the same key, so values written by one read back through the other.
''' </summary>
Public Class EMail
    ''' <summary>
    ''' Copied from the text boxes on each Button1 click and read later by CreateNewLogin, so the
    ''' saved login is whatever was entered for the last send.
    ''' </summary>
    Public _UserName As String = ""
    Public _EMailPassword As String = ""
    Private credentials As Boolean = False
    ''' <summary>
    ''' Rebuilt from scratch in CreateNewLogin each time a credentials file is written.
    ''' </summary>
    Dim xml As XDocument = Nothing
    Dim keyword As String = ""
    Sub New()
        InitializeComponent()
    End Sub
    Public mail As New MailMessage()
    Private Sub EMail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReadExistingLogin()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        _UserName = TextBox1.Text
        _EMailPassword = TextBox2.Text

        ' Only a minimal check: any non-empty text with an @ passes, so "a@" is accepted while
        ' "alice" is rejected and both boxes are cleared.
        If _UserName = "" OrElse _UserName.Contains("@") = False Then
            MessageBox.Show("   Entered 'User name' is not valid. Please try again... ", "D-Mail Login...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox1.Text = "" : TextBox2.Text = "" : TextBox1.Focus()
            Exit Sub
        End If
        If _EMailPassword = "" Then
            MessageBox.Show("   Missing 'Password', please try again... ", "D-Mail Login...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox1.Text = "" : TextBox2.Text = "" : TextBox1.Focus()
            Exit Sub
        End If
        Call SendMailUsingGoogle() ' Sending e-mail using Gmail account...
    End Sub
    ''' <summary>
    ''' Cancel path: clears the entries and closes the form without sending.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = "" : TextBox2.Text = ""
        CheckBox1.CheckState = CheckState.Unchecked
        Me.Close()
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.CheckState = CheckState.Unchecked Then
            CheckBox1.ForeColor = Color.Gray
        Else
            CheckBox1.ForeColor = Color.Black
        End If
    End Sub
    Private Sub SendMailUsingGoogle()
        Me.Cursor = Cursors.WaitCursor
        mail = New MailMessage() ' each send carries MailPage's message once
        ' Any exception from these four assignments, such as a malformed recipient or sender
        ' address, lands in the same handler, restores the cursor and aborts before anything is
        ' sent.
        Try
            mail.Subject = MailPage.TextBox3.Text ' Subject...
            mail.To.Add(MailPage.TextBox1.Text)
            mail.From = New MailAddress(TextBox1.Text) ' UserName...
            mail.Body = MailPage.TextBox4.Text
        Catch
            MsgBox("The specified [ To: ] string is not in the form required for an e-mail address. Correct the error and try again...", MsgBoxStyle.Critical, "Send...")
            Me.Cursor = Cursors.Arrow : Exit Sub
        End Try
        ' Each entry in MailPage.fileatt is used as a file path, and the Attachment keeps that
        ' file open until mail is disposed in the Finally block below.
        If MailPage.fileatt.Count > 0 Then
            For i As Integer = 0 To MailPage.fileatt.Count - 1 ' To attach a file to an e-mail we need to use following class...
                Dim attachment As New System.Net.Mail.Attachment(MailPage.fileatt.Item(i))
                attachment.TransferEncoding = System.Net.Mime.TransferEncoding.Base64
                mail.Attachments.Add(attachment)
            Next
        End If
        Try
            ' Port 587 with EnableSsl upgrades the plain connection via STARTTLS; the string "587"
            ' assigned to Port is converted to Integer by Visual Basic's implicit conversion.
            Using SmtpServer As New SmtpClient("smtp.gmail.com")
                SmtpServer.EnableSsl = True
                SmtpServer.Credentials = New NetworkCredential(TextBox1.Text, TextBox2.Text) ' TextBox1 is 'Email' TextBox2 is 'password' ...
                SmtpServer.Port = "587"
                SmtpServer.Send(mail)
            End Using
        Catch ex As SmtpException
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("   Invalid Login credentials !  Please try again... ", "D-Mail Login...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox1.Text = "" : TextBox2.Text = "" : TextBox1.Focus()
            Exit Sub
        Finally
            mail.Dispose() ' lets go of the attached files
        End Try
        ' Reached only after Send returned without an exception, so a login that failed to send is
        ' not saved.
        If CheckBox1.CheckState = CheckState.Checked Then
            Call CreateNewLogin() ' Creating a login credentials file ...
        End If
        ' The form closes before the confirmation box is shown.
        Me.Close() : Me.Cursor = Cursors.Arrow
        MsgBox("Your mail has been send...", MsgBoxStyle.Information, "D-Mail Status...")
    End Sub
#Region "Create..."
    ''' <summary>
    ''' Writes the remembered login only once: an existing Credentials.xml is left untouched, so a
    ''' changed password is not stored until that file is deleted. Any failure is swallowed without
    ''' a message.
    ''' </summary>
    Private Sub CreateNewLogin()
        Try 'Creating a login credentials file in folder... 
            If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92)) Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92))
            End If
            Dim _LogsPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92)
            If System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92) & "Credentials.xml") Then
                Exit Sub
            End If
            ' Encrypting login credentials using Rijndael...
            Dim _EMail As String = AES_Encrypt(_UserName, "YOUR_ENCRYPTION_PASSPHRASE"), _Password As String = AES_Encrypt(_EMailPassword, "YOUR_ENCRYPTION_PASSPHRASE")
            ' Resulting file is
            ' <comments><control><name>…</name><credentials>…</credentials></control></comments>,
            ' each value being Base64 cipher text. ReadExistingLogin matches on the element names
            ' name and credentials.
            xml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            xml.Add(New XElement(XName.Get("comments", ""), ""))
            ' Adding data to the 'xml' file structure...  
            Dim items As XElement = xml.Elements(XName.Get("comments", "")).ElementAtOrDefault(0)
            Dim doc As XElement = New XElement(XName.Get("control", "")), _Element As XElement
            _Element = New XElement(XName.Get("name", "")) : _Element.Add(_EMail) : doc.Add(_Element)
            _Element = New XElement(XName.Get("credentials", "")) : _Element.Add(_Password) : doc.Add(_Element)
            items.Add(doc)
            ' Saving data in into file location...
            If System.IO.Directory.Exists(_LogsPath) Then
                xml.Save(_LogsPath & "Credentials.xml")
            Else ' Creating folder...
                If Not System.IO.Directory.Exists(_LogsPath) Then 'MyDocuments...
                    My.Computer.FileSystem.CreateDirectory(_LogsPath)
                    xml.Save(_LogsPath & "Credentials.xml")
                End If
            End If
        Catch         ' Couldn't create 
        End Try
    End Sub
#End Region
#Region "Read.."
    ''' <summary>
    ''' Runs on form load. A missing file leaves the boxes empty, while a read or parse error shows
    ''' a message and clears them.
    ''' </summary>
    Private Sub ReadExistingLogin()
        Try
            If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92)) Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92))
            End If
            Dim _LogsPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92)
            If System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92) & "Credentials.xml") Then
                Dim _name As String = "", _credentials As String = ""
                Dim _element As String = ""
                Using xmlReader As New XmlTextReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & Chr(92) & "Mazurka" & Chr(92) & "User" & Chr(92) & "Logs" & Chr(92) & "Credentials.xml")
                    ' Streams the nodes and remembers the latest element name, so each text node
                    ' is assigned according to the element that encloses it. If several name
                    ' elements exist, the last one wins.
                    Do While (xmlReader.Read())
                        Select Case xmlReader.NodeType
                            Case XmlNodeType.Element
                                _element = xmlReader.Name
                            Case XmlNodeType.Text
                                If _element = "name" Then
                                    _name = xmlReader.Value : End If
                                If _element = "credentials" Then
                                    _credentials = xmlReader.Value
                                End If
                            Case XmlNodeType.EndElement
                        End Select
                    Loop
                End Using
                ' If decryption fails, AES_Decrypt shows its own message and returns Nothing,
                ' which then lands in the text box.
                Dim _Email1 As String = AES_Decrypt(_name, "YOUR_ENCRYPTION_PASSPHRASE")
                Dim _empassgmail As String = AES_Decrypt(_credentials, "YOUR_ENCRYPTION_PASSPHRASE")
                TextBox1.Text = _Email1 : TextBox2.Text = _empassgmail
            Else
                Exit Sub
            End If
        Catch
            MsgBox("   An error occurred while accessing your crudentials file, please try again. ", MsgBoxStyle.Critical, "Credentials...")
            TextBox1.Text = "" : TextBox2.Text = ""
        End Try
    End Sub
#End Region
#Region "Encrypt/ Decrypt..."
    ''' <summary>
    ''' The 16-byte MD5 of pass is laid into a 32-byte key. The first copy fills indices 0–15 and
    ''' the second writes the same bytes to 15–30, so index 15 ends as the hash's first byte and
    ''' index 31 stays zero. In ECB mode with the default PKCS7 padding, equal inputs give equal
    ''' output. A 5-byte input such as "hello" pads to one 16-byte block, which Base64 turns into 24
    ''' characters.
    ''' </summary>
    Private Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
        Dim AES As New RijndaelManaged, md5 As New MD5CryptoServiceProvider
        Dim hash(31) As Byte, temp As Byte() = md5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
        Array.Copy(temp, 0, hash, 0, 16) : Array.Copy(temp, 0, hash, 15, 16)
        AES.Key = hash : AES.Mode = CipherMode.ECB
        Dim AESEncrypter As ICryptoTransform = AES.CreateEncryptor
        Dim Buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(input) ' the same bytes as ASCII for ASCII text
        Return Convert.ToBase64String(AESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function
    ''' <summary>
    ''' Mirrors AES_Encrypt's key derivation and mode, so it only reverses output produced with the
    ''' same pass. Bad Base64 or bad padding raises an exception that is caught here: the boxes and
    ''' checkbox are reset and the function returns Nothing.
    ''' </summary>
    Private Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        Try
            Dim AES As New RijndaelManaged, md5 As New MD5CryptoServiceProvider
            Dim hash(31) As Byte, temp As Byte() = md5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16) : Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash : AES.Mode = CipherMode.ECB
            Dim AESDecrypter As ICryptoTransform = AES.CreateDecryptor
            Dim Buffer As Byte() = Convert.FromBase64String(input)
            Return System.Text.Encoding.UTF8.GetString(AESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
        Catch
            MsgBox("   An error occurred while accessing your crudentials, please try again. ", MsgBoxStyle.Critical, "Decrypt Text...")
            TextBox1.Text = "" : TextBox2.Text = "" : CheckBox1.CheckState = CheckState.Unchecked
        End Try
    End Function
#End Region
End Class
