Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml


Public Class LoginForm1

    ''' <summary>
    ''' Holds the account document built by CreateNewLogin; no other method here reads it.
    ''' </summary>
    Dim xml As XDocument = Nothing
    ''' <summary>
    ''' Stays empty until CreateNewLogin or ReadExistingLogin succeeds, then holds the entered
    ''' password; OK_Click checks it to decide whether to close the form.
    ''' </summary>
    Public keyword As String = ""
    Public _User As String = ""
    ''' <summary>
    ''' In create mode, an empty value means the first password entry is still pending, and a
    ''' non-empty one means the next click is the confirmation.
    ''' </summary>
    Public _Password As String = ""
    Public _PasswordConf As String = ""

    ''' <summary>
    ''' Works as a small state machine over repeated clicks. With CheckBox1 checked, the first click
    ''' stores the password and asks for it again, and the second compares the two entries and
    ''' creates the account. Unchecked, one click signs in. Every rejected input clears the boxes
    ''' and exits.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        ' The name is read again on every click, so it must still be in UsernameTextBox on the
        ' confirmation click; the first create-mode click clears only the password box.
        _User = UsernameTextBox.Text
        If _User.Length < 8 Then
            MessageBox.Show("   Entered User name is less the 8 characters long. Please try again... ", "Sing In...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            UsernameTextBox.Text = ""
            PasswordTextBox.Text = ""
            UsernameTextBox.Focus()
            Exit Sub
        End If

        ' On the first create-mode click the length is checked, then _Password is kept and the sub
        ' exits, so the next click lands in the branch below.
        If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked And _Password = "" Then
            _Password = PasswordTextBox.Text

            If _Password.Length < 8 Then
                MessageBox.Show("   Entered Password is less the 8 characters long. Please try again... ", "Sing In...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                UsernameTextBox.Text = ""
                PasswordTextBox.Text = ""
                UsernameTextBox.Focus()
                _Password = ""
                Exit Sub
            End If

            PasswordLabel.Text = "...conform your password."
            PasswordTextBox.Text = ""
            PasswordTextBox.Focus()
            Exit Sub
        End If

        If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked And _Password <> "" Then
            _PasswordConf = PasswordTextBox.Text
            ' A short or a differing second entry resets both stored values, so the next click
            ' starts the two-step entry over.
            If _PasswordConf.Length < 8 Or _Password <> _PasswordConf Then
                MessageBox.Show("   Rentered Password is invalid. Please try again... ", "Sing In...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                UsernameTextBox.Text = ""
                PasswordTextBox.Text = ""
                _PasswordConf = ""
                _Password = ""
                UsernameTextBox.Focus()
                PasswordLabel.Text = "&Password"
                Exit Sub
            Else
                ' On a match the boxes are cleared, but _User and _Password keep their values and
                ' control falls through to account creation below.
                PasswordLabel.Text = "&Password"
                PasswordTextBox.Text = ""
                UsernameTextBox.Text = ""
                _PasswordConf = ""
            End If
        End If

        If CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Sign-in mode reassigns _Password from the box on each click, so a value left from an
            ' earlier attempt is overwritten.
            _Password = PasswordTextBox.Text
            If _Password.Length < 8 Then
                MessageBox.Show("   Invalid Sing In...  Please try again. ", "Sing In...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                UsernameTextBox.Text = ""
                PasswordTextBox.Text = ""
                _Password = ""
                _PasswordConf = ""
                UsernameTextBox.Focus()
                Exit Sub
            End If

        End If


        ' Both helpers report success only through keyword and show their own message on failure,
        ' so this step just refocuses and waits.
        If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked Then
            CreateNewLogin()
            UsernameTextBox.Text = ""
            PasswordTextBox.Text = ""
            If keyword = "" Then
                UsernameTextBox.Focus()
                Exit Sub
            Else
                ' Unchecking here fires CheckBox1_CheckedChanged, which turns the box grey.
                CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        Else
            ReadExistingLogin()
            UsernameTextBox.Text = ""
            PasswordTextBox.Text = ""
            If keyword = "" Then
                UsernameTextBox.Focus()
                Exit Sub
            Else
                CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End If

        ' This line is reached only once keyword holds the password.
        Form1.PrivateToolStripButton.Visible = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' keyword and _Password are left as they are.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        UsernameTextBox.Text = ""
        PasswordTextBox.Text = ""
        CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.Close()
    End Sub

    ''' <summary>
    ''' The account file's name in the Logs folder: the user name encrypted with itself, a "/" of the
    ''' Base64 text as "-" (no folder). An account saved before that, under a name that only lost a
    ''' leading "/" (it doubled the "\"), keeps the name it was saved under.
    ''' </summary>
    Private Function _AccountName(ByVal NLoginDirectory As String) As String
        ' ECB with no IV makes the output depend only on the name, so the same name always maps to
        ' the same file. For example, a name of 8 to 15 ASCII characters gives 16 ciphertext
        ' bytes, which is 24 Base64 characters.
        Dim NLoginUser As String = AES_Encrypt(_User, _User).Replace("/", "-")
        ' TrimStart drops every leading "-", not just one, so "--x" becomes "x".
        If Not System.IO.File.Exists(NLoginDirectory & NLoginUser & ".xml") And System.IO.File.Exists(NLoginDirectory & NLoginUser.TrimStart("-"c) & ".xml") Then NLoginUser = NLoginUser.TrimStart("-"c)
        Return NLoginUser
    End Function

    ''' <summary>
    ''' Writes a new account file holding the password encrypted with itself as key; the user name
    ''' only decides the file name.
    ''' </summary>
    Private Sub CreateNewLogin()
        Try

            If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\") = False Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\")
            End If
            Dim NLoginDirectory As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\"

            Dim NLoginUser As String = _AccountName(NLoginDirectory)

            'MyDocuments
            If System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\" & NLoginUser & ".xml") = True Then

                MessageBox.Show("   Selected User name has already been chosen... Please select different name and try again. ", "Creating Account", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                UsernameTextBox.Text = ""
                PasswordTextBox.Text = ""
                _Password = ""
                Exit Sub
            End If


            Dim NLoginPassword As String = AES_Encrypt(_Password, _Password)

            'Create the document with the XML declaration.
            xml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
          
            'Add the root element to the document.
            xml.Add(New XElement("comments", ""))

            'Get the first element added to the document.
            Dim comments As XElement = xml.Elements("comments")(0)
           
            'Create new element
            Dim user As New XElement("control")
            ' The saved layout is comments, then control, then Name holding the ciphertext;
            ' ReadExistingLogin looks only for the text of the Name element.
            user.Add(New XElement("Name", NLoginPassword))

            'Add new element
            comments.Add(user)

            'Save the XML in the logs directory under the encrypted user name
            If System.IO.Directory.Exists(NLoginDirectory) = True Then
                xml.Save(NLoginDirectory & NLoginUser & ".xml")
            ElseIf System.IO.Directory.Exists(NLoginDirectory) = False Then
                My.Computer.FileSystem.CreateDirectory(NLoginDirectory)
                xml.Save(NLoginDirectory & NLoginUser & ".xml")
            End If

            ' This is set only after the save succeeded. Any exception above skips it and clears
            ' _Password, so OK_Click restarts the two-step entry.
            keyword = _Password

        Catch
            MessageBox.Show("   Your account couldn't be created. Please try again... ", "Creating Account", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            _Password = ""
        End Try
    End Sub

    'Verify the selected user and password against the stored ones
    Private Sub ReadExistingLogin()
        If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\") = False Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\")
        End If
        Dim NLoginDirectory As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\"

        ' Uses the same derivation as CreateNewLogin, so a name finds the file it was saved under.
        Dim NLoginUser As String = _AccountName(NLoginDirectory)

        If System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\" & NLoginUser & ".xml") = True Then
            Dim Cpassword As String = ""
            Dim ele As String = ""
            Dim vrt1 As New XmlTextReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Logs\" & NLoginUser & ".xml")
            ' With no resolver, the reader fetches no external resources that the file refers to.
            vrt1.XmlResolver = Nothing

            ' Tracks the name of the latest element start and keeps text only while that name is
            ' "Name"; if there are several Name elements, the last text wins.
            While (vrt1.Read())
                Select Case vrt1.NodeType
                    Case XmlNodeType.Element
                        ele = vrt1.Name
                        Exit Select
                    Case XmlNodeType.Text 'Keep the text of the Name element.
                        If ele = "Name" Then
                            Cpassword = vrt1.Value
                        End If
                        Exit Select
                    Case XmlNodeType.EndElement
                        Exit Select
                End Select
            End While
            vrt1.Close()


            ' The stored ciphertext is decrypted with the entered password. With any other
            ' password the decryption either throws, which AES_Decrypt handles, or yields
            ' differing text, so only the original password compares equal.
            Dim Lpassword As String = AES_Decrypt(Cpassword, _Password)

            If Lpassword = _Password Then
                keyword = _Password
            Else
                MessageBox.Show("   Invalid Sing In crudentials. Please try again... ", "Sing In...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                UsernameTextBox.Text = ""
                PasswordTextBox.Text = ""
            End If

        Else
            MessageBox.Show("   Invalid Sing In crudentials. Please try again... ", "Sing In...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            UsernameTextBox.Text = ""
            PasswordTextBox.Text = ""
        End If
    End Sub


    ' Encrypt text with a key derived from the pass phrase
    Public Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
        Dim AES As New RijndaelManaged
        Dim Hash_AES As New MD5CryptoServiceProvider
        Dim hash(31) As Byte
        Dim temp As Byte() = Hash_AES.ComputeHash(ASCIIEncoding.ASCII.GetBytes(pass))
        ' The 32-byte key is built from the 16-byte MD5 digest of pass, copied to positions 0–15
        ' and again to 15–30. Position 15 ends up holding the digest's first byte, and position 31
        ' stays 0.
        Array.Copy(temp, 0, hash, 0, 16)
        Array.Copy(temp, 0, hash, 15, 16)
        AES.Key = hash
        ' ECB uses no IV, so equal input and pass always give equal output. The default PKCS7
        ' padding rounds the ciphertext up to the next multiple of 16 bytes, adding a full block
        ' when the length already is one.
        AES.Mode = CipherMode.ECB
        Dim AESEncrypter As ICryptoTransform = AES.CreateEncryptor
        ' ASCII encoding turns each non-ASCII character into "?".
        Dim Buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(input)
        Return Convert.ToBase64String(AESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function

    ' Decrypt text with a key derived from the pass phrase
    Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        ' Uses the same key and mode as AES_Encrypt, so it reverses only output made with the same
        ' pass.
        Dim AES As New RijndaelManaged
        Dim Hash_AES As New MD5CryptoServiceProvider
        Try
            Dim hash(31) As Byte
            Dim temp As Byte() = Hash_AES.ComputeHash(ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            AES.Mode = CipherMode.ECB
            Dim AESDecrypter As ICryptoTransform = AES.CreateDecryptor
            ' Input that is not valid Base64 also lands in the Catch.
            Dim Buffer As Byte() = Convert.FromBase64String(input)
            Return ASCIIEncoding.ASCII.GetString(AESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
        Catch
            ' On any failure the user is told, the form is reset, and the function returns
            ' Nothing. ReadExistingLogin then compares Nothing against a password of 8 or more
            ' characters, finds no match, and shows its own message as well.
            MsgBox("   An error occurred while accessing your crudentials, please try again. ", MsgBoxStyle.Critical, "Decrypt Text...")
            Me.UsernameTextBox.Text = ""
            PasswordTextBox.Text = ""
            ' This fires CheckBox1_CheckedChanged.
            CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Only Unchecked turns the box grey; Checked and Indeterminate both show black.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            CheckBox1.ForeColor = Color.Gray
            Exit Sub
        Else
            CheckBox1.ForeColor = Color.Black
        End If
        
    End Sub


End Class
