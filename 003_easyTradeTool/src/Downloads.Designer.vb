Namespace easyTradeTool
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Downloads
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Downloads))
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpDataDe = New System.Windows.Forms.DateTimePicker
        Me.dtpDataAte = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.UserCmdEditarSoGrava1 = New myUsrControls.UserCmdEditarSoGrava
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Of date"
        '
        'dtpDataDe
        '
        Me.dtpDataDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataDe.Location = New System.Drawing.Point(57, 19)
        Me.dtpDataDe.Name = "dtpDataDe"
        Me.dtpDataDe.Size = New System.Drawing.Size(88, 20)
        Me.dtpDataDe.TabIndex = 5
        '
        'dtpDataAte
        '
        Me.dtpDataAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataAte.Location = New System.Drawing.Point(199, 19)
        Me.dtpDataAte.Name = "dtpDataAte"
        Me.dtpDataAte.Size = New System.Drawing.Size(88, 20)
        Me.dtpDataAte.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(151, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "to Date"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(10, 45)
        Me.CheckedListBox1.MultiColumn = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(433, 139)
        Me.CheckedListBox1.TabIndex = 8
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 194)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Text = "Select All"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(22, 235)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(433, 23)
        Me.ProgressBar1.TabIndex = 11
        '
        'UserCmdEditarSoGrava1
        '
        Me.UserCmdEditarSoGrava1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
        Me.UserCmdEditarSoGrava1.Location = New System.Drawing.Point(0, 264)
        Me.UserCmdEditarSoGrava1.MostraBotaoAdd = True
        Me.UserCmdEditarSoGrava1.MostraBotaoPreview = False
        Me.UserCmdEditarSoGrava1.MostraBotaoPrint = False
        Me.UserCmdEditarSoGrava1.MostraBotaoReceive = True
        Me.UserCmdEditarSoGrava1.MostraBotaoRefresh = False
        Me.UserCmdEditarSoGrava1.MostraBotaoSave = True
        Me.UserCmdEditarSoGrava1.MostraBotaoSend = True
        Me.UserCmdEditarSoGrava1.Name = "UserCmdEditarSoGrava1"
        Me.UserCmdEditarSoGrava1.Size = New System.Drawing.Size(470, 44)
        Me.UserCmdEditarSoGrava1.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dtpDataAte)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpDataDe)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CheckedListBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 217)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'Downloads
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 308)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.UserCmdEditarSoGrava1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(478, 342)
        Me.Name = "Downloads"
        Me.ShowIcon = False
        Me.Text = "Download Quotes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpDataDe As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents UserCmdEditarSoGrava1 As myUsrControls.UserCmdEditarSoGrava
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
End Namespace
