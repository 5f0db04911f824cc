' Shows the last quote's open, high, low, close and volume in editable boxes and writes them back
' to that quote on save. The command control raises Save and Close, and its GravarEnabled flag
' marks unsaved changes: any edit sets it, saving clears it, and closing asks about saving only
' while it is set. Editing the close also shows its percentage change from the previous close.
Namespace easyTradeTool
Public Class CustomDataView

#Region "Form One time Behavior"
    Private Sub CustomDataView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '    load Basic Data
        Me.TextBox_Open.Text = v8.yw92y19.LastQuote.Open
        Me.TextBox_High.Text = v8.yw92y19.LastQuote.High
        Me.TextBox_Low.Text = v8.yw92y19.LastQuote.Low
        Me.TextBox_Close.Text = v8.yw92y19.LastQuote.Close
        Me.TextBox_Volume.Text = v8.yw92y19.LastQuote.Volume

        '   disable buttons
        Me.UserCmdEditarSoGrava1.MostraBotaoAdd = False
        Me.UserCmdEditarSoGrava1.MostraBotaoReceive = False
        Me.UserCmdEditarSoGrava1.MostraBotaoSend = False
        Me.UserCmdEditarSoGrava1.MostraBotaoPrint = False
        Me.UserCmdEditarSoGrava1.MostraBotaoPreview = False
        Me.UserCmdEditarSoGrava1.MostraBotaoRefresh = False

        ' Filling the boxes above fires their TextChanged handlers, which set the flag, so it is
        ' cleared after loading; otherwise an unedited form would prompt on close.
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
    End Sub
#End Region

#Region "Commands"
    Private Sub CloseForm() Handles UserCmdEditarSoGrava1.Close
        If (Me.UserCmdEditarSoGrava1.GravarEnabled) Then
            ' Cancel matches neither branch, so the form stays open with its edits kept.
            Dim q1 As DialogResult = MsgBox("Did you want to save?", MsgBoxStyle.YesNoCancel)
            If (q1 = DialogResult.Yes) Then
                Call Save()
                Me.Close()
            ElseIf (q1 = DialogResult.No) Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
        'MENSAGEM SE QUER GRAVAR ANTES DE SAIR
    End Sub
    Private Sub Save() Handles UserCmdEditarSoGrava1.Save
        ' Clearing the flag afterwards lets a following close skip the save prompt.
        v8.yw92y19.LastQuote.Open = Me.TextBox_Open.Text
        v8.yw92y19.LastQuote.High = Me.TextBox_High.Text
        v8.yw92y19.LastQuote.Low = Me.TextBox_Low.Text
        v8.yw92y19.LastQuote.Close = Me.TextBox_Close.Text
        v8.yw92y19.LastQuote.Volume = Me.TextBox_Volume.Text

        '   disable buttons
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
    End Sub

#End Region

#Region "Change and calcs"
    Private Sub TextBox_Close_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Close.TextChanged
        ' A last close of 20 and a close of 21 give (21 - 20) * 100 / 20 = "5.00". A cleared or
        ' non-numeric close shows no change.
        If Not IsNumeric(TextBox_Close.Text) Then
            Me.Label_dif.Text = ""
            Exit Sub
        End If
        Me.Label_dif.Text = Format((((TextBox_Close.Text - v8.yw92y19.LastQuote.pLastClose) * 100) / v8.yw92y19.LastQuote.pLastClose), "#,##0.00")
        ' The sign is read from the formatted text before " %" is appended. A zero change leaves
        ' the current colour.
        If Me.Label_dif.Text > 0 Then
            Me.Label_dif.ForeColor = Color.Green
        End If
        If Me.Label_dif.Text < 0 Then
            Me.Label_dif.ForeColor = Color.Red
        End If
        Me.Label_dif.Text &= " %"
    End Sub
#End Region

#Region "Funçoes"
    Private Sub TextBox_onChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Open.TextChanged, TextBox_High.TextChanged, TextBox_Low.TextChanged, TextBox_Close.TextChanged, TextBox_Volume.TextChanged
        ' Also runs for the close box beside the percentage handler, and for the fills done in
        ' Load.
        Me.UserCmdEditarSoGrava1.GravarEnabled = True
    End Sub

#End Region

End Class
End Namespace
