''' <summary>
''' Hands rtbbazaar, Timer1 and the bazaar rates address to ShowPage on load and on every Timer1
''' tick.
''' </summary>
Public Class frmBazaar

    Private Sub ShowRates(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load, Timer1.Tick
        ShowPage(rtbbazaar, Timer1, "http://www.quotes-server.example/quotes/M3/BazaarBhav.aspx")
    End Sub
End Class
