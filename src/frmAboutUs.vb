''' <summary>
''' Shows "Version " plus the version number of the assembly that holds this form in lblversion on
''' load; OK closes the window.
''' </summary>
Public Class frmAboutUs

    Private Sub frmAboutUs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblversion.Text = "Version " & GetType(frmAboutUs).Assembly.GetName.Version.ToString
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        Me.Close()
    End Sub
End Class
