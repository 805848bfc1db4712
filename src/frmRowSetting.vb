Imports System.IO
Imports System.Net

Public Class frmRowSetting
    ''' <summary>
    ''' i and j are loop counters shared by several handlers, and n holds a count captured before
    ''' each loop starts.
    ''' </summary>
    Dim i, j As Integer
    Dim n As Integer
    ''' <summary>
    ''' Both arrays are replaced wholesale by Split results, so their declared sizes do not limit
    ''' how many values the server can return.
    ''' </summary>
    Dim index(10) As String
    Dim scr(100) As String
    Dim request As WebRequest
    Dim response As HttpWebResponse
    Dim sr As StreamReader
    Dim st As Stream
    Dim urlstr, newurlstr, answer As String
    Dim headerdata As String
    Dim idxstr As String

    Private Sub frmRowSetting_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Every time the form gains focus it is restored to its normal size.
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub frmRowSetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try

            ' Load fills cmbindex from the server and then restores the saved sequence into
            ' lstselected; lsttotal stays empty until Display is clicked.
            lsttotal.Items.Clear()
            urlstr = "http://www.quotes-server.example/quotes/M/GetType.aspx"
            newurlstr = urlstr + "?username=" & Uri.EscapeDataString(UName)
            request = WebRequest.Create(newurlstr)
            ' If no response arrives within 3000 ms, GetResponse throws and the Catch reports it,
            ' so the saved file is not loaded either.
            request.Timeout = 3000
            response = request.GetResponse()

            st = response.GetResponseStream()

            sr = New StreamReader(st)

            ' Only the first response line is used, split on commas; for example "A,B,C" gives
            ' three combo entries.
            answer = sr.ReadLine()
            sr.Close()
            answer = Trim(answer)
            index = answer.Split(",")
            cmbindex.Items.Clear()
            For i = 0 To UBound(index)
                cmbindex.Items.Add(index(i))
            Next
            '-------------------------------------------------Copy Selected Items
            lstselected.Items.Clear()
            Dim f As New System.IO.FileInfo(AppPath & "\RowSettings.txt")
            ' When the file does not exist, lstselected simply stays empty.
            If f.Exists Then
                ' This local sr shadows the class field of the same name.
                Dim sr As New IO.StreamReader(AppPath & "\RowSettings.txt")
                While Not sr.EndOfStream()
                    lstselected.Items.Add(sr.ReadLine)
                End While
                sr.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, , "Error in Load Item Sequence")
        End Try
    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

    Private Sub cmdadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdadd.Click
        ' The count is taken first and the selection is cleared only after the loop, so the
        ' indices stay valid while items are copied.
        n = lsttotal.SelectedItems.Count
        For i = 0 To n - 1
            ' Items already in lstselected are skipped, so the list holds no duplicates.
            If lstselected.Items.Contains(lsttotal.SelectedItems.Item(i)) Then
            Else
                lstselected.Items.Add(lsttotal.SelectedItems.Item(i))
            End If
        Next
        lsttotal.ClearSelected()
    End Sub

    Private Sub cmdaddall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdaddall.Click
        n = lsttotal.Items.Count
        For i = 0 To n - 1
            If lstselected.Items.Contains(lsttotal.Items.Item(i)) Then
            Else
                ' The string form of each item is added; items already present are skipped.
                lstselected.Items.Add(lsttotal.Items.Item(i).ToString)
            End If
        Next

    End Sub

    Private Sub cmdremove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdremove.Click
        ' n is captured before any removal, and each pass removes the item at the current
        ' SelectedIndex.
        n = lstselected.SelectedItems.Count
        For i = 0 To n - 1
            lstselected.Items.RemoveAt(lstselected.SelectedIndex)
        Next
        lstselected.ClearSelected()
    End Sub

    Private Sub cmdremoveall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdremoveall.Click
        lstselected.Items.Clear()
    End Sub

    Private Sub cmdup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdup.Click
        Dim item As Object = lstselected.SelectedItem
        If item IsNot Nothing Then
            Dim i As Integer = lstselected.Items.IndexOf(item)
            ' The top item cannot move up; otherwise it is removed and reinserted one slot earlier
            ' and reselected, so an item at index 2 moves to 1 and repeated clicks keep moving it.
            If (i <> 0) Then
                lstselected.Items.RemoveAt(i)
                i = i - 1
                lstselected.Items.Insert(i, item)
                lstselected.SelectedIndex = i
            End If
        End If
    End Sub

    Private Sub cmddown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddown.Click
        Dim item As Object = lstselected.SelectedItem
        If item IsNot Nothing Then
            Dim i As Integer = lstselected.Items.IndexOf(item)
            ' The last item cannot move down; otherwise an item at index 1 moves to 2 and stays
            ' selected.
            If i < lstselected.Items.Count - 1 Then
                lstselected.Items.RemoveAt(i)
                i = i + 1
                lstselected.Items.Insert(i, item)
                lstselected.SelectedIndex = i
            End If
        End If
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        Try
            ' This constructor overwrites any existing file, so the file always holds exactly the
            ' current list.
            Dim sw As New StreamWriter(AppPath & "\RowSettings.txt")
            ' CRLF endings match the vbCrLf separator used when the file is split again below.
            sw.NewLine = vbCrLf
            n = lstselected.Items.Count
            For i = 0 To n - 1
                sw.WriteLine(lstselected.Items.Item(i))
            Next
            sw.Close()
            ' The saved file is read back so RowStr and RWS reflect the new order; each line ends
            ' with CRLF, so two items split into three entries, the last one empty.
            Dim sr As New StreamReader(AppPath & "\RowSettings.txt")
            RowStr = sr.ReadToEnd()
            RWS = Split(RowStr, vbCrLf)
            sr.Close()
            MarketWatch.first = True
            MsgBox("Item Sequence Saved", , "Save")
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, , "Error in Save Item Sequence")
        End Try
    End Sub

    Private Sub cmddisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddisplay.Click
        Try
        ' Nothing is fetched while the type text is empty.
        If cmbindex.Text <> "" Then
            lsttotal.Items.Clear()
            urlstr = "http://www.quotes-server.example/quotes/M/getsymbols1.aspx"
            ' Each value is escaped, so spaces or symbols in the type text stay inside its own
            ' query parameter.
            newurlstr = urlstr + "?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord) & "&type=" & Uri.EscapeDataString(cmbindex.Text)
            request = WebRequest.Create(newurlstr)
            request.Timeout = 3000
            response = request.GetResponse()

            st = response.GetResponseStream()

            sr = New StreamReader(st)

            answer = sr.ReadLine()
            sr.Close()
            answer = Trim(answer)
            ' Each comma-separated value becomes one lsttotal entry, replacing the list cleared
            ' above.
            scr = answer.Split(",")
            For j = 0 To UBound(scr)
                lsttotal.Items.Add(scr(j))
            Next

        End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, , "Error in Display Items")
        End Try

    End Sub
End Class
