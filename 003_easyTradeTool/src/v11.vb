Namespace easyTradeTool
''' <summary>
''' Last step of the registration: OK confirms it through im30i399.oe53o404, Cancel leaves the
''' flag as it was.
''' </summary>
Public Class v11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the dialog in code rather than through a designer: a question label and two buttons
    ''' placed by absolute bounds in a fixed window that cannot be resized.
    ''' </summary>
    Friend WithEvents LabelPergunta As New System.Windows.Forms.Label
    Friend WithEvents ButtonOK As New System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As New System.Windows.Forms.Button

    Public Sub New()
        LabelPergunta.SetBounds(12, 12, 300, 30)
        LabelPergunta.Text = "Confirm the registration of this Serial Number?"
        ButtonOK.SetBounds(156, 50, 75, 23)
        ButtonOK.Text = "OK"
        ButtonCancel.SetBounds(237, 50, 75, 23)
        ButtonCancel.Text = "Cancel"
        ' Cancel closes the modal dialog through its DialogResult alone. OK has no DialogResult,
        ' so its Click handler sets the result.
        ButtonCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {LabelPergunta, ButtonOK, ButtonCancel})
        ' Enter triggers OK's Click, and because of CancelButton, Escape acts as Cancel.
        Me.AcceptButton = ButtonOK
        Me.CancelButton = ButtonCancel
        Me.ClientSize = New System.Drawing.Size(324, 85)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Register"
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' The flag is set before the result, because assigning DialogResult closes the modal
        ' dialog.
        im30i399.oe53o404 = True
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
End Namespace
