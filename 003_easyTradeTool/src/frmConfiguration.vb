' Shows the settings held in appData.kv39k9 on a form, lets the user change the quote download
' date, download URL and TXT/CSV source, and writes them back through SaveConfig. Loading fills
' the controls and then disables the Save button. Any edit re-enables it, and saving disables it
' again, so saving is offered only after a change.
Namespace easyTradeTool
Public Class frmConfiguration

    Private WithEvents Config As New Users
    Private appData As New de12d1

    Private Sub frmConfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Load and Save both work on the object assigned here, not on the instance created in the
        ' field declaration.
        appData = v8.yw92y19
        txtSerial.Text = appData.kv39k9.SerialNumber

        UserCmdEditarSoGrava1.MostraBotaoAdd = False
        UserCmdEditarSoGrava1.MostraBotaoReceive = False
        UserCmdEditarSoGrava1.MostraBotaoSend = False
        UserCmdEditarSoGrava1.MostraBotaoPrint = False
        UserCmdEditarSoGrava1.MostraBotaoPreview = False
        UserCmdEditarSoGrava1.MostraBotaoRefresh = False

        DateTimePickerLimite.Enabled = False
        Dim dia_cifrado As String = myBLL.BLL_Funcoes.ConverteData(appData.kv39k9.DownloadDate)
        ' A stored date that is not parseable falls back to today; a valid one not later than
        ' MinDate leaves the picker at its default.
        If IsDate(dia_cifrado) Then
            If CDate(dia_cifrado) > DateTimePicker.MinDate Then DateTimePicker.Value = CDate(dia_cifrado)
        Else : DateTimePicker.Value = FormatDateTime(Today, DateFormat.ShortDate)
        End If

        txtURL.Text = appData.kv39k9.UrlDownloadQuotes
        Dim dia_cifrado_limite As String = myBLL.BLL_Funcoes.ConverteData(appData.kv39k9.LimitDate)
        DateTimePickerLimite.Value = dia_cifrado_limite

        ' An empty ReadFromTXT setting defaults the source to TXT.
        If String.IsNullOrEmpty(appData.kv39k9.ReadFromTXT) Then
            RadioButton_TXT.Checked = True
            RadioButton_CSV.Checked = False
        Else
            RadioButton_TXT.Checked = appData.kv39k9.ReadFromTXT
            RadioButton_CSV.Checked = appData.kv39k9.ReadFromCSV
        End If

        ' Must come after every control assignment above, since those can fire the change handlers
        ' that enable Save.
        UserCmdEditarSoGrava1.GravarEnabled = False

    End Sub

    Private Sub UserCmdEditarSoGrava1_Close() Handles UserCmdEditarSoGrava1.Close
        Me.Close()
    End Sub

    Private Sub UserCmdEditarSoGrava1_Save() Handles UserCmdEditarSoGrava1.Save

        appData.kv39k9.ReadFromTXT = RadioButton_TXT.Checked
        appData.kv39k9.ReadFromCSV = RadioButton_CSV.Checked

        ' The date is saved as a dd-MM-yyyy string; LimitDate is not written back.
        appData.kv39k9.DownloadDate = Format(DateTimePicker.Value, "dd-MM-yyyy")
        appData.kv39k9.UrlDownloadQuotes = txtURL.Text

        appData.kv39k9.SaveConfig()

        UserCmdEditarSoGrava1.GravarEnabled = False

    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_TXT.CheckedChanged, _
            RadioButton_CSV.CheckedChanged
        UserCmdEditarSoGrava1.GravarEnabled = True
    End Sub

    Private Sub DateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker.ValueChanged
        UserCmdEditarSoGrava1.GravarEnabled = True
    End Sub

    Private Sub txtURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtURL.TextChanged
        UserCmdEditarSoGrava1.GravarEnabled = True
    End Sub
End Class
End Namespace
