Namespace easyTradeTool
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CodeListView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CodeListView))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.UserCmdEditarSoGrava1 = New myUsrControls.UserCmdEditarSoGrava()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(6, 19)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(434, 221)
        Me.TextBox1.TabIndex = 0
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
        Me.UserCmdEditarSoGrava1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(446, 246)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "List of codes"
        '
        'CodeListView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 308)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.UserCmdEditarSoGrava1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(478, 342)
        Me.Name = "CodeListView"
        Me.ShowIcon = False
        Me.Text = "Edit file"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents UserCmdEditarSoGrava1 As myUsrControls.UserCmdEditarSoGrava
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
End Namespace
