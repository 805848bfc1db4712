Imports System.IO
Imports Client_Application1
Imports Xunit

Public Class MarketWatchTests
    ''' <summary>
    ''' Each key is symbol-expiry-exchange; the grid's first three columns hold these parts, so
    ''' joining them with "-" gives the key back.
    ''' </summary>
    Const Gold As String = "GOLD-05FEB2027-MCX", Silver As String = "SILVER-05MAR2027-MCX", Nifty As String = "NIFTY-28JAN2027-NSE"

    <Fact>
    Public Sub GridShowsTheChosenKeysInOrderWithTheServersHeadsAndChangingValues()
        Using app As New RunningApp
            ' The keys are given out of their declared order, so the next check shows rows follow
            ' the chosen order.
            app.OpenMarketWatch("sita", Silver, Gold, Nifty)
            Assert.Equal("Symbol,Expiry,Exchange,Bid,Ask,LTP,High,Low,Open,Close", app.UI(Function() String.Join(",", MarketWatch.dgvmarket.Columns.Cast(Of DataGridViewColumn).Take(10).Select(Function(c) c.HeaderText))))
            Dim first As List(Of String) = app.Grid()
            Assert.Equal({Silver, Gold, Nifty}, first.Select(Function(r) String.Join("-", r.Split(","c).Take(3))))
            ' This waits until a refresh changes some value, then checks that the refresh neither
            ' adds nor drops rows.
            RunningApp.WaitFor(Function() Not app.Grid().SequenceEqual(first))
            Assert.Equal(3, app.Grid().Count)
        End Using
    End Sub

    ' After each refresh, LTP's cell against the value of the refresh before: up, down and unchanged colours,
    ' also when the feed's lines come in another order than the grid's rows.
    <Fact>
    Public Sub ValueCellsAreColouredByTheirMove()
        Using app As New RunningApp
            app.OpenMarketWatch("amit", Gold, Silver)
            ' RowStr lists keys one per line with CRLF endings; here it names Silver first while
            ' row 0 of the grid holds Gold.
            app.Post(Sub() RowStr = Silver & vbCrLf & Gold & vbCrLf)
            Dim seen As New List(Of String)
            Dim last As Single = 0
            app.UI(Function()
                       ' Each tick compares row 0's LTP, column 5, with its value on the previous
                       ' tick; the first tick only records a baseline, because last starts at 0.
                       AddHandler MarketWatch.Timer1.Tick, Sub()
                                                               Dim cell As DataGridViewCell = MarketWatch.dgvmarket.Rows(0).Cells(5)
                                                               Dim move As String = If(CSng(cell.Value) > last, "up", If(CSng(cell.Value) < last, "down", "same"))
                                                               ' Each entry reads like "up Green/White": the move,
                                                               ' then the cell's back and fore colour names.
                                                               If last <> 0 Then seen.Add(move & " " & cell.Style.BackColor.Name & "/" & cell.Style.ForeColor.Name)
                                                               last = CSng(cell.Value)
                                                           End Sub
                       Return True
                   End Function)
            ' The second argument, 30, gives a longer limit than the default, since it can take
            ' several ticks before both an up and a down move occur.
            RunningApp.WaitFor(Function() app.UI(Function() seen.Contains("up Green/White") And seen.Contains("down Red/White")), 30)
            ' Every logged move has to carry its own colour pair, so an unchanged value goes back
            ' to the grid's Black/White instead of keeping the last move's colour.
            Assert.All(app.UI(Function() seen.ToList), Sub(s) Assert.Contains(s, {"up Green/White", "down Red/White", "same Black/White"}))
            ' Cells outside the value columns are never given a style; an unset style colour is
            ' Color.Empty, whose Name is "0".
            Assert.Equal("0/0", app.UI(Function() MarketWatch.dgvmarket.Rows(0).Cells(0).Style.BackColor.Name & "/" & MarketWatch.dgvmarket.Rows(0).Cells(2).Style.ForeColor.Name))
        End Using
    End Sub

    <Fact>
    Public Sub IndexViewShowsTheIndexRatesAtTheTopRightAndUpdates()
        Using app As New RunningApp
            app.OpenMarketWatch("amit", Gold)
            RunningApp.WaitFor(Function() app.UI(Function() IndexInfo IsNot Nothing AndAlso IndexInfo.rtbindex.Text <> ""))
            ' The index window's left edge sits 253 pixels left of the screen width held in
            ' ScreenW.
            Assert.Equal(ScreenW - 253, app.UI(Function() IndexInfo.Left))
            Dim first As String = app.UI(Function() IndexInfo.rtbindex.Text)
            ' NIFTY's rate comes first with a change in brackets that may be negative, then SENSEX
            ' on the next line.
            Assert.Matches("^NIFTY : [0-9.]+ \(-?[0-9.]+\)\nSENSEX : ", first)
            RunningApp.WaitFor(Function() app.UI(Function() IndexInfo.rtbindex.Text) <> first)
            ' After a close, the menu has to open a fresh instance that is not disposed and fills
            ' its text again.
            app.Post(Sub() IndexInfo.Close())
            app.Post(Sub() app.Main.mnuindexview.PerformClick())
            RunningApp.WaitFor(Function() app.UI(Function() Not IndexInfo.IsDisposed AndAlso IndexInfo.rtbindex.Text.StartsWith("NIFTY")))
        End Using
    End Sub

    <Fact>
    Public Sub CostingRatesAreSavedAndShownAsTheBaseItemsLtpPlusTheirValue()
        Using app As New RunningApp
            app.OpenMarketWatch("amit", Gold, Silver)
            app.Post(Sub() RowStr = Silver & vbCrLf & Gold & vbCrLf)
            app.Post(Sub() app.Main.mnucostingrate.PerformClick())
            ' The costing grid opens with seven rows, and only the first two are filled here.
            RunningApp.WaitFor(Function() app.UI(Function() CostingRate IsNot Nothing AndAlso CostingRate.dgvcost.RowCount = 7))
            app.Post(Sub()
                         CostingRate.dgvcost.Rows(0).SetValues("GOLD", "Gold Cost", "100")
                         CostingRate.dgvcost.Rows(1).SetValues("SILVER", "Silver Cost", "abc")
                         CostingRate.cmdsave.PerformClick()
                     End Sub)
            ' Row index 1 is reported as Row 2, because the message counts from one; nothing is
            ' written while any value fails to parse.
            Assert.Equal("Costing Rate Setting: Value in Row 2 is not a Number.", app.Answer())
            Assert.False(File.Exists(Path.Combine(RunningApp.Folder, "CostSettings.txt")))
            app.Post(Sub()
                         CostingRate.dgvcost.Rows(1).Cells(2).Value = "-50.5"
                         CostingRate.cmdsave.PerformClick()
                     End Sub)
            Assert.Equal("Save: Costing Rate Saved", app.Answer())
            ' Each line holds the base item, the label and the value; an empty row is saved as
            ' ",,0".
            Assert.Equal({"GOLD,Gold Cost,100", "SILVER,Silver Cost,-50.5", ",,0"}, File.ReadAllLines(Path.Combine(RunningApp.Folder, "CostSettings.txt")).Take(3))
            ' Waiting for the second label shows that the labels have been rebuilt from the saved
            ' rates.
            RunningApp.WaitFor(Function() app.UI(Function() app.Main.lblval2.Text.StartsWith("Silver Cost : ")))
            app.UI(Function()
                       Dim grid As DataGridView = MarketWatch.dgvmarket
                       ' A label shows its text and then the base item's grid LTP plus the saved
                       ' value, as a Single; for example, an LTP of 60000 with 100 gives "Gold
                       ' Cost : 60100". A row with no label leaves its label empty.
                       Assert.Equal("Gold Cost : " & CSng(CSng(grid.Rows(0).Cells(5).Value) + 100), app.Main.lblval1.Text)
                       Assert.Equal("Silver Cost : " & CSng(CSng(grid.Rows(1).Cells(5).Value) - 50.5), app.Main.lblval2.Text)
                       Assert.Equal("", app.Main.lblval3.Text)
                       Return True
                   End Function)
        End Using
    End Sub

    <Fact>
    Public Sub ExportToExcelIsOffForAnUnpaidUserAndFillsTheSheetWhenPaid()
        Using app As New RunningApp
            app.OpenMarketWatch("amit", Gold)
            Assert.False(app.UI(Function() MarketWatch.mnuexcel.Enabled))
        End Using
        ' The export flag is per user on the test server; the first run checks that it is off, and
        ' Finally resets it for later tests.
        RunningApp.Server.SetExcelEnabled("amit", True)
        Try
            Using app As New RunningApp
                app.OpenMarketWatch("amit", Gold, Nifty)
                Assert.True(app.UI(Function() MarketWatch.mnuexcel.Enabled))
                app.Post(Sub() MarketWatch.mnuexcel.PerformClick())
                Dim sheet As String = Path.Combine(RunningApp.Folder, "Excel-Sheet1.csv")
                RunningApp.WaitFor(Function() File.Exists(sheet))
                app.UI(Function()
                           ' The sheet starts with a line of ten empty fields, followed by one CSV
                           ' line per grid row exactly as app.Grid returns it.
                           Assert.Equal({",,,,,,,,,"}.Concat(app.Grid()), File.ReadAllLines(sheet))
                           Return True
                       End Function)
            End Using
        Finally
            RunningApp.Server.SetExcelEnabled("amit", False)
        End Try
    End Sub

    <Fact>
    Public Sub FiveRefusedAnswersSayTheIpAddressChangedAndStopTheRefresh()
        Using app As New RunningApp
            app.OpenMarketWatch("amit", Gold)
            ' Logging the user out on the server makes the app's following requests be refused.
            ReadPage("http://www.liveview.example/M/Logout.aspx?username=amit&password=amit123")
            ' By the test's name, this message comes after five refusals, and the refresh timer
            ' must stop after it.
            Assert.Equal("IP Address Change: Your IP Address Changed. Please Logout and Login again.", app.Answer())
            RunningApp.WaitFor(Function() Not app.UI(Function() MarketWatch.Timer1.Enabled))
            ' The pause would let a still-running timer tick again; no second message box may then
            ' be open.
            Threading.Thread.Sleep(1500)
            Assert.Empty(app.Forms(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm"))
        End Using
    End Sub
End Class
