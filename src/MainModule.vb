Imports System.Threading
Module MainModule
    Public Login As frmLogin
    Public AbtUs As frmAboutUs
    Public MainForm As MDIMain
    Public MarketWatch As frmMarketWatch
    Public CostingRate As frmCostingRate
    Public RSetting As frmRowSetting
    Public ChPassword As frmChangePassword
    Public IndexInfo As frmIndexView
    Public Message As frmMessage
    Public SmallView As frmSmallView
    Public HajirBhav As frmHazir
    Public BazaarBhav As frmBazaar

    Public thr_alert As Thread
    Public C_Alert As AlertClass

    Public MWFColor, MWBColor, HighColor, LowColor, ForeHigh, ForeLow As Color
    Public MWFont As Font
    Public StrCol, AppPath As String
    Public TotItem As Integer
    Public AItem1, AItem2, AItem3, AItem4, AItem5, AItem6, AItem7, _
        UName, PWord, ServerIP, _
        Item1, Item2, Item3, Item4, Item5, Item6, Item7 As String
    Public ItemVal1, ItemVal2, ItemVal3, ItemVal4, ItemVal5, ItemVal6, ItemVal7 As Single
    Public NewVal1, NewVal2, NewVal3, NewVal4, NewVal5, NewVal6, NewVal7 As Single
    Public RowStr As String
    Public TotalRows(500) As String
    Public RWS(500) As String
    Public ScreenW, ScreenH As Integer
    Public LoggedIn As Boolean
    Public GMessage, Alert As String

    ''' <summary>
    ''' Fetches the whole response body for url with a plain GET, trims surrounding white space and
    ''' turns each "&lt;br /&gt;" into a line feed so a text box shows the server's line breaks.
    ''' </summary>
    Function ReadPage(ByVal url As String) As String
        Dim sr As New System.IO.StreamReader(System.Net.WebRequest.Create(url).GetResponse.GetResponseStream)
        ReadPage = Trim(sr.ReadToEnd).Replace("<br />", vbLf)
        sr.Close()
    End Function

    ''' <summary>
    ''' Appends UName and PWord as escaped query values, so a name such as "a b" is sent as "a%20b",
    ''' and puts the page text into rtb. On failure the timer is stopped while the modal message box
    ''' is up, so its ticks raise no further requests or boxes, then restarted.
    ''' </summary>
    Sub ShowPage(ByVal rtb As RichTextBox, ByVal tmr As System.Windows.Forms.Timer, ByVal url As String)
        Try
            rtb.Text = ReadPage(url & "?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord))
        Catch ex As Exception
            tmr.Stop()
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.OkOnly, "Error")
            tmr.Start()
        End Try
    End Sub

End Module
