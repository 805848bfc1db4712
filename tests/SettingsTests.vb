Imports System.IO
Imports Client_Application1
Imports Xunit

Public Class SettingsTests

    ' Clicks a Settings menu item; a timer started first makes the choice on the dialog it opens and closes
    ' it with OK, as a user would. Returns once the item's handler has returned.
    Private Shared Sub Pick(ByVal app As RunningApp, ByVal item As ToolStripMenuItem, ByVal choose As Action)
        ' This runs on the UI thread: PerformClick stays inside the dialog's modal loop, and Forms
        ' timer ticks are still dispatched there, so the timer is what closes the dialog.
        app.UI(Function()
                   Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
                   AddHandler answer.Tick, Sub()
                                               ' A tick before the dialog shows finds no modal
                                               ' visible form and waits for the next tick; stopping
                                               ' the timer first means the choice is made only
                                               ' once.
                                               Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal And f.Visible)
                                               If dialog Is Nothing Then Return
                                               answer.Stop()
                                               choose()
                                               ' Setting DialogResult on a modal form closes it and
                                               ' makes ShowDialog return OK.
                                               dialog.DialogResult = DialogResult.OK
                                           End Sub
                   answer.Start()
                   item.PerformClick()
                   ' The timer is disposed only once the click returns, so no Pick leaves a timer
                   ' behind.
                   answer.Dispose()
                   Return True
               End Function)
    End Sub

    <Fact>
    Public Sub SelectScriptsSavesTheChosenKeysInOrderAndTheMarketWatchReloads()
        Using app As New RunningApp
            app.SignIn("sita", "sita&123")
            app.Post(Sub() app.Main.mnumarketwatch.PerformClick())
            ' Three exchange entries in cmbindex show that the dialog has finished loading its
            ' list from the server.
            RunningApp.WaitFor(Function() app.UI(Function() RSetting IsNot Nothing AndAlso RSetting.Visible And RSetting.cmbindex.Items.Count = 3))
            Dim chosen As Func(Of String) = Function() app.UI(Function() String.Join(" ", RSetting.lstselected.Items.Cast(Of String)))
            ' act runs a batch of clicks on the UI thread and waits until it finishes, so list
            ' contents can be checked right after.
            Dim act As Action(Of Action) = Sub(a) app.UI(Function()
                                                            a()
                                                            Return True
                                                        End Function)
            ' Display with no exchange chosen lists nothing.
            act(Sub() RSetting.cmddisplay.PerformClick())
            Assert.Equal(0, app.UI(Function() RSetting.lsttotal.Items.Count))
            act(Sub()
                    RSetting.cmbindex.SelectedItem = "MCX"
                    RSetting.cmddisplay.PerformClick()
                    ' After one item is added, Add All still gives the three MCX keys once each,
                    ' in the list's order.
                    RSetting.lsttotal.SetSelected(2, True)
                    RSetting.cmdadd.PerformClick()
                    RSetting.cmdaddall.PerformClick()
                End Sub)
            Assert.Equal("CRUDEOIL-19JAN2027-MCX GOLD-05FEB2027-MCX SILVER-05MAR2027-MCX", chosen())
            act(Sub()
                    ' Traced: the list starts as CRUDEOIL, GOLD, SILVER; up on 2 gives C,S,G; down
                    ' on 0 gives S,C,G; remove on 1 gives SILVER, GOLD. Clearing between steps
                    ' keeps each button acting on a single item.
                    RSetting.lstselected.SelectedIndex = 2
                    RSetting.cmdup.PerformClick()
                    RSetting.lstselected.ClearSelected()
                    RSetting.lstselected.SelectedIndex = 0
                    RSetting.cmddown.PerformClick()
                    RSetting.lstselected.ClearSelected()
                    RSetting.lstselected.SelectedIndex = 1
                    RSetting.cmdremove.PerformClick()
                End Sub)
            Assert.Equal("SILVER-05MAR2027-MCX GOLD-05FEB2027-MCX", chosen())
            app.Post(Sub() RSetting.cmdsave.PerformClick())
            Assert.Equal("Save: Item Sequence Saved", app.Answer())
            ' The file holds the chosen keys one per line, each ending in CRLF, in list order.
            Assert.Equal("SILVER-05MAR2027-MCX" & vbCrLf & "GOLD-05FEB2027-MCX" & vbCrLf, File.ReadAllText(Path.Combine(RunningApp.Folder, "RowSettings.txt")))
            ' The running grid reloads in the saved order, with no restart.
            RunningApp.WaitFor(Function() app.Grid().Select(Function(r) r.Split(","c)(0)).SequenceEqual({"SILVER", "GOLD"}))
            act(Sub() RSetting.cmdremoveall.PerformClick())
            Assert.Equal("", chosen())
            ' With the server stopped, Display fails with a fixed prefix on its message; Finally
            ' restarts the server for the tests that follow.
            RunningApp.Server.Stop()
            Try
                app.Post(Sub() RSetting.cmddisplay.PerformClick())
                Assert.StartsWith("Error in Display Items: ", app.Answer())
            Finally
                RunningApp.Server.Start()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SelectColumnsShowsOnlyTheCheckedColumnsAfterARestartToo()
        Dim shown As Func(Of RunningApp, String) = Function(app) app.UI(Function() String.Join(",", MarketWatch.dgvmarket.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText)))
        ' Any stored Pass value is removed first, so the check that it stays absent does not
        ' depend on earlier runs.
        Application.CommonAppDataRegistry.DeleteValue("Pass", False)
        Using app As New RunningApp
            app.OpenMarketWatch("ravi", "GOLD-05FEB2027-MCX")
            app.UI(Function()
                       app.Main.mnucolumns.PerformClick()
                       Assert.True(app.Main.Panel1.Visible)
                       ' All 16 columns start checked; Bid and Close are unchecked here.
                       Assert.Equal(16, app.Main.chklst1.CheckedItems.Count)
                       app.Main.chklst1.SetItemChecked(app.Main.chklst1.Items.IndexOf("Bid"), False)
                       app.Main.chklst1.SetItemChecked(app.Main.chklst1.Items.IndexOf("Close"), False)
                       app.Main.cmdok1.PerformClick()
                       Return True
                   End Function)
            Assert.False(app.UI(Function() app.Main.Panel1.Visible))
            ' With Close hidden, Open is followed directly by Column11.
            Assert.StartsWith("Symbol,Expiry,Exchange,Ask,LTP,High,Low,Open,Column11", shown(app))
        End Using
        ' StrCol holds the visible column names, single-quoted and comma-separated, so a second
        ' instance, made with False, shows the columns chosen by the first.
        Using app As New RunningApp(False)
            Assert.StartsWith("'Symbol','Expiry','Exchange','Ask','LTP'", StrCol)
            ' The login form comes up filled with the previous user name and password, while no
            ' Pass value is stored in the registry.
            Assert.Equal("ravi/ravi123", app.UI(Function() MainModule.Login.txtusername.Text & "/" & MainModule.Login.txtpassword.Text))
            Assert.Null(Application.CommonAppDataRegistry.GetValue("Pass"))
            app.OpenMarketWatch("ravi", "GOLD-05FEB2027-MCX")
            Assert.StartsWith("Symbol,Expiry,Exchange,Ask,LTP,High,Low,Open,Column11", shown(app))
        End Using
    End Sub

    <Fact>
    Public Sub WithoutSettingsTxtTheDefaultsAreUsed()
        Using app As New RunningApp
            ' With no Settings.txt, the text is white on black in Verdana 12, up moves get green
            ' backgrounds and down moves red ones, both with white text.
            Assert.Equal(New Font("Verdana", 12), MWFont)
            Assert.Equal({Color.White, Color.Black, Color.Green, Color.Red, Color.White, Color.White}, {MWFColor, MWBColor, HighColor, LowColor, ForeHigh, ForeLow})
        End Using
    End Sub

    <Fact>
    Public Sub FontAndColoursApplyToTheGridAndComeBackAfterARestart()
        Using app As New RunningApp
            app.OpenMarketWatch("ravi", "GOLD-05FEB2027-MCX")
            Pick(app, app.Main.mnufont, Sub() app.Main.FontDialog1.Font = New Font("Courier New", 16))
            Pick(app, app.Main.mnuforecolor, Sub() app.Main.ColorDialog1.Color = Color.Orange)
            Pick(app, app.Main.mnubackcolor, Sub() app.Main.ColorDialog1.Color = Color.Navy)
            Pick(app, app.Main.mnuhigh, Sub() app.Main.ColorDialog1.Color = Color.Blue)
            Pick(app, app.Main.mnulow, Sub() app.Main.ColorDialog1.Color = Color.Yellow)
            Pick(app, app.Main.mnuforehigh, Sub() app.Main.ColorDialog1.Color = Color.Black)
            Pick(app, app.Main.mnuforelow, Sub() app.Main.ColorDialog1.Color = Color.Gray)
            Assert.Equal(16, app.UI(Function() MarketWatch.dgvmarket.Font.Size))
            ' Open (column 8) does not move: its cell takes the grid's own colours at the next refresh.
            RunningApp.WaitFor(Function() app.UI(Function() MarketWatch.dgvmarket.Rows(0).Cells(8).Style.BackColor = Color.Navy And MarketWatch.dgvmarket.Rows(0).Cells(8).Style.ForeColor = Color.Orange))
            ' LTP keeps moving, so its cell ends up with either the up pair Blue/Black or the down
            ' pair Yellow/Gray.
            RunningApp.WaitFor(Function() app.UI(Function() {"Blue/Black", "Yellow/Gray"}.Contains(MarketWatch.dgvmarket.Rows(0).Cells(5).Style.BackColor.Name & "/" & MarketWatch.dgvmarket.Rows(0).Cells(5).Style.ForeColor.Name)))
            ' The first line is skipped, and the next six hold colour names in the order fore,
            ' back, high, low, fore-high, fore-low.
            Assert.Equal({"Orange", "Navy", "Blue", "Yellow", "Black", "Gray"}, File.ReadAllLines(Path.Combine(RunningApp.Folder, "Settings.txt")).Skip(1).Take(6))
        End Using
        Using app As New RunningApp(False)
            ' The restarted app has read the font and colours back before any sign-in.
            Assert.Equal(New Font("Courier New", 16), MWFont)
            Assert.Equal({Color.Orange, Color.Navy, Color.Blue, Color.Yellow, Color.Black, Color.Gray}, {MWFColor, MWBColor, HighColor, LowColor, ForeHigh, ForeLow})
            app.OpenMarketWatch("ravi", "GOLD-05FEB2027-MCX")
            ' The grid's default row style takes the saved fore and back colours.
            Assert.Equal(New Font("Courier New", 16).Name & " 16 Orange Navy", app.UI(Function() MarketWatch.dgvmarket.Font.Name & " " & MarketWatch.dgvmarket.Font.Size & " " & MarketWatch.dgvmarket.RowsDefaultCellStyle.ForeColor.Name & " " & MarketWatch.dgvmarket.RowsDefaultCellStyle.BackColor.Name))
        End Using
    End Sub
End Class
