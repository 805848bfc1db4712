Imports Client_Application1
Imports Xunit

Public Class LoginTests

    <Fact>
    Public Sub LoginConnectsAndEnablesTheMenus()
        ' The View menu is checked before signing in, so the Enabled checks that follow show that
        ' a successful sign-in is what switches the menus on.
        Using app As New RunningApp
            Assert.False(app.UI(Function() app.Main.ViewMenu.Enabled))
            app.SignIn("ravi", "ravi123")
            Assert.Equal("Connected", app.UI(Function() app.Main.lblconnection.Text))
            Assert.True(app.UI(Function() app.Main.ViewMenu.Enabled And app.Main.mnuBhav.Enabled And app.Main.mnuAlerts.Enabled And app.Main.mnuindexview.Enabled))
            ' UName and thr_alert are module-level state, read here straight from the test thread;
            ' after sign-in the alert thread is running as a background thread, which does not
            ' keep the process alive on exit.
            Assert.Equal("ravi", UName)
            Assert.True(thr_alert.IsAlive And thr_alert.IsBackground)
        End Using
    End Sub

    <Fact>
    Public Sub LoginRefusesAnEmptyFieldAndShowsTheServersAnswer()
        Using app As New RunningApp
            ' With False, SignIn does not expect to get in, so the login's message box stays open
            ' for app.Answer to read.
            app.SignIn("ravi", "", False)
            Assert.Equal("Login: Please Enter User Name and Password.", app.Answer())
            app.SignIn("ravi", "wrong", False)
            Assert.Equal("Login: Invalid User Name or Password.", app.Answer())
            Assert.False(LoggedIn)
            Assert.Equal("Not Connected", app.UI(Function() app.Main.lblconnection.Text))
            Assert.True(app.UI(Function() MainModule.Login.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksLogsOutAndQuits()
        Using app As New RunningApp
            app.SignIn("sita", "sita&123")
            app.Post(Sub() app.Main.mnuexit.PerformClick())
            ' Answering No keeps the app running and signed in; the logout happens only when the
            ' main form is closed and Yes is given.
            Assert.Equal("Lorlenor Live View: Are You Sure Want To Quit From This Application ?", app.Answer("No"))
            Assert.True(app.Running And LoggedIn)
            app.Post(Sub() app.Main.Close())
            app.Answer("Yes")
            Assert.Equal("Logged Out: Successfully Logged Out.", app.Answer())
            RunningApp.WaitFor(Function() Not app.Running)
            ' The server's logout page now reports no session for the user, which shows the exit
            ' logged out on the server too; the password's ampersand is sent as %26.
            Assert.Equal("User is not Logged In.", ReadPage("http://www.liveview.example/M/Logout.aspx?username=sita&password=sita%26123"))
        End Using
    End Sub
End Class
