''' <summary>
''' Shows the report or bill file that the caller wrote and named in iERepoFileName.
''' </summary>
Public Class FrmBrowser

    Private Sub FrmBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = iERepoFileName
        WebBrowser1.Navigate(iERepoFileName)
    End Sub

    Private Sub FrmBrowser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
