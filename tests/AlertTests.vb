Imports System.IO
Imports Client_Application1
Imports Xunit

Public Class AlertTests

    ''' <summary>
    ''' Polls, up to WaitFor's default of 15 seconds, until a frmMessage with this title is open,
    ''' then returns its text. The text is read on the UI thread through app.UI.
    ''' </summary>
    Private Shared Function MessageWindow(ByVal app As RunningApp, ByVal title As String) As String
        Dim text As String = Nothing
        RunningApp.WaitFor(Function()
                               text = app.UI(Function() app.Forms(Of frmMessage).Where(Function(f) f.Text = title).Select(Function(f) f.rtbmessage.Text).FirstOrDefault)
                               Return text IsNot Nothing
                           End Function)
        Return text
    End Function

    <Fact>
    Public Sub AlertMenusShowAllTheAlertsAndTheirShortForms()
        Using app As New RunningApp
            app.SignIn("sita", "sita&123")
            app.Post(Sub() app.Main.mnualert.PerformClick())
            ' StartsWith checks only the first two alerts, each full text on its own line, and
            ' leaves any later lines unchecked.
            Assert.StartsWith("Buy GOLD 05FEB2027 above 62200, target 62600, stop loss 61950." & vbLf & "Sell CRUDEOIL 19JAN2027 below 6100, target 6020, stop loss 6160.", MessageWindow(app, "Alert Messages"))
            app.Post(Sub() app.Main.mnualertsmall.PerformClick())
            ' The small menu is expected to show the short text that follows the | on each
            ' alerts.txt line.
            Assert.StartsWith("Buy GOLD 62200 TGT 62600 SL 61950" & vbLf & "Sell CRUDE 6100 TGT 6020 SL 6160", MessageWindow(app, "Alert Messages Small"))
            ' Closing one of the two open windows must leave exactly one, which shows that each
            ' menu opened its own frmMessage.
            app.Post(Sub() app.Forms(Of frmMessage).First.cmdok.PerformClick())
            RunningApp.WaitFor(Function() app.Forms(Of frmMessage).Count = 1)
        End Using
    End Sub

    <Fact>
    Public Sub ANewAlertPopsUpWithinSeconds()
        Using app As New RunningApp
            app.SignIn("sita", "sita&123")
            ' The server reads alerts.txt on every poll and counts how many lines each user has
            ' already been sent, so an appended line arrives as a new alert.
            File.AppendAllText(Path.Combine(RunningApp.DataFolder, "alerts.txt"), "Book profit in SILVER at 74500.|SILVER exit 74500" & vbLf)
            ' The check uses EndsWith because CheckAlerts appends to any Alert text not yet shown.
            ' The first poll after login also returns every earlier alert.
            RunningApp.WaitFor(Function() app.UI(Function() app.Forms(Of frmMessage).Any(Function(f) f.Text = "Alert" AndAlso f.rtbmessage.Text.EndsWith("Book profit in SILVER at 74500."))))
        End Using
    End Sub

    <Fact>
    Public Sub ChangePasswordRefusesBadInputAndChangesItAtTheServer()
        Using app As New RunningApp
            ' Signs in as neha first, so PWord already holds the password that the change form
            ' compares against.
            app.OpenMarketWatch("neha", "GOLD-05FEB2027-MCX")
            app.Post(Sub() app.Main.mnuchangepassword.PerformClick())
            RunningApp.WaitFor(Function() app.UI(Function() ChPassword IsNot Nothing AndAlso ChPassword.Visible))
            ' Post does not wait, so each call to change is followed by app.Answer, which waits
            ' for the message box and clicks OK.
            Dim change As Action(Of String, String, String) = Sub(old, pass, confirm) app.Post(Sub()
                                                                                                    ChPassword.txtold.Text = old
                                                                                                    ChPassword.txtnew.Text = pass
                                                                                                    ChPassword.txtconfirm.Text = confirm
                                                                                                    ChPassword.cmdchange.PerformClick()
                                                                                                End Sub)
            change("neha123", "", "")
            Assert.Equal("Change Password: Please Enter Old, New and Confirm Password.", app.Answer())
            change("wrong", "neha456", "neha456")
            Assert.Equal("Change Password: Old Password is Wrong.", app.Answer())
            change("neha123", "neha456", "neha789")
            Assert.Equal("Change Password: New Password and Confirm Password do not Match.", app.Answer())
            ' The three refused attempts must leave PWord untouched.
            Assert.Equal("neha123", PWord)
            change("neha123", "neha&456", "neha&456")
            Assert.Equal("Change Password: Password Changed Successfully.", app.Answer())
            Assert.Equal("neha&456", PWord)
            ' Requests sent straight to the server show the change reached it: the old password
            ' now fails and the new one, with & escaped as %26, works.
            Assert.Equal("Invalid User Name or Password.", ReadPage("http://www.liveview.example/M/Login.aspx?username=neha&password=neha123"))
            Assert.Equal("Login successful.", ReadPage("http://www.liveview.example/M/Login.aspx?username=neha&password=neha%26456"))
        End Using
    End Sub

    <Fact>
    Public Sub AboutUsShowsTheNameAndVersionAndCloses()
        Using app As New RunningApp
            app.Post(Sub() app.Main.mnuaboutus.PerformClick())
            RunningApp.WaitFor(Function() app.UI(Function() AbtUs IsNot Nothing AndAlso AbtUs.Visible))
            ' Joins lblname's text with lblversion's "Version " and the assembly version.
            Assert.Equal("Lorlenor Live View Version 1.0.0.0", app.UI(Function() AbtUs.lblname.Text & " " & AbtUs.lblversion.Text))
            app.Post(Sub() AbtUs.cmdok.PerformClick())
            ' OK must dispose the form, not just hide it.
            RunningApp.WaitFor(Function() app.UI(Function() AbtUs.IsDisposed))
        End Using
    End Sub
End Class
