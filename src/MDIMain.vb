''' <summary>
''' The application's main MDI window: on load it restores grid display settings from Settings.txt
''' and RowSettings.txt next to the application and opens the login form. Its menus open or re-show
''' tool forms held in shared module-level variables. They also let the user pick market-grid
''' colours, font and visible columns, and each choice is written straight back to Settings.txt. A
''' timer keeps the date and time labels current and shows any text another part of the program
''' places in Alert. Quitting asks for confirmation and, when logged in, saves settings and
''' credentials and calls the server's logout page before exiting; the flag field keeps that prompt
''' from running twice while the form closes.
''' </summary>
Public Class MDIMain

    ''' <summary>
    ''' True while a quit has not yet been confirmed. CloseApplication clears it before prompting,
    ''' so the FormClosing raised by its own Exit and Close calls passes through, and it sets it
    ''' back to True on No so FormClosing cancels.
    ''' </summary>
    Dim flag As Boolean
    ''' <summary>
    ''' The request, response, stream and reader fields are shared by the logout and alert handlers,
    ''' which each fill and close them in one call.
    ''' </summary>
    Dim request As System.Net.WebRequest
    Dim response As System.Net.HttpWebResponse
    Dim urlstr As String
    Dim newurlstr As String
    Dim ColRow, s1, answer As String
    Dim sr As System.IO.StreamReader
    Dim st As System.IO.Stream
    Dim curalert As String
    Dim i As Integer
    Dim o As Object
    ''' <summary>
    ''' Reused type converter for parsing and writing Font and Color values in the settings file.
    ''' </summary>
    Dim tc As System.ComponentModel.TypeConverter

    Private Sub MDIMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' On Yes, CloseApplication leaves flag False and the close goes ahead; on No it restores
        ' flag to True and the close is cancelled.
        If flag = True Then
            CloseApplication()
            If flag = True Then e.Cancel = True
        End If
    End Sub

    Private Sub MDIMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            flag = True
            ' Screen size is kept for sizing the maximized child grids and placing the index
            ' window.
            ScreenW = Screen.PrimaryScreen.Bounds.Width
            ScreenH = Screen.PrimaryScreen.Bounds.Height
            ' Menus that need a session stay disabled at start; nothing in this form enables them
            ' again.
            ViewMenu.Enabled = False
            SettingsMenu.Enabled = False
            mnuBhav.Enabled = False
            mnuAlerts.Enabled = False
            mnuchangepassword.Enabled = False
            mnuindexview.Enabled = False
            Panel1.Hide()

            AppPath = Application.StartupPath
            ' Strips "\bin\debug" case-insensitively, so a run from the build folder reads
            ' settings from the project folder, e.g. C:\App\bin\Debug becomes C:\App.
            AppPath = Replace(AppPath, "\bin\debug", "", , , CompareMethod.Text)
            RestoreFromFile()

            lbldate.Text = "Date---" & Now.ToShortDateString
            lbltime.Text = "Time---" & Now.ToLongTimeString
            Login = New frmLogin
            Login.Show()

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, , "Error in Main Load")
        End Try

    End Sub

    ''' <summary>
    ''' Reads Settings.txt line by line in the same order SaveToFile writes it: font, grid fore
    ''' colour, grid back colour, high, low, fore-high, fore-low, then the column list. An empty
    ''' line, or a missing one (ReadLine gives Nothing, which VB compares equal to ""), falls back
    ''' to that entry's default.
    ''' </summary>
    Sub RestoreFromFile()
        Try
            Dim rdr As System.IO.StreamReader
            Dim fi As System.IO.FileInfo
            fi = New System.IO.FileInfo(AppPath & "\Settings.txt")
            If fi.Exists Then
                rdr = New System.IO.StreamReader(AppPath & "\Settings.txt")

                s1 = rdr.ReadLine
                If s1 <> "" Then
                    tc = System.ComponentModel.TypeDescriptor.GetConverter(GetType(System.Drawing.Font))
                    MWFont = DirectCast(tc.ConvertFrom(s1), System.Drawing.Font)
                Else
                    MWFont = New Font("Verdana", 12, FontStyle.Regular)
                End If

                s1 = rdr.ReadLine
                If s1 <> "" Then
                    ' The back, high, low, fore-high and fore-low lines below reuse this converter
                    ' rather than fetching it again.
                    tc = System.ComponentModel.TypeDescriptor.GetConverter(GetType(System.Drawing.Color))
                    MWFColor = CType(tc.ConvertFrom(s1), System.Drawing.Color)
                Else
                    MWFColor = Color.Black
                End If

                s1 = rdr.ReadLine
                If s1 <> "" Then
                    MWBColor = CType(tc.ConvertFrom(s1), System.Drawing.Color)
                Else
                    MWBColor = Color.White
                End If

                s1 = rdr.ReadLine
                If s1 <> "" Then
                    HighColor = CType(tc.ConvertFrom(s1), System.Drawing.Color)
                Else
                    HighColor = Color.Green
                End If

                s1 = rdr.ReadLine
                If s1 <> "" Then
                    LowColor = CType(tc.ConvertFrom(s1), System.Drawing.Color)
                Else
                    LowColor = Color.Red
                End If

                s1 = rdr.ReadLine
                If s1 <> "" Then
                    ForeHigh = CType(tc.ConvertFrom(s1), System.Drawing.Color)
                Else
                    ForeHigh = Color.White
                End If

                s1 = rdr.ReadLine
                If s1 <> "" Then
                    ForeLow = CType(tc.ConvertFrom(s1), System.Drawing.Color)
                Else
                    ForeLow = Color.White
                End If

                ' StrCol is the quoted, comma-separated list of visible column headers built by
                ' OK_Click.
                StrCol = rdr.ReadLine

                rdr.Close()
            Else
                ' Without a settings file the grid defaults to white text on black, the reverse of
                ' the defaults used for empty lines in an existing file.
                MWFont = New Font("Verdana", 12, FontStyle.Regular)
                MWFColor = Color.White
                MWBColor = Color.Black
                HighColor = Color.Green
                LowColor = Color.Red
                ForeHigh = Color.White
                ForeLow = Color.White

            End If

            fi = New System.IO.FileInfo(AppPath & "\RowSettings.txt")
            If fi.Exists Then
                rdr = New System.IO.StreamReader(AppPath & "\RowSettings.txt")
                RowStr = rdr.ReadToEnd
                ' Splitting on CRLF gives one entry per line; a trailing CRLF leaves an empty last
                ' entry, e.g. "A" CRLF "B" CRLF gives A, B and "".
                RWS = Split(RowStr, vbCrLf, , CompareMethod.Binary)
                rdr.Close()

            End If

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, , "Error in Restore Setting")
        End Try

    End Sub

    ''' <summary>
    ''' Font and row fore/back colours are taken from the live market grid, not from MWFont,
    ''' MWFColor and MWBColor, so the market watch form must exist when this runs. The Using block
    ''' closes the writer even if a write fails.
    ''' </summary>
    Sub SaveToFile()

        Try
            Using wtr As New System.IO.StreamWriter(AppPath & "\Settings.txt")


            tc = System.ComponentModel.TypeDescriptor.GetConverter(GetType(System.Drawing.Font))
            s1 = tc.ConvertToString(MarketWatch.dgvmarket.Font)
            wtr.WriteLine(s1)

            tc = System.ComponentModel.TypeDescriptor.GetConverter(GetType(System.Drawing.Color))
            s1 = tc.ConvertToString(MarketWatch.dgvmarket.RowsDefaultCellStyle.ForeColor)
            wtr.WriteLine(s1)

            s1 = tc.ConvertToString(MarketWatch.dgvmarket.RowsDefaultCellStyle.BackColor)
            wtr.WriteLine(s1)

            s1 = tc.ConvertToString(HighColor)
            wtr.WriteLine(s1)

            s1 = tc.ConvertToString(LowColor)
            wtr.WriteLine(s1)

            s1 = tc.ConvertToString(ForeHigh)
            wtr.WriteLine(s1)

            s1 = tc.ConvertToString(ForeLow)
            wtr.WriteLine(s1)

            wtr.WriteLine(StrCol)

            End Using

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, , "Error in Save Setting")
        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        lbldate.Text = "Date---" & Now.ToShortDateString
        lbltime.Text = "Time---" & Now.ToLongTimeString

        ' Alert is handed over through a shared variable; clearing it before showing means each
        ' posted text opens one message window.
        If Alert <> "" Then
            GMessage = Alert
            Alert = ""
            Message = New frmMessage
            Message.Text = "Alert"
            Message.Show()
        End If

    End Sub

    ''' <summary>
    ''' If the login form is open it is brought forward; if it was never made or has been closed
    ''' (disposed) a new one is created. The other tool-window menus follow the same pattern.
    ''' </summary>
    Private Sub mnuconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuconnect.Click
        If IsNothing(Login) = False Then
            If Login.IsDisposed = False Then
                Login.Show()
                Login.BringToFront()
            Else
                Login = New frmLogin
                Login.Show()
            End If
        Else
            Login = New frmLogin
            Login.Show()
        End If
        
    End Sub

    Private Sub mnuexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuexit.Click
        flag = True
        CloseApplication()
    End Sub

    Private Sub CloseApplication()
        Dim exitProgram As String
        Try
            If flag = True Then
                flag = False

                ' A No answer restores flag and leaves, so FormClosing cancels any close that
                ' started this.
                exitProgram = MessageBox.Show("Are You Sure Want To Quit From This Application ?", "Lorlenor Live View", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If exitProgram = vbNo Then
                    flag = True
                    Exit Sub
                End If

                If LoggedIn = True Then
                    ' Failures while stopping the grid timer, storing the user name and password
                    ' under the per-user application registry key, or saving settings are
                    ' swallowed so logout still runs.
                    Try
                        MarketWatch.Timer1.Enabled = False
                        LoggedIn = False
                        System.Windows.Forms.Application.UserAppDataRegistry.SetValue("User", UName)
                        System.Windows.Forms.Application.UserAppDataRegistry.SetValue("Pass", PWord)
                        SaveToFile()
                    Catch ex As Exception

                    End Try
                    urlstr = "http://www.liveview.example/M/Logout.aspx"
                    newurlstr = urlstr & "?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord)
                    request = System.Net.HttpWebRequest.Create(newurlstr)
                    response = request.GetResponse
                    st = response.GetResponseStream
                    sr = New System.IO.StreamReader(st)
                    ' Only the first line of the logout reply is checked, case-insensitively, for
                    ' "successful"; any other reply exits silently.
                    answer = sr.ReadLine
                    answer = Trim(answer)
                    sr.Close()
                    If answer.ToLower.Contains("successful") = True Then
                        MsgBox("Successfully Logged Out.", , "Logged Out")
                    End If
                End If

                ' With flag now False, the FormClosing raised by these calls does not prompt
                ' again.
                Application.Exit()
                Application.ExitThread()

                Me.Close()

                Application.Exit()
                Application.ExitThread()
                Me.Close()

            End If
        Catch ex As Exception
            ' A network or other failure during logout is reported, and the application still
            ' exits.
            MsgBox(ex.Message & vbCrLf & ex.StackTrace, , "Error in Exit")
            Application.Exit()

        End Try
    End Sub

    Private Sub mnuaboutus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuaboutus.Click
        If IsNothing(AbtUs) = False Then
            If AbtUs.IsDisposed = False Then
                AbtUs.Show()
                AbtUs.BringToFront()
            Else
                AbtUs = New frmAboutUs

                AbtUs.Show()
            End If
        Else
            AbtUs = New frmAboutUs
            AbtUs.Show()
        End If
       
    End Sub

    ''' <summary>
    ''' The market watch and small view are the only forms here made MDI children; they are
    ''' maximized and sized to the primary screen each time the menu is used.
    ''' </summary>
    Private Sub mnumarketwatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnumarketwatch.Click

        If IsNothing(MarketWatch) = False Then
            If MarketWatch.IsDisposed = False Then
                MarketWatch.Show()
                MarketWatch.BringToFront()
            Else
                MarketWatch = New frmMarketWatch
                MarketWatch.MdiParent = Me
                MarketWatch.Show()
            End If
        Else
            MarketWatch = New frmMarketWatch
            MarketWatch.MdiParent = Me
            MarketWatch.Show()

        End If
        MarketWatch.WindowState = FormWindowState.Maximized
        MarketWatch.Width = ScreenW
        MarketWatch.Height = ScreenH
    End Sub

    Private Sub mnuforecolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuforecolor.Click
        ' The dialog is seeded with the current colour and its result is not checked; Cancel
        ' leaves that colour in the dialog, so the same value is reapplied and saved.
        ColorDialog1.Color = MWFColor
        ColorDialog1.ShowDialog()
        MarketWatch.dgvmarket.RowsDefaultCellStyle.ForeColor = ColorDialog1.Color
        MWFColor = ColorDialog1.Color
        ' Besides the grid rows, this also sets the main window's own fore colour.
        Me.ForeColor = ColorDialog1.Color
        SaveToFile()
    End Sub

    Private Sub mnubackcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubackcolor.Click
        ColorDialog1.Color = MWBColor
        ColorDialog1.ShowDialog()
        MarketWatch.dgvmarket.RowsDefaultCellStyle.BackColor = ColorDialog1.Color
        MWBColor = ColorDialog1.Color
        Me.BackColor = ColorDialog1.Color
        SaveToFile()
    End Sub

    ''' <summary>
    ''' The high and low colours are only stored and saved here; nothing in this handler repaints
    ''' the grid.
    ''' </summary>
    Private Sub mnuhigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuhigh.Click
        ColorDialog1.Color = HighColor
        ColorDialog1.ShowDialog()
        HighColor = ColorDialog1.Color
        SaveToFile()
    End Sub

    Private Sub mnulow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnulow.Click
        ColorDialog1.Color = LowColor
        ColorDialog1.ShowDialog()
        LowColor = ColorDialog1.Color
        SaveToFile()
    End Sub

    Private Sub mnufont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnufont.Click
        Dim h As Integer
        FontDialog1.Font = MWFont
        FontDialog1.ShowDialog()
        MarketWatch.dgvmarket.Font = FontDialog1.Font
        MWFont = FontDialog1.Font
        ' Fonts larger than 20 points get a row height of the rounded size plus 45%, e.g. 24 gives
        ' 24 + 1080/100 = 34.8, rounded to 35; smaller fonts use a fixed height of 22. RowTemplate
        ' sets the height for rows added after this.
        If MarketWatch.dgvmarket.Font.Size > 20 Then
            h = CInt(MarketWatch.dgvmarket.Font.Size)
            MarketWatch.dgvmarket.RowTemplate.Height = CInt(h + (h * 45) / 100)
        Else
            MarketWatch.dgvmarket.RowTemplate.Height = 22
        End If
        SaveToFile()
    End Sub

    ''' <summary>
    ''' Shows the column chooser with every grid column listed and checked, and clears StrCol so
    ''' OK_Click rebuilds it from the checked items.
    ''' </summary>
    Private Sub mnucolumns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnucolumns.Click
        Panel1.Show()
        Label1.Text = "Columns"
        ColRow = "Columns"
        StrCol = ""
        chklst1.Items.Clear()
        For i = 0 To MarketWatch.dgvmarket.Columns.Count - 1
            chklst1.Items.Add(MarketWatch.dgvmarket.Columns(i).HeaderText, True)
        Next i


    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok1.Click
        If ColRow = "Columns" Then
            ' Builds a list such as 'Open','High'; the quotes make the Contains test below match
            ' whole header text, so 'Open' does not match a column headed Opening.
            For Each o In chklst1.CheckedIndices
                If StrCol = "" Then
                    StrCol = "'" & chklst1.Items.Item(o) & "'"
                Else
                    StrCol = StrCol & ",'" & chklst1.Items.Item(o) & "'"
                End If
            Next
            ' With nothing checked StrCol stays empty and column visibility is left as it was,
            ' though the empty list is still saved.
            If StrCol <> Nothing Then
                ' All columns are hidden first, then only those whose header text appears quoted
                ' in StrCol are shown again; columns sharing a header are shown together.
                For i = 0 To MarketWatch.dgvmarket.Columns.Count - 1
                    MarketWatch.dgvmarket.Columns(i).Visible = False
                Next
                For i = 0 To MarketWatch.dgvmarket.Columns.Count - 1
                    If StrCol.Contains("'" & MarketWatch.dgvmarket.Columns(i).HeaderText & "'") Then
                        MarketWatch.dgvmarket.Columns(i).Visible = True
                    End If
                Next
            End If
        End If
        Panel1.Hide()
        SaveToFile()
    End Sub

    Private Sub mnurows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnurows.Click
        If IsNothing(RSetting) = False Then
            If RSetting.IsDisposed = False Then
                RSetting.Show()
                RSetting.BringToFront()
            Else
                RSetting = New frmRowSetting
                RSetting.Show()
            End If
        Else
            RSetting = New frmRowSetting
            RSetting.Show()

        End If

    End Sub

  
    Private Sub mnuforehigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuforehigh.Click
        ColorDialog1.Color = ForeHigh
        ColorDialog1.ShowDialog()
        ForeHigh = ColorDialog1.Color
        SaveToFile()
    End Sub

    Private Sub mnuforelow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuforelow.Click
        ColorDialog1.Color = ForeLow
        ColorDialog1.ShowDialog()
        ForeLow = ColorDialog1.Color
        SaveToFile()
    End Sub

    Private Sub mnucostingrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucostingrate.Click
        If IsNothing(CostingRate) = False Then
            If CostingRate.IsDisposed = False Then
                CostingRate.Show()
                CostingRate.BringToFront()
            Else
                CostingRate = New frmCostingRate
                CostingRate.Show()
            End If
        Else
            CostingRate = New frmCostingRate
            CostingRate.Show()
        End If
    End Sub

    Private Sub mnualert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnualert.Click
        Try
            ' The user name and password are escaped into the query string; the whole reply is
            ' read, each "<br />" becomes a line feed, and the text reaches the new message window
            ' through GMessage.
            urlstr = "http://www.liveview.example/M/Alerts/GetAllAlerts.aspx"
            newurlstr = urlstr & "?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord)
            request = System.Net.HttpWebRequest.Create(newurlstr)
            response = request.GetResponse
            st = response.GetResponseStream
            sr = New System.IO.StreamReader(st)
            answer = sr.ReadToEnd
            answer = Trim(answer)
            sr.Close()
            If answer.Contains("<br />") = True Then
                answer = answer.Replace("<br />", vbLf)

            End If
            GMessage = answer
            Message = New frmMessage
            Message.Text = "Alert Messages"
            Message.Show()
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, , "Error")
        End Try
    End Sub

    Private Sub mnualertsmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnualertsmall.Click
        Try
            ' Same flow as the full alert list, but against the shorter alert page and with its
            ' own window title.
            urlstr = "http://www.liveview.example/M3/Alerts/GetAllAlertssms.aspx"
            newurlstr = urlstr & "?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord)
            request = System.Net.HttpWebRequest.Create(newurlstr)
            response = request.GetResponse
            st = response.GetResponseStream
            sr = New System.IO.StreamReader(st)
            answer = sr.ReadToEnd
            answer = Trim(answer)
            sr.Close()
            If answer.Contains("<br />") = True Then
                answer = answer.Replace("<br />", vbLf)

            End If
            GMessage = answer
            Message = New frmMessage
            Message.Text = "Alert Messages Small"
            Message.Show()
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, , "Error")
        End Try
    End Sub

    Private Sub mnuhajir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuhajir.Click

        If IsNothing(HajirBhav) = False Then
            If HajirBhav.IsDisposed = False Then
                HajirBhav.Show()
                HajirBhav.BringToFront()
            Else
                HajirBhav = New frmHazir
                HajirBhav.Show()
            End If
        Else
            HajirBhav = New frmHazir
            HajirBhav.Show()
        End If

    End Sub

    Private Sub mnubazaar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubazaar.Click
        If IsNothing(BazaarBhav) = False Then
            If BazaarBhav.IsDisposed = False Then
                BazaarBhav.Show()
                BazaarBhav.BringToFront()
            Else
                BazaarBhav = New frmBazaar
                BazaarBhav.Show()
            End If
        Else
            BazaarBhav = New frmBazaar
            BazaarBhav.Show()
        End If
       
    End Sub

    Private Sub mnusmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusmall.Click

        If IsNothing(SmallView) = False Then
            If SmallView.IsDisposed = False Then
                SmallView.Show()
                SmallView.BringToFront()
            Else
                SmallView = New frmSmallView
                SmallView.MdiParent = Me
                SmallView.Show()
            End If
        Else
            SmallView = New frmSmallView
            SmallView.MdiParent = Me
            SmallView.Show()

        End If
        SmallView.WindowState = FormWindowState.Maximized
        SmallView.Width = ScreenW
        SmallView.Height = ScreenH

    End Sub

    Private Sub mnuchangepassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuchangepassword.Click
        If IsNothing(ChPassword) = False Then
            If ChPassword.IsDisposed = False Then
                ChPassword.Show()
                ChPassword.BringToFront()
            Else
                ChPassword = New frmChangePassword
                ChPassword.Show()
            End If
        Else
            ChPassword = New frmChangePassword
            ChPassword.Show()
        End If

    End Sub

    Private Sub mnuindexview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuindexview.Click
        If IsNothing(IndexInfo) = False Then
            If IndexInfo.IsDisposed = False Then
                IndexInfo.Show()
                IndexInfo.BringToFront()
            Else
                IndexInfo = New frmIndexView
                ' Places the index window 253 pixels in from the right edge of the primary screen,
                ' 20 from the top, e.g. x = 1113 on a 1366-pixel-wide screen.
                IndexInfo.Location = New Point(ScreenW - 253, 20)
                IndexInfo.Show()
            End If
        Else
            IndexInfo = New frmIndexView
            IndexInfo.Location = New Point(ScreenW - 253, 20)
            IndexInfo.Show()
        End If

        
    End Sub

End Class
