''' <summary>
''' Lets the user pick a group and shows that group's quote text. Load fetches a comma-separated
''' group list from the GetSymbols page, sending the shared UName and PWord, and fills cmbgroup;
''' choosing an entry then fetches the MViewInfo page for that group and writes it into rtbsmall
''' with each "&lt;br /&gt;" made a line feed. Both requests use a three-second timeout and share
''' the request, response and reader fields, and any failure is shown in a message box while the
''' controls keep their previous contents. Activated resizes through the global SmallView, so that
''' must refer to this form and ScreenW and ScreenH must be set first.
''' </summary>
Public Class frmSmallView
    Dim request As System.Net.WebRequest
    Dim response As System.Net.HttpWebResponse
    Dim sr As System.IO.StreamReader
    Dim st As System.IO.Stream
    Dim urlstr, newurlstr, answer, headerdata As String
    Dim a(20) As String, i As Integer
    ''' <summary>
    ''' Each array holds 501 elements, indexes 0 through 500, because a Visual Basic array bound is
    ''' the upper index.
    ''' </summary>
    Private Sub frmSmallView_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
        SmallView.Width = ScreenW
        SmallView.Height = ScreenH
    End Sub

    Private Sub frmSmallView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            urlstr = "http://www.quotes-server.example/quotes/M3/GetSymbols.aspx"
            newurlstr = urlstr + "?username=" + Uri.EscapeDataString(UName) + "&password=" + Uri.EscapeDataString(PWord)
            request = System.Net.WebRequest.Create(newurlstr)
            request.Timeout = 3000
            response = request.GetResponse
            st = response.GetResponseStream
            sr = New System.IO.StreamReader(st)
            answer = sr.ReadToEnd
            answer = Trim(answer)
            sr.Close()
            cmbgroup.Items.Clear()
            ' Split replaces the array, so its declared size does not cap the count; "A,B" gives
            ' two entries and an empty reply one blank entry.
            a = answer.Split(",")
            For i = 0 To UBound(a)
                cmbgroup.Items.Add(a(i))
            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub cmbgroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbgroup.SelectedIndexChanged
        If Not cmbgroup.Text = "" Then
            Try
                urlstr = "http://www.quotes-server.example/quotes/M3/MViewInfo.aspx"
                newurlstr = urlstr + "?username=" + Uri.EscapeDataString(UName) + "&password=" + Uri.EscapeDataString(PWord) + "&Group=" + Uri.EscapeDataString(cmbgroup.Text)
                request = System.Net.WebRequest.Create(newurlstr)
                request.Timeout = 3000
                response = request.GetResponse
                st = response.GetResponseStream
                sr = New System.IO.StreamReader(st)
                answer = sr.ReadToEnd
                answer = Trim(answer)
                sr.Close()
                If answer.Contains("<br />") Then
                    answer = answer.Replace("<br />", vbLf)
                End If
                rtbsmall.Text = answer
            Catch ex As Exception
                MsgBox(ex.Message + ex.Source, MsgBoxStyle.OkOnly, "Error")
            End Try
        End If
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
