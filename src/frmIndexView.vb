''' <summary>
''' Hands rtbindex, Timer1 and the index information address to ShowPage on load and on every Timer1
''' tick.
''' </summary>
Public Class frmIndexView

    Private Sub ShowRates(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load, Timer1.Tick
        ShowPage(rtbindex, Timer1, "http://www.marketfeed.example/app/M/IndexInfo.aspx")
    End Sub
End Class
