Imports System.IO

''' <summary>
''' Shows the seven costing rows, kept in the AItem, Item and ItemVal globals, in a grid, and writes
''' the edits back both to those globals and to CostSettings.txt.
''' </summary>
Public Class frmCostingRate
    Dim i As Integer

    Private Sub frmCostingRate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing first keeps rows 0 to 6 in the same order that cmdsave_Click and SaveRow read
        ' them.
        dgvcost.Rows.Clear()
        dgvcost.Rows.Add(AItem1, Item1, ItemVal1)
        dgvcost.Rows.Add(AItem2, Item2, ItemVal2)
        dgvcost.Rows.Add(AItem3, Item3, ItemVal3)
        dgvcost.Rows.Add(AItem4, Item4, ItemVal4)
        dgvcost.Rows.Add(AItem5, Item5, ItemVal5)
        dgvcost.Rows.Add(AItem6, Item6, ItemVal6)
        dgvcost.Rows.Add(AItem7, Item7, ItemVal7)
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        For i = 0 To 6
            ' An empty cell is allowed and is saved as 0 through Val. Any other non-numeric value
            ' stops the save before the file is opened, so neither the globals nor the file
            ' change.
            If dgvcost.Rows(i).Cells(2).Value & "" <> "" And Not IsNumeric(dgvcost.Rows(i).Cells(2).Value) Then
                MsgBox("Value in Row " & i + 1 & " is not a Number.", MsgBoxStyle.OkOnly, "Costing Rate Setting")
                Exit Sub
            End If
        Next
        Try
            ' Without append the writer replaces any earlier CostSettings.txt in AppPath, one line
            ' per grid row in grid order.
            Dim wtr As New StreamWriter(AppPath & "\CostSettings.txt")
            SaveRow(wtr, 0, AItem1, Item1, ItemVal1)
            SaveRow(wtr, 1, AItem2, Item2, ItemVal2)
            SaveRow(wtr, 2, AItem3, Item3, ItemVal3)
            SaveRow(wtr, 3, AItem4, Item4, ItemVal4)
            SaveRow(wtr, 4, AItem5, Item5, ItemVal5)
            SaveRow(wtr, 5, AItem6, Item6, ItemVal6)
            SaveRow(wtr, 6, AItem7, Item7, ItemVal7)
            wtr.Close()
            MsgBox("Costing Rate Saved", , "Save")
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, , "Error in Save Costing Rate")
        End Try
    End Sub

    'One row of the grid: base item, name, value to add; sets the row's globals and writes its line.
    Private Sub SaveRow(ByVal wtr As StreamWriter, ByVal r As Integer, ByRef aitem As String, ByRef item As String, ByRef itemval As Single)
        aitem = dgvcost.Rows(r).Cells(0).Value & ""
        item = dgvcost.Rows(r).Cells(1).Value & ""
        ' Val reads the leading number, so cells A, B and "12.5" give the line A,B,12.5, and an
        ' empty value cell gives 0.
        itemval = Val(dgvcost.Rows(r).Cells(2).Value & "")
        wtr.WriteLine(aitem & "," & item & "," & itemval)
    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub
End Class
