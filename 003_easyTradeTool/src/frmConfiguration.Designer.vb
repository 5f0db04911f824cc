Namespace easyTradeTool
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguration))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.DateTimePickerLimite = New System.Windows.Forms.DateTimePicker
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioButton_TXT = New System.Windows.Forms.RadioButton
        Me.RadioButton_CSV = New System.Windows.Forms.RadioButton
        Me.DateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label26 = New System.Windows.Forms.Label
        Me.UserCmdEditarSoGrava1 = New myUsrControls.UserCmdEditarSoGrava
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.DateTimePickerLimite)
        Me.GroupBox4.Controls.Add(Me.txtSerial)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.MinimumSize = New System.Drawing.Size(525, 91)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(525, 91)
        Me.GroupBox4.TabIndex = 26
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Licence"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Licence expire on"
        '
        'DateTimePickerLimite
        '
        Me.DateTimePickerLimite.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerLimite.Location = New System.Drawing.Point(123, 52)
        Me.DateTimePickerLimite.Name = "DateTimePickerLimite"
        Me.DateTimePickerLimite.Size = New System.Drawing.Size(83, 20)
        Me.DateTimePickerLimite.TabIndex = 10
        Me.DateTimePickerLimite.Value = New Date(2010, 1, 1, 0, 0, 0, 0)
        '
        'txtSerial
        '
        Me.txtSerial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSerial.Location = New System.Drawing.Point(91, 19)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.ReadOnly = True
        Me.txtSerial.Size = New System.Drawing.Size(421, 20)
        Me.txtSerial.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Serial Number:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 3
        '
        'RadioButton_TXT
        '
        Me.RadioButton_TXT.AutoSize = True
        Me.RadioButton_TXT.Checked = True
        Me.RadioButton_TXT.Location = New System.Drawing.Point(12, 60)
        Me.RadioButton_TXT.Name = "RadioButton_TXT"
        Me.RadioButton_TXT.Size = New System.Drawing.Size(119, 17)
        Me.RadioButton_TXT.TabIndex = 6
        Me.RadioButton_TXT.TabStop = True
        Me.RadioButton_TXT.Text = "Read from TXT files"
        Me.RadioButton_TXT.UseVisualStyleBackColor = True
        '
        'RadioButton_CSV
        '
        Me.RadioButton_CSV.AutoSize = True
        Me.RadioButton_CSV.Location = New System.Drawing.Point(155, 60)
        Me.RadioButton_CSV.Name = "RadioButton_CSV"
        Me.RadioButton_CSV.Size = New System.Drawing.Size(119, 17)
        Me.RadioButton_CSV.TabIndex = 5
        Me.RadioButton_CSV.Text = "Read from CSV files"
        Me.RadioButton_CSV.UseVisualStyleBackColor = True
        '
        'DateTimePicker
        '
        Me.DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker.Location = New System.Drawing.Point(123, 22)
        Me.DateTimePicker.Name = "DateTimePicker"
        Me.DateTimePicker.Size = New System.Drawing.Size(83, 20)
        Me.DateTimePicker.TabIndex = 2
        Me.DateTimePicker.Value = New Date(2009, 10, 10, 0, 0, 0, 0)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(9, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(108, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Initial Date Download"
        '
        'UserCmdEditarSoGrava1
        '
        Me.UserCmdEditarSoGrava1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
        Me.UserCmdEditarSoGrava1.Location = New System.Drawing.Point(0, 254)
        Me.UserCmdEditarSoGrava1.MostraBotaoAdd = True
        Me.UserCmdEditarSoGrava1.MostraBotaoPreview = False
        Me.UserCmdEditarSoGrava1.MostraBotaoPrint = False
        Me.UserCmdEditarSoGrava1.MostraBotaoReceive = True
        Me.UserCmdEditarSoGrava1.MostraBotaoRefresh = False
        Me.UserCmdEditarSoGrava1.MostraBotaoSave = True
        Me.UserCmdEditarSoGrava1.MostraBotaoSend = True
        Me.UserCmdEditarSoGrava1.Name = "UserCmdEditarSoGrava1"
        Me.UserCmdEditarSoGrava1.Size = New System.Drawing.Size(549, 44)
        Me.UserCmdEditarSoGrava1.TabIndex = 27
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtURL)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker)
        Me.GroupBox1.Controls.Add(Me.RadioButton_TXT)
        Me.GroupBox1.Controls.Add(Me.RadioButton_CSV)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 109)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(525, 139)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Quotes Download"
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.Location = New System.Drawing.Point(50, 97)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(462, 20)
        Me.txtURL.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "URL"
        '
        'frmConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 298)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.UserCmdEditarSoGrava1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(557, 332)
        Me.Name = "frmConfiguration"
        Me.ShowIcon = False
        Me.Text = " Configuration"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents UserCmdEditarSoGrava1 As myUsrControls.UserCmdEditarSoGrava
    Friend WithEvents RadioButton_TXT As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CSV As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerLimite As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
End Namespace
