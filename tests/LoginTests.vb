Imports WindowsApplication1.My

''' <summary>
''' Drives the sign-in dialog from Form1's toolbar to check three things: creating accounts, signing
''' in again with a wrong and then a right password, and refusing a short user name. Clicks that
''' open LoginForm1 are posted, because the click does not return while the dialog is open;
''' UI.WaitFor then polls until the dialog is visible. A successful sign-in is read from
''' PrivateToolStripButton becoming visible. The test hides that button again before each new
''' sign-in, so every check starts from false.
''' </summary>
<Collection("UI")>
Public Class LoginTests

    ''' <summary>
    ''' Fills both boxes and presses OK in one UI-thread step, so the click sees both values
    ''' together; what the dialog does with them depends on CheckBox1 and on any earlier Enter.
    ''' </summary>
    Private Shared Sub Enter(user As String, password As String)
        UI.Run(Sub()
                   Forms.LoginForm1.UsernameTextBox.Text = user
                   Forms.LoginForm1.PasswordTextBox.Text = password
                   Forms.LoginForm1.OK.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Opens Sign In, ticks a new account and enters the name and the password twice (the second time to confirm).</summary>
    Private Shared Sub CreateAccount(user As String, password As String)
        ' Posted rather than run, since the click shows LoginForm1 and only returns once it
        ' closes.
        UI.Post(Sub() Forms.Form1.SignInToolStripButton.PerformClick())
        UI.WaitFor(Function() Forms.LoginForm1.Visible)
        UI.Run(Sub() Forms.LoginForm1.CheckBox1.Checked = True)
        Enter(user, password)
        ' After the first entry with the new-account box ticked, the label changes to ask for
        ' confirmation; the second Enter with the same values completes the account.
        Assert.Equal("...conform your password.", UI.Run(Function() Forms.LoginForm1.PasswordLabel.Text))
        Enter(user, password)
    End Sub

    <Fact>
    Public Sub CreateAccountThenSignIn()
        UI.Messages.Clear()
        UI.Run(Sub() Forms.Form1.Show())
        CreateAccount("teacher01", "secret123")
        Dim logs = Path.Combine(UI.MyDocs(), "Mazurka", "User", "Logs")
        ' Exactly one account file must exist here, so the Logs folder has to start without .xml
        ' files.
        Assert.Single(Directory.GetFiles(logs, "*.xml"))
        ' PostedDone turns true once the posted Sign In click has returned, that is, once the
        ' dialog has closed; only then is Form1's button checked.
        UI.WaitFor(Function() UI.PostedDone())
        Assert.True(UI.Run(Function() Forms.Form1.PrivateToolStripButton.Visible))

        ' sign in again with the stored credentials
        UI.Run(Sub() Forms.Form1.PrivateToolStripButton.Visible = False)
        UI.Post(Sub() Forms.Form1.SignInToolStripButton.PerformClick())
        UI.WaitFor(Function() Forms.LoginForm1.Visible)
        Enter("teacher01", "wrongpass")
        ' A wrong password raises two message boxes, which are read from UI's queue in the order
        ' shown.
        Assert.Contains("An error occurred", UI.NextMessage())
        Assert.Contains("Invalid Sing In", UI.NextMessage())
        Assert.True(UI.Run(Function() Forms.LoginForm1.Visible)) ' refused: still open, not signed in
        Assert.False(UI.Run(Function() Forms.Form1.PrivateToolStripButton.Visible))
        Enter("teacher01", "secret123")
        UI.WaitFor(Function() UI.PostedDone())
        Assert.True(UI.Run(Function() Forms.Form1.PrivateToolStripButton.Visible))

        ' a second account in the same session starts from empty fields
        UI.Run(Sub() Forms.Form1.PrivateToolStripButton.Visible = False)
        CreateAccount("teacher02", "secret456")
        UI.WaitFor(Function() UI.PostedDone())
        ' The second account adds its own file next to the first, so the count is two.
        Assert.Equal(2, Directory.GetFiles(logs, "*.xml").Length)
        Assert.True(UI.Run(Function() Forms.Form1.PrivateToolStripButton.Visible))

        ' teacher147's Base64 text starts with "/", which only doubled the "\" when its account was saved: it still signs in
        File.WriteAllText(Path.Combine(logs, "Dxg3TYINDCP8YBWS0wU2g==.xml"), "<comments><control><Name>KZ6eONRjEn51I4qcd0N1dw==</Name></control></comments>")
        UI.Run(Sub() Forms.Form1.PrivateToolStripButton.Visible = False)
        UI.Post(Sub() Forms.Form1.SignInToolStripButton.PerformClick())
        UI.WaitFor(Function() Forms.LoginForm1.Visible)
        Enter("teacher147", "secret123")
        UI.WaitFor(Function() UI.PostedDone())
        Assert.True(UI.Run(Function() Forms.Form1.PrivateToolStripButton.Visible))
    End Sub

    <Fact>
    Public Sub ShortUserNameIsRefused()
        ' Shown with ShowDialog and posted, so the test thread stays free while the dialog is
        ' modal.
        UI.Post(Sub() Forms.LoginForm1.ShowDialog())
        UI.WaitFor(Function() Forms.LoginForm1.Visible)
        Enter("short", "secret123")
        Assert.Contains("less the 8 characters", UI.NextMessage())
        ' A refused name empties the user box before the user tries again.
        Assert.Equal("", UI.Run(Function() Forms.LoginForm1.UsernameTextBox.Text))
        ' Cancel closes the dialog, which lets the posted ShowDialog return and PostedDone become
        ' true.
        UI.Run(Sub() Forms.LoginForm1.Cancel.PerformClick())
        UI.WaitFor(Function() UI.PostedDone())
    End Sub

End Class
