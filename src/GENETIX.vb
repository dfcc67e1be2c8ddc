''' <summary>
''' Main window. It runs the update check as it loads. Each button opens one of the other windows
''' and minimizes this one; they set it back to Normal when they close.
''' </summary>
Public Class GENETIX

    Private Sub GENETIX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call New Updater().RunUpdate()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SecureHash.Show()
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        INFO.Show()
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
