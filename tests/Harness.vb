' Runs the program as its start does (My.MyApplication) on a UI thread of its own, against the stand-in
' server (stubs/LiveViewServer) started in this process on a free port of this machine and set as the
' proxy, and lets a test act on its windows and answer its message boxes.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Client_Application1

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Public Class RunningApp
    Implements IDisposable

    Public Shared ReadOnly Server As LiveViewServer.LiveViewServer
    Public Shared ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "liveview-" & Guid.NewGuid.ToString("N"))
    Public Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    Public Main As MDIMain
    Private ReadOnly app As Global.Client_Application1.My.MyApplication
    Private ReadOnly uiThread As Thread

    Shared Sub New()
        Directory.CreateDirectory(DataFolder)
        For Each f As String In Directory.GetFiles(Path.Combine(Folder, "data"))
            File.Copy(f, Path.Combine(DataFolder, Path.GetFileName(f)))
        Next
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Server = New LiveViewServer.LiveViewServer(DataFolder, port)
        Server.Start()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
        Environment.CurrentDirectory = Folder
    End Sub

    ' Starts the program as a new process would, its module's globals at their defaults; fresh, its settings files are removed first. Returns once the Login window shows.
    Public Sub New(Optional ByVal fresh As Boolean = True)
        If fresh Then
            For Each name As String In {"Settings.txt", "RowSettings.txt", "CostSettings.txt", "Excel-Sheet1.csv"}
                File.Delete(Path.Combine(Folder, name))
            Next
        End If
        For Each f As FieldInfo In GetType(MainModule).GetFields(BindingFlags.Public Or BindingFlags.Static)
            If f.FieldType.IsArray Then
                f.SetValue(Nothing, Array.CreateInstance(f.FieldType.GetElementType, DirectCast(f.GetValue(Nothing), Array).Length))
            Else
                f.SetValue(Nothing, If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing))
            End If
        Next
        app = New Global.Client_Application1.My.MyApplication
        uiThread = New Thread(Sub() app.Run(New String() {}))
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        WaitFor(Function() app.ApplicationContext.MainForm IsNot Nothing AndAlso app.ApplicationContext.MainForm.IsHandleCreated)
        Main = DirectCast(app.ApplicationContext.MainForm, MDIMain)
        WaitFor(Function() UI(Function() MainModule.Login IsNot Nothing AndAlso MainModule.Login.Visible))
    End Sub

    ' Runs f on the UI thread and returns its value.
    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        Return DirectCast(Main.Invoke(f), T)
    End Function

    ' Starts a on the UI thread without waiting for it (it may open a modal box).
    Public Sub Post(ByVal a As Action)
        Main.BeginInvoke(a)
    End Sub

    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 15)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException("Condition not met in " & seconds & " s")
            Thread.Sleep(100)
        Loop
    End Sub

    Public Function Forms(Of T As Form)() As List(Of T)
        Return UI(Function() Application.OpenForms.OfType(Of T).ToList)
    End Function

    ' Waits for a message box, clicks its button with that text and returns "title: message".
    Public Function Answer(Optional ByVal button As String = "OK") As String
        Dim said As String = Nothing
        WaitFor(Function()
                    said = UI(Function()
                                  For Each box As Form In Application.OpenForms
                                      If box.GetType.Name <> "MessageBoxForm" Then Continue For
                                      Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
                                      Dim buttons As Button() = box.GetType.GetField("buttons", flags).GetValue(box)
                                      buttons.First(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = button).PerformClick()
                                      Return box.Text & ": " & box.GetType.GetField("msgbox_text", flags).GetValue(box)
                                  Next
                                  Return Nothing
                              End Function)
                    Return said IsNot Nothing
                End Function)
        Return said
    End Function

    Public ReadOnly Property Running As Boolean
        Get
            Return uiThread.IsAlive
        End Get
    End Property

    Public Sub SignIn(ByVal user As String, ByVal password As String, Optional ByVal wait As Boolean = True)
        Post(Sub()
                 MainModule.Login.txtusername.Text = user
                 MainModule.Login.txtpassword.Text = password
                 MainModule.Login.cmdlogin.PerformClick()
             End Sub)
        If wait Then WaitFor(Function() UI(Function() LoggedIn AndAlso MainModule.Login.IsDisposed))
    End Sub

    ' The user's password in the stand-in's users.txt.
    Public Shared Function Password(ByVal user As String) As String
        Return File.ReadAllLines(Path.Combine(DataFolder, "users.txt")).First(Function(l) l.StartsWith(user & ",")).Substring(user.Length + 1)
    End Function

    ' Logs in and opens Market → MarketWatch, with these keys in RowSettings.txt; returns once the grid is filled.
    Public Function OpenMarketWatch(ByVal user As String, ByVal ParamArray keys As String()) As frmMarketWatch
        File.WriteAllText(Path.Combine(Folder, "RowSettings.txt"), String.Concat(keys.Select(Function(k) k & vbCrLf)))
        SignIn(user, Password(user))
        Post(Sub() Main.mnumarketwatch.PerformClick())
        WaitFor(Function() UI(Function() MarketWatch IsNot Nothing AndAlso MarketWatch.dgvmarket.RowCount > keys.Length))
        Return UI(Function() MarketWatch)
    End Function

    ' The grid's data rows, each as its filled cells' texts joined by commas.
    Public Function Grid() As List(Of String)
        Return UI(Function() MarketWatch.dgvmarket.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
            Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)).TrimEnd(","c)).ToList)
    End Function

    ' Quits through Login → Exit, answering Yes and then any other box, as a user would.
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not uiThread.IsAlive Then Return
        Post(Sub() Main.mnuexit.PerformClick())
        Dim deadline As Date = Now.AddSeconds(20)
        Do While uiThread.IsAlive AndAlso Now < deadline
            Try
                UI(Function()
                       For Each box As Form In Application.OpenForms
                           If box.GetType.Name = "MessageBoxForm" Then box.DialogResult = If(box.Text = "Lorlenor Live View", DialogResult.Yes, DialogResult.OK)
                       Next
                       Return True
                   End Function)
            Catch ex As Exception
            End Try
            uiThread.Join(200)
        Loop
    End Sub
End Class
