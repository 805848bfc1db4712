Imports System.Threading

Public Class AlertClass

    'Runs on thr_alert while the user is logged in: puts each new alert from the server into Alert,
    'which MDIMain.Timer1 shows.
    Sub CheckAlerts()
        Dim answer As String
        Do While LoggedIn
            Try
                answer = ReadPage("http://www.liveview.example/M/Alerts/GetNewAlerts.aspx?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord))
                If answer <> "" Then
                    If Alert <> "" Then answer = Alert & vbLf & answer
                    Alert = answer
                End If
            Catch ex As Exception
            End Try
            Thread.Sleep(3000)
        Loop
    End Sub
End Class
