Imports System.IO
Imports System.Net
Imports NDde.Client


''' <summary>
''' Shows a live market grid that is filled from a web feed and refreshed on each Timer1 tick, and
''' can also push cell values into an Excel sheet over DDE. Load checks whether Excel export is
''' allowed and reads the saved row keys and the cost settings. It then calls ReadData with first
''' set, so the grid's headers and rows are built once; later ticks call ReadData again, which only
''' overwrites the cells of existing rows. Parsing, row selection, cost values and colouring all
''' share class-level fields such as lines, a, status, ltpcol and cols, so each ReadData call
''' depends on the state its first run left behind. Cost settings read by ReadCostingRate feed seven
''' status-bar labels through ShowRate.
''' </summary>
Public Class frmMarketWatch
    Dim request As WebRequest
    Dim response As HttpWebResponse
    Dim sr As StreamReader
    Dim st As Stream
    Dim urlstr As String
    Dim newurlstr As String
    Dim answer As String
    Dim headerdata As String
    Dim x1 As Single
    Dim y1 As Single
    ''' <summary>
    ''' Holds the feed split into lines: element 0 is skipped, element 1 is the header, and elements
    ''' 2 up to the next-to-last are data rows.
    ''' </summary>
    Dim lines(500) As String
    Dim a(18) As String
    Dim b(18) As String
    Dim d(18) As String
    Dim str As String
    Dim myscripts As String
    ''' <summary>
    ''' Raw feed lines for the rows picked on the first build, in the order they enter the grid;
    ''' only the first mycnt entries are filled.
    ''' </summary>
    Dim rs(500) As String
    ''' <summary>
    ''' Status code per grid row and column, taken from the feed; the values 0, 1 and 2 pick the
    ''' high, low and default colours when ReadData paints the cells.
    ''' </summary>
    Dim status(500, 50) As Integer
    Dim mycnt As Integer
    Dim l As Integer
    Dim i As Integer
    Dim j As Integer
    Dim k As Integer
    Dim n As Integer
    Dim x As Integer
    Dim p As Integer
    Dim cols As Integer
    Dim rows As Integer
    ''' <summary>
    ''' Index of the grid column whose header reads ltp in any case; it is set only while the
    ''' headers are built and is used to read the price for cost values.
    ''' </summary>
    Dim ltpcol As Integer
    ''' <summary>
    ''' Counts consecutive ticks whose reply had header data but no data rows; a good reply resets
    ''' it to 0, and Timer1_Tick stops polling once it reaches 5.
    ''' </summary>
    Dim cnt As Integer
    ''' <summary>
    ''' True while cell values are pushed to Excel; the Excel menu sets it, and a poke that reports
    ''' the link is not connected clears it.
    ''' </summary>
    Dim exl As Boolean
    Dim ipchange As Boolean
    Dim match As Boolean
    Dim ddeClient_dgv As DdeClient
    ''' <summary>
    ''' True until ReadData has built the headers and rows once; it is public, so setting it back to
    ''' True makes the next ReadData clear the grid and rebuild it.
    ''' </summary>
    Public first As Boolean
    ''' <summary>
    ''' Each activation maximizes the form and sizes the shared MarketWatch instance to the screen.
    ''' </summary>
    Private Sub frmMarketWatch_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
        MarketWatch.Width = ScreenW
        MarketWatch.Height = ScreenH
    End Sub

    ''' <summary>
    ''' Setup runs in a fixed order: Excel permission, row keys, cost settings, the first ReadData,
    ''' column visibility, then the index view; any exception skips the remaining steps and shows a
    ''' message box.
    ''' </summary>
    Private Sub frmMarketWatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dgvmarket.Width = ScreenW
            dgvmarket.Height = ScreenH
            ipchange = False
            cnt = 0
            MDIMain.SettingsMenu.Enabled = True
            MDIMain.mnuchangepassword.Enabled = True
            dgvmarket.Font = MWFont
            ' Large fonts get a row height of 1.45 times the point size; for example, size 24
            ' gives 24 + 10.8 = 34.8, stored as 35 in the Integer height. Smaller fonts keep a
            ' height of 22.
            If dgvmarket.Font.Size > 20 Then
                n = MarketWatch.dgvmarket.Font.Size
                MarketWatch.dgvmarket.RowTemplate.Height = (n + ((n * 45) / 100))
            Else
                dgvmarket.RowTemplate.Height = 22
            End If
            dgvmarket.RowsDefaultCellStyle.ForeColor = MWFColor
            dgvmarket.RowsDefaultCellStyle.BackColor = MWBColor
            ' first must be True before ReadData below, so that the headers and rows are built
            ' from scratch.
            first = True
            exl = False
            urlstr = "http://www.marketfeed.example/app/M/ExcelEnable.aspx"
            newurlstr = urlstr & "?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord)
            request = WebRequest.Create(newurlstr)
            request.Timeout = 3000
            ' The request times out after 3 seconds; a failure jumps to the catch and skips
            ' everything below, including ReadData and the index view.
            response = request.GetResponse
            headerdata = response.GetResponseHeader("ExcelEnable")
            st = response.GetResponseStream()
            sr = New StreamReader(st)
            answer = sr.ReadLine
            sr.Close()
            answer = Trim(answer)
            ' Only a first line that is exactly False after trimming disables the Excel menu; any
            ' other reply enables it.
            If answer = "False" Then
                mnuexcel.Enabled = False
            Else
                mnuexcel.Enabled = True
            End If
            Dim RFile As New IO.FileInfo(AppPath & "\RowSettings.txt")
            ' RowStr holds one row key per line. RWS gets those keys, and myscripts gets the same
            ' list joined by commas with any trailing comma removed.
            If RFile.Exists Then
                Dim MyStream As New StreamReader(AppPath & "\RowSettings.txt")
                RowStr = MyStream.ReadToEnd
                RWS = Split(RowStr, vbNewLine, , vbBinaryCompare)
                myscripts = RowStr.Replace(vbNewLine, ",")
                MyStream.Close()
                If myscripts.EndsWith(",") Then
                    myscripts = myscripts.Substring(0, myscripts.Length - 1)
                End If
            Else
                ' With no saved rows, the row-setting form is shown on top and loading continues
                ' without waiting for it.
                RSetting = New frmRowSetting
                RSetting.TopMost = True
                RSetting.Show()
            End If
            ReadCostingRate()
            ReadData()
            ' All columns are hidden, and each one is shown again only if StrCol contains its
            ' header text wrapped in single quotes, such as 'LTP'.
            If StrCol <> Nothing Then
                For i = 0 To dgvmarket.Columns.Count - 1
                    dgvmarket.Columns(i).Visible = False
                Next
                For i = 0 To dgvmarket.Columns.Count - 1
                    If StrCol.Contains("'" & dgvmarket.Columns(i).HeaderText & "'") Then
                        dgvmarket.Columns(i).Visible = True
                    End If
                Next
            End If
            IndexInfo = New frmIndexView
            ' Places the index view 253 pixels left of the screen's right edge and 20 pixels from
            ' the top.
            IndexInfo.Location = New Point(ScreenW - 253, 20)
            IndexInfo.Show()
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & ex.StackTrace, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Copies up to seven comma-separated lines from CostSettings.txt into the AItem, Item and
    ''' ItemVal globals for slots 1 to 7. Lines after the seventh are read but ignored, and a
    ''' missing file leaves the globals as they were.
    ''' </summary>
    Private Sub ReadCostingRate()
        Dim myfile As New IO.FileInfo(AppPath & "\CostSettings.txt")
        If myfile.Exists Then
            Dim MyStream As New StreamReader(AppPath & "\CostSettings.txt")
            i = 1
            Do While Not MyStream.EndOfStream
                str = MyStream.ReadLine
                ' Each line needs at least three fields, such as X,Label,10; with fewer, reading
                ' a(2) throws, and the exception reaches Load's handler.
                a = str.Split(",")
                Select Case i
                    Case 1
                        AItem1 = a(0)
                        Item1 = a(1)
                        ItemVal1 = a(2)
                    Case 2
                        AItem2 = a(0)
                        Item2 = a(1)
                        ItemVal2 = a(2)
                    Case 3
                        AItem3 = a(0)
                        Item3 = a(1)
                        ItemVal3 = a(2)
                    Case 4
                        AItem4 = a(0)
                        Item4 = a(1)
                        ItemVal4 = a(2)
                    Case 5
                        AItem5 = a(0)
                        Item5 = a(1)
                        ItemVal5 = a(2)
                    Case 6
                        AItem6 = a(0)
                        Item6 = a(1)
                        ItemVal6 = a(2)
                    Case 7
                        AItem7 = a(0)
                        Item7 = a(1)
                        ItemVal7 = a(2)
                End Select
                i = i + 1
            Loop
            MyStream.Close()
        End If
    End Sub
    ''' <summary>
    ''' The returned text is the current UTC time plus only the seconds part of the local UTC offset
    ''' for line0, then plus 5 hours 30 minutes, formatted as H:mm:ss. For example, 09:00:00 UTC
    ''' with a whole-minute offset gives 14:30:00.
    ''' </summary>
    Function FindTime(ByVal line0 As String) As String
        Dim tzinfo As TimeZone = TimeZone.CurrentTimeZone
        Dim ts As TimeSpan
        Dim dt As Date = Date.Now
        Dim utime As Date = Date.UtcNow
        ts = tzinfo.GetUtcOffset(line0)
        dt = utime.AddHours(ts.Hours)
        utime = Date.UtcNow
        ts = tzinfo.GetUtcOffset(line0)
        dt = utime.AddMinutes(ts.Minutes)
        utime = Date.UtcNow
        ts = tzinfo.GetUtcOffset(line0)
        dt = utime.AddSeconds(ts.Seconds)
        Dim convtime As Date = dt.AddHours(5)
        convtime = convtime.AddMinutes(30)
        convtime = convtime.AddSeconds(0)
        Dim str0 As String = convtime.ToString("H:mm:ss")
        Return str0
    End Function

    ''' <summary>
    ''' Fetches the feed and either builds the grid (when first is True) or refreshes the existing
    ''' rows. It then recolours the cells, updates the cost labels and, while exl is set, copies the
    ''' grid to Excel.
    ''' </summary>
    Private Sub ReadData()
        Try
            ' RWS and myscripts are rebuilt from RowStr on every call, so changes to RowStr take
            ' effect on the next tick.
            RWS = Split(RowStr, vbNewLine, , vbBinaryCompare)
            myscripts = RowStr.Replace(vbNewLine, ",")
            If myscripts.EndsWith(",") Then
                myscripts = myscripts.Substring(0, myscripts.Length - 1)
            End If
            urlstr = "http://www.marketfeed.example/app/M/ViewInfo2.aspx"
            newurlstr = urlstr & "?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord) & "&symbol=" & myscripts
            request = WebRequest.Create(newurlstr)
            response = request.GetResponse
            ' The grid data comes from the Data response header, not the body; the body's first
            ' line is only read into answer.
            headerdata = response.GetResponseHeader("Data")
            st = response.GetResponseStream()
            sr = New StreamReader(st)
            answer = sr.ReadLine
            answer = Trim(answer)
            sr.Close()
            ' An empty Data header leaves the grid, ipchange and cnt untouched.
            If headerdata <> "" Then
                headerdata = headerdata.Replace("<br />", vbLf)
                ' Rows inside the header are separated by <br /> tags, which become line feeds
                ' before the split.
                lines = headerdata.Split(ControlChars.Lf)
                l = UBound(lines)

                ' A data row needs at least three lines (index 2); fewer counts as a failed tick
                ' for the IP-change check.
                If l > 1 Then
                    cnt = 0
                    ipchange = False
                    If first = True Then
                        dgvmarket.Rows.Clear()
                        a = lines(1).Split(",")
                        k = 0
                        cols = (UBound(a) / 2) + 2
                        ' After three leading fields, each column comes as a value followed by a
                        ' status field. For the header Sym,Exp,Type,LTP,s,Chg,s the loop sets
                        ' headers 0 to 4 to Sym, Exp, Type, LTP and Chg.
                        For j = 0 To UBound(a) - 1
                            If j = 0 Or j = 1 Or j = 2 Then
                                dgvmarket.Columns(k).HeaderText = a(j)
                            Else
                                dgvmarket.Columns(k).HeaderText = a(j)
                                If a(j).ToLower = "ltp" Then ltpcol = k
                                ' Visual Basic allows changing j inside the For; together with
                                ' Next this skips the status field.
                                j = j + 1
                            End If
                            k = k + 1
                        Next
                        first = False
                        TotItem = 0
                        p = 0
                        x = 0
                        mycnt = 0

                        ' With saved keys, rows follow RWS order and keep only the lines whose
                        ' first three fields, joined by hyphens, match a key. For example, key
                        ' A-B-C matches a line starting A,B,C. The last RWS element is never
                        ' checked.
                        If RowStr <> Nothing Then
                            For x = 0 To UBound(RWS) - 1
                                For i = 2 To UBound(lines) - 1
                                    d = lines(i).Split(",")
                                    If RWS(x) = d(0) & "-" & d(1) & "-" & d(2) Then
                                        rs(p) = lines(i)
                                        p += 1
                                        mycnt = p
                                        Exit For
                                    End If
                                Next
                            Next
                        Else
                            ' Without saved keys, every data line is used in feed order, and its
                            ' key is recorded in TotalRows and RWS.
                            j = 0
                            For i = 2 To UBound(lines) - 1
                                d = lines(i).Split(",")
                                TotalRows(TotItem) = d(0) & "-" & d(1) & "-" & d(2)
                                TotItem += 1
                                rs(j) = lines(i)
                                RWS(j) = d(0) & "-" & d(1) & "-" & d(2)
                                mycnt = TotItem
                                j = j + 1
                            Next
                        End If
                        l = mycnt
                        ' Each chosen line becomes a grid row: b gets the shown values, and status
                        ' gets the code that follows each value, paired the same way as the
                        ' header.
                        For i = 0 To l - 1
                            a = rs(i).Split(",")
                            k = 0
                            For j = 0 To UBound(a) - 1
                                If j = 0 Or j = 1 Or j = 2 Then
                                    b(k) = a(j)
                                    k = k + 1
                                Else
                                    b(k) = a(j)
                                    j = j + 1
                                    status(i, k) = a(j)
                                    k = k + 1
                                End If
                            Next
                            ' A cost slot whose AItem equals the row's first field gets its NewVal
                            ' from that row's LTP value plus ItemVal; when several rows match, the
                            ' last one wins.
                            If AItem1 <> "" Then
                                If b(0) = AItem1 Then NewVal1 = b(ltpcol) + ItemVal1
                            End If
                            If AItem2 <> "" Then
                                If b(0) = AItem2 Then NewVal2 = b(ltpcol) + ItemVal2
                            End If
                            If AItem3 <> "" Then
                                If b(0) = AItem3 Then NewVal3 = b(ltpcol) + ItemVal3
                            End If
                            If AItem4 <> "" Then
                                If b(0) = AItem4 Then NewVal4 = b(ltpcol) + ItemVal4
                            End If
                            If AItem5 <> "" Then
                                If b(0) = AItem5 Then NewVal5 = b(ltpcol) + ItemVal5
                            End If
                            If AItem6 <> "" Then
                                If b(0) = AItem6 Then NewVal6 = b(ltpcol) + ItemVal6
                            End If
                            If AItem7 <> "" Then
                                If b(0) = AItem7 Then NewVal7 = b(ltpcol) + ItemVal7
                            End If

                            dgvmarket.Rows.Add(b)
                        Next
                    Else
                        ' For each grid row index from 0 to RowCount-2, the first feed line with
                        ' the same first three fields overwrites that row's cells and status
                        ' codes. Rows missing from the feed keep their old values.
                        For p = 2 To dgvmarket.RowCount
                            match = False
                            For i = 2 To UBound(lines) - 1
                                a = lines(i).Split(",")
                                k = 0
                                If a(0) = dgvmarket.Rows(p - 2).Cells(0).Value And a(1) = dgvmarket.Rows(p - 2).Cells(1).Value And a(2) = dgvmarket.Rows(p - 2).Cells(2).Value Then
                                    For j = 0 To UBound(a) - 1
                                        If j = 0 Or j = 1 Or j = 2 Then
                                            dgvmarket.Rows(p - 2).Cells(k).Value = a(j)
                                            k = k + 1
                                        Else
                                            dgvmarket.Rows(p - 2).Cells(k).Value = a(j)
                                            j = j + 1
                                            status(p - 2, k) = a(j)
                                            k = k + 1
                                        End If
                                    Next
                                    Exit For
                                End If
                            Next
                            ' Cost values are recomputed from the cells as they are now, so a row
                            ' that the feed skipped still feeds its old LTP value.
                            If AItem1 <> "" Then
                                If dgvmarket.Rows(p - 2).Cells(0).Value = AItem1 Then NewVal1 = dgvmarket.Rows(p - 2).Cells(ltpcol).Value + ItemVal1
                            End If
                            If AItem2 <> "" Then
                                If dgvmarket.Rows(p - 2).Cells(0).Value = AItem2 Then NewVal2 = dgvmarket.Rows(p - 2).Cells(ltpcol).Value + ItemVal2
                            End If
                            If AItem3 <> "" Then
                                If dgvmarket.Rows(p - 2).Cells(0).Value = AItem3 Then NewVal3 = dgvmarket.Rows(p - 2).Cells(ltpcol).Value + ItemVal3
                            End If
                            If AItem4 <> "" Then
                                If dgvmarket.Rows(p - 2).Cells(0).Value = AItem4 Then NewVal4 = dgvmarket.Rows(p - 2).Cells(ltpcol).Value + ItemVal4
                            End If
                            If AItem5 <> "" Then
                                If dgvmarket.Rows(p - 2).Cells(0).Value = AItem5 Then NewVal5 = dgvmarket.Rows(p - 2).Cells(ltpcol).Value + ItemVal5
                            End If
                            If AItem6 <> "" Then
                                If dgvmarket.Rows(p - 2).Cells(0).Value = AItem6 Then NewVal6 = dgvmarket.Rows(p - 2).Cells(ltpcol).Value + ItemVal6
                            End If
                            If AItem7 <> "" Then
                                If dgvmarket.Rows(p - 2).Cells(0).Value = AItem7 Then NewVal7 = dgvmarket.Rows(p - 2).Cells(ltpcol).Value + ItemVal7
                            End If
                        Next
                        dgvmarket.Refresh()
                    End If
                    ' Only columns 3 to cols-1 are coloured; any status other than 0, 1 or 2
                    ' leaves the cell's previous colours in place.
                    For i = 2 To dgvmarket.RowCount
                        For j = 3 To cols - 1
                            If status(i - 2, j) = 0 Then dgvmarket.Rows(i - 2).Cells(j).Style.BackColor = HighColor
                            If status(i - 2, j) = 0 Then dgvmarket.Rows(i - 2).Cells(j).Style.ForeColor = ForeHigh
                            If status(i - 2, j) = 1 Then dgvmarket.Rows(i - 2).Cells(j).Style.BackColor = LowColor
                            If status(i - 2, j) = 1 Then dgvmarket.Rows(i - 2).Cells(j).Style.ForeColor = ForeLow
                            If status(i - 2, j) = 2 Then dgvmarket.Rows(i - 2).Cells(j).Style.BackColor = MWBColor
                            If status(i - 2, j) = 2 Then dgvmarket.Rows(i - 2).Cells(j).Style.ForeColor = MWFColor
                        Next
                    Next
                    ' Labels are refreshed on every good reply, even when no row matched, so a
                    ' label keeps the last NewVal that was computed.
                    ShowRate(MDIMain.lblval1, AItem1, Item1, NewVal1)
                    ShowRate(MDIMain.lblval2, AItem2, Item2, NewVal2)
                    ShowRate(MDIMain.lblval3, AItem3, Item3, NewVal3)
                    ShowRate(MDIMain.lblval4, AItem4, Item4, NewVal4)
                    ShowRate(MDIMain.lblval5, AItem5, Item5, NewVal5)
                    ShowRate(MDIMain.lblval6, AItem6, Item6, NewVal6)
                    ShowRate(MDIMain.lblval7, AItem7, Item7, NewVal7)
                    rows = dgvmarket.Rows.Count
                    ' Grid row i goes to sheet row i+2 and column j to sheet column j+1, so cell
                    ' (0,0) is poked to R2C1, with a 1000 ms timeout per cell. A not connected
                    ' error turns export off and unchecks the menu; other errors are skipped.
                    If exl = True Then
                        For i = 0 To rows - 2
                            For j = 0 To cols
                                Try
                                    ddeClient_dgv.Poke("R" & i + 2 & "C" & j + 1, dgvmarket.Rows(i).Cells(j).Value.ToString, 1000)
                                Catch ex As Exception
                                    If ex.Message.Contains("not connected") Then
                                        exl = False
                                        mnuexcel.Checked = False
                                    End If
                                End Try
                            Next
                        Next
                    End If
                Else
                    ' Marks a reply that had header data but no data rows; cnt grows by one for
                    ' each such tick until a good reply resets it.
                    ipchange = True
                    cnt = cnt + 1
                End If
            End If

        Catch ex As Exception
            ' Errors go to the second status label instead of a dialog, so a failing tick does not
            ' block the timer.
            MDIMain.lblval2.Text = ex.Message
            Threading.Thread.Sleep(100)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the text item : newval, or clears the label when the slot has no AItem.
    ''' </summary>
    Private Sub ShowRate(ByVal lbl As ToolStripStatusLabel, ByVal aitem As String, ByVal item As String, ByVal newval As Single)
        If aitem <> "" Then lbl.Text = item & " : " & newval Else lbl.Text = ""
    End Sub

    ''' <summary>
    ''' Polling stops after five consecutive replies without data rows, and the message box is shown
    ''' once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ReadData()
        If ipchange = True And cnt >= 5 Then
            Timer1.Enabled = False
            MsgBox("Your IP Address Changed. Please Logout and Login again.", vbOKOnly, "IP Address Change")
        End If
    End Sub

    ''' <summary>
    ''' Only acts while export is off, so a second click on a checked menu does nothing. exl and the
    ''' check mark are set before the connection attempt.
    ''' </summary>
    Private Sub mnuexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuexcel.Click
        If exl = False Then
            exl = True
            mnuexcel.Checked = True
            Try
                ' dgvmarket is the synchronizing object for DDE callbacks; the advise on R2C1 uses
                ' format 1, hot mode and a 60-second timeout.
                ddeClient_dgv = New DdeClient("Excel", "Sheet1", dgvmarket)
                ddeClient_dgv.Connect()
                ddeClient_dgv.StartAdvise("R2C1", 1, True, 60000)
            Catch ex As Exception
                MsgBox("Excel not Opened.", vbOKOnly, "Open Excel")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A right click opens the context menu at the last position recorded by MouseMove, not at the
    ''' press point in e.
    ''' </summary>
    Private Sub dgvmarket_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvmarket.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(dgvmarket, New Point(x1, y1))
        End If
    End Sub

    ''' <summary>
    ''' Stores the pointer position in grid coordinates for the right-click menu.
    ''' </summary>
    Private Sub dgvmarket_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvmarket.MouseMove
        x1 = e.X
        y1 = e.Y
    End Sub

End Class
