' Stand-in for the servers that Lorlenor Live View asks (www.liveview.example, www.marketfeed.example,
' www.quotes-server.example), which can't be had here. The client reaches it as its HTTP proxy
' (http_proxy=http://127.0.0.1:PORT), so the paths of its requests are the servers' own.
' Every answer is computed from the text files in the data folder:
'   users.txt    name,password             (rewritten when a password changes)
'   symbols.txt  type,symbol,expiry,exchange,price
'   alerts.txt   full text|short text      (read on each request: an appended line is a new alert)
' Prices move a little on each request that shows them.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Web

Public Class LiveViewServer
    Private Class Symbol
        Public Type, Key As String
        Public Ltp, Open, High, Low, Close As Single
    End Class

    Private ReadOnly listener As TcpListener
    Private ReadOnly folder As String
    Private ReadOnly passwords As New Dictionary(Of String, String)
    Private ReadOnly loggedIn As New HashSet(Of String)
    Private ReadOnly excelUsers As New HashSet(Of String)
    Private ReadOnly alertsSent As New Dictionary(Of String, Integer)
    Private ReadOnly symbols As New List(Of Symbol)
    Private ReadOnly lastSent As New Dictionary(Of String, Single())
    Private ReadOnly rnd As New Random

    Public Sub New(ByVal folder As String, ByVal port As Integer)
        Me.folder = folder
        For Each line As String In ReadLines("users.txt")
            Dim f As String() = line.Split(","c)
            passwords(f(0)) = f(1)
        Next
        For Each line As String In ReadLines("symbols.txt")
            Dim f As String() = line.Split(","c)
            Dim price As Single = Single.Parse(f(4), CultureInfo.InvariantCulture)
            symbols.Add(New Symbol With {.Type = f(0), .Key = f(1) & "-" & f(2) & "-" & f(3),
                .Ltp = price, .Open = price, .High = price, .Low = price, .Close = price})
        Next
        listener = New TcpListener(IPAddress.Loopback, port)
    End Sub

    Public Sub Start()
        listener.Start()
        listener.BeginAcceptTcpClient(AddressOf OnClient, Nothing)
    End Sub

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    ' The vendor's paid Export To Excel add-on: off for every user; only a test's own call turns it on.
    Public Sub SetExcelEnabled(ByVal user As String, ByVal enabled As Boolean)
        SyncLock Me
            If enabled Then excelUsers.Add(user) Else excelUsers.Remove(user)
        End SyncLock
    End Sub

    Private Function ReadLines(ByVal name As String) As List(Of String)
        Return File.ReadAllLines(Path.Combine(folder, name)).Where(Function(l) l.Trim <> "").ToList
    End Function

    ' One request a connection: the request line (proxy form, "GET http://host/path?query HTTP/1.1"),
    ' the headers, which are passed over, then the answer with "Connection: close".
    Private Sub OnClient(ByVal ar As IAsyncResult)
        Dim client As TcpClient
        Try
            client = listener.EndAcceptTcpClient(ar)
            listener.BeginAcceptTcpClient(AddressOf OnClient, Nothing)
        Catch ex As Exception
            Return
        End Try
        Using client
            Dim stream As NetworkStream = client.GetStream
            Dim reader As New StreamReader(stream)
            Dim target As String = reader.ReadLine().Split(" "c)(1)
            Do While reader.ReadLine() <> ""
            Loop
            Dim url As New Uri(New Uri("http://localhost/"), target)
            Dim headers As New Dictionary(Of String, String)
            Dim body, status As String
            SyncLock Me
                status = "200 OK"
                body = Answer(url.AbsolutePath.ToLowerInvariant, HttpUtility.ParseQueryString(url.Query), headers, status)
            End SyncLock
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
            Dim head As String = "HTTP/1.1 " & status & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf &
                String.Concat(headers.Select(Function(h) h.Key & ": " & h.Value & vbCrLf)) &
                "Content-Length: " & bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
            stream.Write(Encoding.ASCII.GetBytes(head), 0, head.Length)
            stream.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    Private Function Answer(ByVal page As String, ByVal q As Specialized.NameValueCollection, ByVal headers As Dictionary(Of String, String), ByRef status As String) As String
        Dim user As String = If(q("username"), "")
        Dim valid As Boolean = passwords.ContainsKey(user) AndAlso passwords(user) = q("password")
        Dim refusal As String = If(Not valid, "Invalid User Name or Password.", If(loggedIn.Contains(user), Nothing, "User is not Logged In."))
        Select Case page
            Case "/m/login.aspx"
                If Not valid Then Return refusal
                loggedIn.Add(user)
                Return "Login successful."
            Case "/quotes/m/gettype.aspx"
                Return If(passwords.ContainsKey(user), String.Join(",", Types), "")
        End Select
        If refusal IsNot Nothing Then
            If page = "/app/m/viewinfo2.aspx" Then headers("Data") = refusal
            Return If(page = "/m/alerts/getnewalerts.aspx", "", If(page = "/app/m/excelenable.aspx", "False", refusal))
        End If
        Select Case page
            Case "/m/logout.aspx"
                loggedIn.Remove(user)
                Return "Logout successful."
            Case "/m/changepassword.aspx"
                If If(q("newpassword"), "") = "" Then Return "New Password is empty."
                passwords(user) = q("newpassword")
                File.WriteAllLines(Path.Combine(folder, "users.txt"), passwords.Select(Function(p) p.Key & "," & p.Value))
                Return "Password changed successfully."
            Case "/m/alerts/getallalerts.aspx", "/m3/alerts/getallalertssms.aspx"
                Dim part As Integer = If(page.StartsWith("/m3/"), 1, 0)
                Return String.Join("<br />", ReadLines("alerts.txt").Select(Function(l) l.Split("|"c)(part)))
            Case "/m/alerts/getnewalerts.aspx"
                Dim alerts As List(Of String) = ReadLines("alerts.txt")
                Dim sent As Integer = 0
                alertsSent.TryGetValue(user, sent)
                alertsSent(user) = alerts.Count
                Return String.Join("<br />", alerts.Skip(sent).Select(Function(l) l.Split("|"c)(0)))
            Case "/app/m/excelenable.aspx"
                Return If(excelUsers.Contains(user), "True", "False")
            Case "/app/m/viewinfo2.aspx"
                headers("Data") = ViewInfo(user, If(q("symbol"), ""))
                Return "OK"
            Case "/quotes/m/getsymbols1.aspx"
                Return String.Join(",", symbols.Where(Function(s) s.Type = q("type")).Select(Function(s) s.Key))
            Case "/quotes/m3/getsymbols.aspx"
                Return String.Join(",", Types)
            Case "/quotes/m3/mviewinfo.aspx"
                Return Lines(symbols.Where(Function(s) s.Type = q("Group")), Function(s) s.Key & "  LTP " & Num(s.Ltp) & "  H " & Num(s.High) & "  L " & Num(s.Low))
            Case "/quotes/m3/hajirbhav.aspx"
                Return Lines(symbols, Function(s) s.Key & " : " & Num(s.Ltp))
            Case "/quotes/m3/bazaarbhav.aspx"
                Return Lines(symbols, Function(s) s.Key & " : " & Num(Bid(s)) & " / " & Num(Ask(s)))
            Case "/app/m/indexinfo.aspx"
                Return Lines(symbols.Where(Function(s) s.Type = "INDEX"), Function(s) s.Key.Split("-"c)(0) & " : " & Num(s.Ltp) & " (" & Num(s.Ltp - s.Close) & ")")
        End Select
        status = "404 Not Found"
        Return "Not found."
    End Function

    Private Function Types() As IEnumerable(Of String)
        Return symbols.Select(Function(s) s.Type).Distinct
    End Function

    ' The rates of these symbols, a line each, each after a move; `<br />` ends every line.
    Private Function Lines(ByVal shown As IEnumerable(Of Symbol), ByVal text As Func(Of Symbol, String)) As String
        Return String.Concat(shown.Select(Function(s) text(Move(s)) & "<br />"))
    End Function

    Private Function Move(ByVal s As Symbol) As Symbol
        s.Ltp = CSng(Math.Round(s.Ltp * (1 + (rnd.Next(7) - 3) / 2000.0), 2))
        s.High = Math.Max(s.High, s.Ltp)
        s.Low = Math.Min(s.Low, s.Ltp)
        Return s
    End Function

    Private Shared Function Bid(ByVal s As Symbol) As Single
        Return CSng(Math.Round(s.Ltp * 0.9995, 2))
    End Function

    Private Shared Function Ask(ByVal s As Symbol) As Single
        Return CSng(Math.Round(s.Ltp * 1.0005, 2))
    End Function

    Private Shared Function Num(ByVal v As Single) As String
        Return v.ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    ' The Data header of ViewInfo2: the time, the column heads, then a line per requested key (all keys
    ' when none is asked) with each value and its move since this user's last answer: 0 up, 1 down, 2 same.
    Private Function ViewInfo(ByVal user As String, ByVal keys As String) As String
        Dim shown As IEnumerable(Of Symbol) = symbols
        If keys <> "" Then shown = keys.Split(","c).Select(Function(k) symbols.Find(Function(s) s.Key = k)).Where(Function(s) s IsNot Nothing)
        Dim data As String = "Time " & DateTime.Now.ToString("HH:mm:ss") & "<br />" &
            "Symbol,Expiry,Exchange,Bid,,Ask,,LTP,,High,,Low,,Open,,Close,,<br />"
        Return data & Lines(shown, Function(s) Row(user, s))
    End Function

    Private Function Row(ByVal user As String, ByVal s As Symbol) As String
        Dim values As Single() = {Bid(s), Ask(s), s.Ltp, s.High, s.Low, s.Open, s.Close}
        Dim last As Single() = Nothing
        lastSent.TryGetValue(user & "|" & s.Key, last)
        lastSent(user & "|" & s.Key) = values
        Dim line As String = s.Key.Replace("-", ",") & ","
        For i As Integer = 0 To values.Length - 1
            Dim status As Integer = If(last Is Nothing OrElse last(i) = values(i), 2, If(values(i) > last(i), 0, 1))
            line &= Num(values(i)) & "," & status & ","
        Next
        Return line
    End Function
End Class
