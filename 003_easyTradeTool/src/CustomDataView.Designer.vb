Namespace easyTradeTool
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomDataView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomDataView))
        Me.Label_Open = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label_dif = New System.Windows.Forms.Label
        Me.TextBox_Volume = New System.Windows.Forms.TextBox
        Me.Label_Volume = New System.Windows.Forms.Label
        Me.TextBox_Close = New System.Windows.Forms.TextBox
        Me.Label_Close = New System.Windows.Forms.Label
        Me.TextBox_Low = New System.Windows.Forms.TextBox
        Me.Label_Low = New System.Windows.Forms.Label
        Me.TextBox_High = New System.Windows.Forms.TextBox
        Me.Label_High = New System.Windows.Forms.Label
        Me.TextBox_Open = New System.Windows.Forms.TextBox
        Me.UserCmdEditarSoGrava1 = New myUsrControls.UserCmdEditarSoGrava
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_Open
        '
        Me.Label_Open.AutoSize = True
        Me.Label_Open.Location = New System.Drawing.Point(6, 26)
        Me.Label_Open.Name = "Label_Open"
        Me.Label_Open.Size = New System.Drawing.Size(33, 13)
        Me.Label_Open.TabIndex = 0
        Me.Label_Open.Text = "Open"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label_dif)
        Me.GroupBox1.Controls.Add(Me.TextBox_Volume)
        Me.GroupBox1.Controls.Add(Me.Label_Volume)
        Me.GroupBox1.Controls.Add(Me.TextBox_Close)
        Me.GroupBox1.Controls.Add(Me.Label_Close)
        Me.GroupBox1.Controls.Add(Me.TextBox_Low)
        Me.GroupBox1.Controls.Add(Me.Label_Low)
        Me.GroupBox1.Controls.Add(Me.TextBox_High)
        Me.GroupBox1.Controls.Add(Me.Label_High)
        Me.GroupBox1.Controls.Add(Me.TextBox_Open)
        Me.GroupBox1.Controls.Add(Me.Label_Open)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(341, 82)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Day Values Forecast "
        '
        'Label_dif
        '
        Me.Label_dif.AutoSize = True
        Me.Label_dif.Location = New System.Drawing.Point(119, 55)
        Me.Label_dif.Name = "Label_dif"
        Me.Label_dif.Size = New System.Drawing.Size(21, 13)
        Me.Label_dif.TabIndex = 10
        Me.Label_dif.Text = "0%"
        '
        'TextBox_Volume
        '
        Me.TextBox_Volume.Location = New System.Drawing.Point(261, 52)
        Me.TextBox_Volume.Name = "TextBox_Volume"
        Me.TextBox_Volume.Size = New System.Drawing.Size(68, 20)
        Me.TextBox_Volume.TabIndex = 9
        Me.TextBox_Volume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_Volume
        '
        Me.Label_Volume.AutoSize = True
        Me.Label_Volume.Location = New System.Drawing.Point(213, 55)
        Me.Label_Volume.Name = "Label_Volume"
        Me.Label_Volume.Size = New System.Drawing.Size(42, 13)
        Me.Label_Volume.TabIndex = 8
        Me.Label_Volume.Text = "Volume"
        '
        'TextBox_Close
        '
        Me.TextBox_Close.Location = New System.Drawing.Point(45, 52)
        Me.TextBox_Close.Name = "TextBox_Close"
        Me.TextBox_Close.Size = New System.Drawing.Size(68, 20)
        Me.TextBox_Close.TabIndex = 7
        Me.TextBox_Close.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_Close
        '
        Me.Label_Close.AutoSize = True
        Me.Label_Close.Location = New System.Drawing.Point(6, 55)
        Me.Label_Close.Name = "Label_Close"
        Me.Label_Close.Size = New System.Drawing.Size(33, 13)
        Me.Label_Close.TabIndex = 6
        Me.Label_Close.Text = "Close"
        '
        'TextBox_Low
        '
        Me.TextBox_Low.Location = New System.Drawing.Point(261, 23)
        Me.TextBox_Low.Name = "TextBox_Low"
        Me.TextBox_Low.Size = New System.Drawing.Size(68, 20)
        Me.TextBox_Low.TabIndex = 5
        Me.TextBox_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_Low
        '
        Me.Label_Low.AutoSize = True
        Me.Label_Low.Location = New System.Drawing.Point(228, 26)
        Me.Label_Low.Name = "Label_Low"
        Me.Label_Low.Size = New System.Drawing.Size(27, 13)
        Me.Label_Low.TabIndex = 4
        Me.Label_Low.Text = "Low"
        '
        'TextBox_High
        '
        Me.TextBox_High.Location = New System.Drawing.Point(154, 23)
        Me.TextBox_High.Name = "TextBox_High"
        Me.TextBox_High.Size = New System.Drawing.Size(68, 20)
        Me.TextBox_High.TabIndex = 3
        Me.TextBox_High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_High
        '
        Me.Label_High.AutoSize = True
        Me.Label_High.Location = New System.Drawing.Point(119, 26)
        Me.Label_High.Name = "Label_High"
        Me.Label_High.Size = New System.Drawing.Size(29, 13)
        Me.Label_High.TabIndex = 2
        Me.Label_High.Text = "High"
        '
        'TextBox_Open
        '
        Me.TextBox_Open.Location = New System.Drawing.Point(45, 23)
        Me.TextBox_Open.Name = "TextBox_Open"
        Me.TextBox_Open.Size = New System.Drawing.Size(68, 20)
        Me.TextBox_Open.TabIndex = 1
        Me.TextBox_Open.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UserCmdEditarSoGrava1
        '
        Me.UserCmdEditarSoGrava1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
        Me.UserCmdEditarSoGrava1.Location = New System.Drawing.Point(0, 109)
        Me.UserCmdEditarSoGrava1.MostraBotaoAdd = True
        Me.UserCmdEditarSoGrava1.MostraBotaoPreview = False
        Me.UserCmdEditarSoGrava1.MostraBotaoPrint = False
        Me.UserCmdEditarSoGrava1.MostraBotaoReceive = True
        Me.UserCmdEditarSoGrava1.MostraBotaoRefresh = False
        Me.UserCmdEditarSoGrava1.MostraBotaoSave = True
        Me.UserCmdEditarSoGrava1.MostraBotaoSend = True
        Me.UserCmdEditarSoGrava1.Name = "UserCmdEditarSoGrava1"
        Me.UserCmdEditarSoGrava1.Size = New System.Drawing.Size(364, 44)
        Me.UserCmdEditarSoGrava1.TabIndex = 4
        '
        'CustomDataView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 153)
        Me.Controls.Add(Me.UserCmdEditarSoGrava1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CustomDataView"
        Me.ShowIcon = False
        Me.Text = "Custom Data"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_Open As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_High As System.Windows.Forms.TextBox
    Friend WithEvents Label_High As System.Windows.Forms.Label
    Friend WithEvents TextBox_Open As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Low As System.Windows.Forms.TextBox
    Friend WithEvents Label_Low As System.Windows.Forms.Label
    Friend WithEvents TextBox_Close As System.Windows.Forms.TextBox
    Friend WithEvents Label_Close As System.Windows.Forms.Label
    Friend WithEvents TextBox_Volume As System.Windows.Forms.TextBox
    Friend WithEvents Label_Volume As System.Windows.Forms.Label
    Friend WithEvents Label_dif As System.Windows.Forms.Label
    Friend WithEvents UserCmdEditarSoGrava1 As myUsrControls.UserCmdEditarSoGrava
End Class
End Namespace
