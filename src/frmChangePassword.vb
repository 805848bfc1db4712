''' <summary>
''' Changes the signed-in user's password at the server after three local checks, in this order: no
''' box is empty, the old password equals the stored PWord, and the new password matches the confirm
''' box. The request identifies the user with the current UName and PWord. PWord takes the new value
''' only when the answer contains "successful", so later requests use it.
''' </summary>
Public Class frmChangePassword
    Dim urlstr, newurlstr, answer As String

    Private Sub cmdchange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdchange.Click
        If txtold.Text = "" Or txtnew.Text = "" Or txtconfirm.Text = "" Then
            MsgBox("Please Enter Old, New and Confirm Password.", MsgBoxStyle.OkOnly, "Change Password")
        ElseIf txtold.Text <> PWord Then
            MsgBox("Old Password is Wrong.", MsgBoxStyle.OkOnly, "Change Password")
        ElseIf txtnew.Text <> txtconfirm.Text Then
            MsgBox("New Password and Confirm Password do not Match.", MsgBoxStyle.OkOnly, "Change Password")
        Else
            Try
                urlstr = "http://www.liveview.example/M/ChangePassword.aspx"
                ' EscapeDataString keeps characters such as & or = inside their own parameter; for
                ' example "neha&456" is sent as neha%26456.
                newurlstr = urlstr & "?username=" & Uri.EscapeDataString(UName) & "&password=" & Uri.EscapeDataString(PWord) & "&newpassword=" & Uri.EscapeDataString(txtnew.Text)
                answer = ReadPage(newurlstr)
                If answer.ToLower.Contains("successful") = True Then
                    PWord = txtnew.Text
                    MsgBox("Password Changed Successfully.", MsgBoxStyle.OkOnly, "Change Password")
                    Me.Close()
                Else
                    MsgBox(answer, MsgBoxStyle.OkOnly, "Change Password")
                End If
            Catch ex As Exception
                MsgBox(ex.Message + ex.Source, MsgBoxStyle.OkOnly, "Error")
            End Try
        End If
    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub
End Class
