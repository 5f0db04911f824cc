' Registration form for easyTradeTool. On load it shows localized instructions, the version and a
' register code from RegHelper. On confirm it accepts a serial only if the text before its first
' "T" equals the hardware id parsed from that code and the decrypted rest converts to a date no
' earlier than today. It then shows a v11 dialog and saves the license values to
' appInstance.kv39k9 only if the shared flag oe53o404 is True afterwards. Initialize must be
' called before confirming, because the save goes through appInstance.
Namespace easyTradeTool
Public Class im30i399
    Public Shared oe53o404 As Boolean = False
    Dim appInstance As de12d1
    Private registerCode As String
    Public Sub Initialize(ByVal apl As de12d1)
        appInstance = apl
    End Sub

    Private Sub im30i399_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If myBLL.RegHelper.GetSystemLanguage = "Portuguese (Portugal)" Then
            Me.Text = "Registo"
            LabelTitulo.Text = "Por favor contacte o autor para obter o Serial Number."
            TextBoxDescricao.Text = "Envie por e-mail o Register Code para support@mail.example e ser-lhe- enviado o Serial Number. Este procedimento serve apenas para controle do nmero de utilizadores e tambm informa-lo de novas actualizaes. Obrigado!"
        Else
            Me.Text = "Register"
            LabelTitulo.Text = "Please contact the author to obtain the Serial number."
            TextBoxDescricao.Text = "Send by e-mail the Register Code to support@mail.example and we will send you the Serial Number. This procedure only serves to be able to inform you of new updates and control number of users.  Thank you!"
        End If

        Dim versao As String

        versao = (My.Application.Info.Version.Major & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision)
        LabelVersion.Text = "easyTradeTool " & versao
        registerCode = myBLL.RegHelper.GetRegData()
        txtRegisterCode.Text = registerCode
        ' The selection lets ButtonCopy copy the whole code.
        txtRegisterCode.SelectAll()
    End Sub

    Private Sub ButtonConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConfirm.Click


        Try
            Dim hardwareId As String = myBLL.RegHelper.ParseRegData(registerCode)
            Dim c As String = txtSerialNumber.Text
            ' For "ABC1TXYZ", strArr(0) is "ABC1", and Substring(5) below passes "XYZ" past the
            ' "T" to Decrypt. With no "T", Substring runs past the end and throws, which gives the
            ' generic invalid message.
            Dim strArr As String() = c.Split("T"c)
            Dim serialHardwareId As String = strArr(0)
            Dim serialValidationDateString As String = myBLL.RegHelper.Decrypt(txtSerialNumber.Text.Substring(serialHardwareId.Length + 1))
            Dim serialValidationDate As Date = myBLL.BLL_Funcoes.ConverteData(serialValidationDateString)

            ' The date test uses >=, so a serial whose date is today still passes.
            If serialHardwareId = hardwareId And serialValidationDate >= Today Then
                Dim confirmDialog As New v11
                confirmDialog.ShowDialog(Me)
                ' If the flag is not True after the dialog closes, nothing is saved and this form
                ' stays open.
                If oe53o404 = True Then
                    ' Loads the parameters first, then overwrites four values before SaveConfig
                    ' writes them.
                    appInstance.kv39k9.GetUserParameters()
                    appInstance.kv39k9.LimitDate = CStr(serialValidationDate)
                    appInstance.kv39k9.SerialNumber = txtSerialNumber.Text
                    appInstance.kv39k9.InstallDate = Format(Today, "dd-MM-yyyy").ToString
                    appInstance.kv39k9.LastUseDate = Format(Today, "dd-MM-yyyy").ToString

                    appInstance.kv39k9.SaveConfig()
                    Me.Close()
                End If
            Else
                MsgBox("Invalid Serial Number")
            End If

        Catch ex As Exception
            ' Any failure in parsing, decrypting or converting shows the same message as a
            ' mismatch.
            MsgBox("Invalid Serial Number")

        End Try

    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Closes the v8 default form instance as well as this form.
        My.Forms.v8.Close()
        Me.Close()
    End Sub

    Private Sub ButtonCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCopy.Click
        txtRegisterCode.Copy()
    End Sub
End Class
End Namespace
