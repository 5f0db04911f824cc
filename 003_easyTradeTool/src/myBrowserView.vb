Namespace easyTradeTool
''' <summary>
''' Web browser window opened from the main toolbar: an address box and the page.
''' </summary>
Public Class myBrowserView
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxUrl As New System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser1 As New System.Windows.Forms.WebBrowser

    Public Sub New()
        TextBoxUrl.Dock = DockStyle.Top
        WebBrowser1.Dock = DockStyle.Fill
        Me.Controls.Add(WebBrowser1)
        Me.Controls.Add(TextBoxUrl)
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Text = "myBrowser"
    End Sub

    Private Sub TextBoxUrl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxUrl.KeyDown
        If e.KeyCode = Keys.Enter Then WebBrowser1.Navigate(TextBoxUrl.Text)
    End Sub
End Class
End Namespace
