Namespace easyTradeTool
''' <summary>
''' Help window opened from the main toolbar: the program's title, version, description and copyright.
''' </summary>
Public Class HelpBox
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxHelp As New System.Windows.Forms.TextBox

    Public Sub New()
        ' Docking to Fill makes the text box resize with the form, so the 420 by 220 client size
        ' below is also the visible text area.
        TextBoxHelp.Dock = DockStyle.Fill
        TextBoxHelp.Multiline = True
        TextBoxHelp.ReadOnly = True
        Me.Controls.Add(TextBoxHelp)
        Me.ClientSize = New System.Drawing.Size(420, 220)
        Me.Text = "Help"
    End Sub

    Private Sub HelpBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBoxHelp.Lines = New String() {My.Application.Info.Title & " v" & My.Application.Info.Version.ToString(), _
            My.Application.Info.Description, My.Application.Info.Copyright}
    End Sub
End Class
End Namespace
