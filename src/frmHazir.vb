''' <summary>
''' Hands rtbhajir, Timer1 and the hajir rates address to ShowPage on load and on every Timer1 tick.
''' </summary>
Public Class frmHazir

    Private Sub ShowRates(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load, Timer1.Tick
        ShowPage(rtbhajir, Timer1, "http://www.quotes-server.example/quotes/M3/HajirBhav.aspx")
    End Sub
End Class
