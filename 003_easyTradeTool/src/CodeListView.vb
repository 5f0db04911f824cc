' Shows a list of codes read from a file, one per line, in an editable text box, and writes the
' non-empty lines back to the same file on save. Editing the box turns the save command on and
' saving turns it off, so closing asks about saving only while edits are unsaved.
Namespace easyTradeTool
Public Class CodeListView

    Private Sub CodeListView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fullsearch As Boolean
        Dim info As New List(Of String)
        info = Helpers.LoadTextFile(v8.yw92y19.kv39k9.CodeListFile, fullsearch)

        For count = 0 To info.Count - 1
            TextBox1.AppendText(info(count) & vbCrLf)
        Next

        UserCmdEditarSoGrava1.MostraBotaoAdd = False
        UserCmdEditarSoGrava1.MostraBotaoReceive = False
        UserCmdEditarSoGrava1.MostraBotaoSend = False
        ' Filling the box fires TextChanged, which turns saving on, so this reset must follow the
        ' loop or an untouched list would count as changed.
        UserCmdEditarSoGrava1.GravarEnabled = False
        UserCmdEditarSoGrava1.MostraBotaoPrint = False
        UserCmdEditarSoGrava1.MostraBotaoPreview = False
        UserCmdEditarSoGrava1.MostraBotaoRefresh = False
    End Sub

    Private Sub UserCmdEditarSoGrava1_Close() Handles UserCmdEditarSoGrava1.Close
        Dim answer As DialogResult
        ' Only unsaved edits prompt; choosing Cancel leaves the form open.
        If UserCmdEditarSoGrava1.GravarEnabled Then
            answer = MsgBox("Did you want to save?", MsgBoxStyle.YesNoCancel)
            If answer = DialogResult.Yes Then
                UserCmdEditarSoGrava1_Save()

                UserCmdEditarSoGrava1.GravarEnabled = False
                Close()

            ElseIf answer = DialogResult.No Then
                Close()

            End If
        Else
            Close()
        End If
    End Sub

    Private Sub UserCmdEditarSoGrava1_Save() Handles UserCmdEditarSoGrava1.Save
        ' The loaded text ends with a line break, so Lines has an empty last entry: empty lines are
        ' not saved as codes.
        Dim lines() As String = Me.TextBox1.Lines()
        Dim listaCodigos As New List(Of String)

        For count = 0 To lines.Length - 1
            ' Lines holding only spaces are kept, since just the empty string is skipped.
            If Not lines(count) = "" Then listaCodigos.Add(lines(count))
        Next
        Helpers.SaveTextFile(v8.yw92y19.kv39k9.CodeListFile, listaCodigos)
        UserCmdEditarSoGrava1.GravarEnabled = False
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Any edit, including the appends during load, marks the list as unsaved.
        UserCmdEditarSoGrava1.GravarEnabled = True
    End Sub
End Class
End Namespace
