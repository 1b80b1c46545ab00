Imports WindowsApplication1.My

<Collection("UI")>
Public Class LoginTests

    Private Shared Sub Enter(user As String, password As String)
        UI.Run(Sub()
                   Forms.LoginForm1.UsernameTextBox.Text = user
                   Forms.LoginForm1.PasswordTextBox.Text = password
                   Forms.LoginForm1.OK.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub CreateAccountThenSignIn()
        UI.Messages.Clear()
        UI.Run(Sub() Forms.Form1.Show())
        UI.Post(Sub() Forms.Form1.SignInToolStripButton.PerformClick())
        UI.WaitFor(Function() Forms.LoginForm1.Visible)
        UI.Run(Sub() Forms.LoginForm1.CheckBox1.Checked = True)
        Enter("teacher01", "secret123")
        Assert.Equal("...conform your password.", UI.Run(Function() Forms.LoginForm1.PasswordLabel.Text))
        Enter("teacher01", "secret123")
        Dim logs = Path.Combine(UI.MyDocs(), "Mazurka", "User", "Logs")
        Assert.Single(Directory.GetFiles(logs, "*.xml"))
        UI.WaitFor(Function() Not Forms.LoginForm1.Visible)
        Assert.True(UI.Run(Function() Forms.Form1.PrivateToolStripButton.Visible))

        ' sign in again with the stored credentials
        UI.Run(Sub() Forms.Form1.PrivateToolStripButton.Visible = False)
        UI.Post(Sub() Forms.Form1.SignInToolStripButton.PerformClick())
        UI.WaitFor(Function() Forms.LoginForm1.Visible)
        Enter("teacher01", "wrongpass")
        Assert.Contains("An error occurred", UI.NextMessage())
        Assert.Contains("Invalid Sing In", UI.NextMessage())
        Enter("teacher01", "secret123")
        UI.WaitFor(Function() Not Forms.LoginForm1.Visible)
        Assert.True(UI.Run(Function() Forms.Form1.PrivateToolStripButton.Visible))
    End Sub

    <Fact>
    Public Sub ShortUserNameIsRefused()
        UI.Post(Sub() Forms.LoginForm1.ShowDialog())
        UI.WaitFor(Function() Forms.LoginForm1.Visible)
        Enter("short", "secret123")
        Assert.Contains("less the 8 characters", UI.NextMessage())
        Assert.Equal("", UI.Run(Function() Forms.LoginForm1.UsernameTextBox.Text))
        UI.Run(Sub() Forms.LoginForm1.Cancel.PerformClick())
        UI.Run(Sub() Forms.LoginForm1.Dispose())
    End Sub

End Class
