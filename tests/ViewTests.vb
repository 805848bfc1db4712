Imports Client_Application1
Imports Xunit

Public Class ViewTests

    <Fact>
    Public Sub SmallViewListsTheGroupsAndShowsTheChosenGroupsRates()
        Using app As New RunningApp
            app.SignIn("sita", "sita&123")
            app.Post(Sub() app.Main.mnusmall.PerformClick())
            ' The group list is filled from the server, so the wait must finish before a group is
            ' chosen.
            RunningApp.WaitFor(Function() app.UI(Function() SmallView IsNot Nothing AndAlso SmallView.cmbgroup.Items.Count > 0))
            Assert.Equal("MCX,COMEX,INDEX", app.UI(Function() String.Join(",", SmallView.cmbgroup.Items.Cast(Of String))))
            ' Choosing a group fills the box with one line per item: key, LTP, high and low,
            ' separated by two spaces.
            app.Post(Sub() SmallView.cmbgroup.SelectedItem = "COMEX")
            RunningApp.WaitFor(Function() app.UI(Function() SmallView.rtbsmall.Text <> ""))
            Assert.Matches("^GOLD-FEB2027-COMEX  LTP [0-9.]+  H [0-9.]+  L [0-9.]+\nSILVER-MAR2027-COMEX  LTP [0-9.]+  H [0-9.]+  L [0-9.]+$", app.UI(Function() SmallView.rtbsmall.Text))
        End Using
    End Sub

    <Fact>
    Public Sub HajirAndBazaarBhavShowTheirRatesAndUpdateWhileOpen()
        Using app As New RunningApp
            app.SignIn("sita", "sita&123")
            app.Post(Sub() app.Main.mnuhajir.PerformClick())
            app.Post(Sub() app.Main.mnubazaar.PerformClick())
            RunningApp.WaitFor(Function() app.UI(Function() HajirBhav IsNot Nothing AndAlso HajirBhav.rtbhajir.Text <> "" AndAlso BazaarBhav IsNot Nothing AndAlso BazaarBhav.rtbbazaar.Text <> ""))
            Dim hajir As String = app.UI(Function() HajirBhav.rtbhajir.Text), bazaar As String = app.UI(Function() BazaarBhav.rtbbazaar.Text)
            ' Hajir shows seven non-empty lines of "key : rate"; Bazaar shows two rates per key
            ' separated by a slash.
            Assert.Equal(7, hajir.Split(vbLf).Count(Function(l) l <> ""))
            Assert.Matches("^GOLD-05FEB2027-MCX : [0-9.]+\n", hajir)
            Assert.Matches("^GOLD-05FEB2027-MCX : [0-9.]+ / [0-9.]+\n", bazaar)
            Assert.True(app.UI(Function() HajirBhav.rtbhajir.ReadOnly And BazaarBhav.rtbbazaar.ReadOnly))
            ' Both windows keep refreshing their text while they stay open.
            RunningApp.WaitFor(Function() app.UI(Function() HajirBhav.rtbhajir.Text <> hajir And BazaarBhav.rtbbazaar.Text <> bazaar))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedRequestIsReportedAndTheRefreshGoesOnAfterwards()
        Using app As New RunningApp
            app.SignIn("ravi", "ravi123")
            ' With the server stopped, opening the view makes its request fail.
            RunningApp.Server.Stop()
            Try
                app.Post(Sub() app.Main.mnuhajir.PerformClick())
                RunningApp.WaitFor(Function() app.Forms(Of Form).Any(Function(f) f.Modal And f.Visible))
                ' The pause lets more refreshes run; still only one error box may be open, so
                ' failures while it is showing do not stack up.
                Threading.Thread.Sleep(2500)
                Assert.Single(app.Forms(Of Form).Where(Function(f) f.Modal And f.Visible))
                Assert.StartsWith("Error: ", app.Answer())
            Finally
                RunningApp.Server.Start()
            End Try
            ' Once the server is back and the error has been answered, refreshing resumes and
            ' fills the view.
            RunningApp.WaitFor(Function() app.UI(Function() HajirBhav.rtbhajir.Text.StartsWith("GOLD")))
        End Using
    End Sub
End Class
