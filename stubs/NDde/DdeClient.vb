' Stand-in for NDde.Client.DdeClient: NDde is not served by any registry here, and Excel, the DDE
' server that the market watch exports to, can't run here. Only the members that frmMarketWatch calls.
' The poked cells are kept as the sheet and written, after each Poke, to "<service>-<topic>.csv" in the
' working folder: a line a row, its cells comma-separated, so that an export can be seen.
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Client
    Public Class DdeClient
        Private ReadOnly service, topic As String
        Private connected As Boolean
        Private ReadOnly cells As New Dictionary(Of String, String)
        Private rowCount, colCount As Integer

        Public Sub New(ByVal service As String, ByVal topic As String, ByVal synchronizingObject As ISynchronizeInvoke)
            Me.service = service
            Me.topic = topic
        End Sub

        Public Sub Connect()
            connected = True
        End Sub

        Public Sub StartAdvise(ByVal item As String, ByVal format As Integer, ByVal hot As Boolean, ByVal timeout As Integer)
            CheckConnected()
        End Sub

        Public Sub Poke(ByVal item As String, ByVal data As String, ByVal timeout As Integer)
            CheckConnected()
            Dim m As Match = Regex.Match(item, "^R(\d+)C(\d+)$")
            If Not m.Success Then Throw New ArgumentException("Not a cell: " & item)
            Dim r As Integer = CInt(m.Groups(1).Value), c As Integer = CInt(m.Groups(2).Value)
            cells(r & "," & c) = data
            rowCount = Math.Max(rowCount, r)
            colCount = Math.Max(colCount, c)
            Using w As New StreamWriter(service & "-" & topic & ".csv")
                For r = 1 To rowCount
                    Dim line(colCount - 1) As String
                    For c = 1 To colCount
                        cells.TryGetValue(r & "," & c, line(c - 1))
                    Next
                    w.WriteLine(String.Join(",", line))
                Next
            End Using
        End Sub

        Private Sub CheckConnected()
            If Not connected Then Throw New InvalidOperationException("The client is not connected.")
        End Sub
    End Class
End Namespace
