Imports System.Threading

''' <summary>
''' Signs the user in at the server, shows the connected state and enables the menus in MDIMain,
''' then starts the thread that polls for alerts.
''' </summary>
Public Class frmLogin
    Dim urlstr, newurlstr, answer As String

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both boxes are prefilled from the per-user application registry key and are left empty
        ' when the User or Pass value is absent.
        txtusername.Text = System.Windows.Forms.Application.UserAppDataRegistry.GetValue("User", "")
        txtpassword.Text = System.Windows.Forms.Application.UserAppDataRegistry.GetValue("Pass", "")
    End Sub

    Private Sub cmdlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdlogin.Click
        If txtusername.Text = "" Or txtpassword.Text = "" Then
            MsgBox("Please Enter User Name and Password.", MsgBoxStyle.OkOnly, "Login")
            Exit Sub
        End If
        Try
            urlstr = "http://www.liveview.example/M/Login.aspx"
            newurlstr = urlstr & "?username=" & Uri.EscapeDataString(txtusername.Text) & "&password=" & Uri.EscapeDataString(txtpassword.Text)
            answer = ReadPage(newurlstr)
            ' Only an answer containing "successful", in any case, signs the user in; any other
            ' answer is shown to the user as the reason.
            If answer.ToLower.Contains("successful") = True Then
                UName = txtusername.Text
                PWord = txtpassword.Text
                ' LoggedIn must be true before the alert thread starts, because CheckAlerts keeps
                ' looping only while it stays true.
                LoggedIn = True
                MDIMain.lblconnection.Text = "Connected"
                MDIMain.ViewMenu.Enabled = True
                MDIMain.mnuBhav.Enabled = True
                MDIMain.mnuAlerts.Enabled = True
                MDIMain.mnuindexview.Enabled = True
                C_Alert = New AlertClass
                thr_alert = New Thread(AddressOf C_Alert.CheckAlerts)
                ' As a background thread it does not keep the process alive once the foreground
                ' threads end.
                thr_alert.IsBackground = True
                thr_alert.Start()
                Me.Close()
            Else
                MsgBox(answer, MsgBoxStyle.OkOnly, "Login")
            End If
        Catch ex As Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub
End Class
