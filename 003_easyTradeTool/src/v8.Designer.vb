Namespace easyTradeTool
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class v8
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(v8))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.NomeProduto = New System.Windows.Forms.ToolStripStatusLabel
        Me.Autor = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_Chart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Download = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Browser = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_OpenListCod = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Custom = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_History = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Config = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton
        Me.BtDonate = New System.Windows.Forms.Button
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NomeProduto, Me.Autor})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 493)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(834, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'NomeProduto
        '
        Me.NomeProduto.Name = "NomeProduto"
        Me.NomeProduto.Size = New System.Drawing.Size(78, 17)
        Me.NomeProduto.Text = "easyTradeTool"
        '
        'Autor
        '
        Me.Autor.Name = "Autor"
        Me.Autor.Size = New System.Drawing.Size(205, 17)
        Me.Autor.Text = "developed by Alex Example - 2009-2010"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Chart, Me.ToolStripButton_Download, Me.ToolStripButton_Browser, Me.ToolStripButton_OpenListCod, Me.ToolStripButton_Custom, Me.ToolStripButton_History, Me.ToolStripButton_Config, Me.ToolStripButton_Help, Me.ToolStripButton_Close})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(834, 44)
        Me.ToolStrip1.TabIndex = 47
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Chart
        '
        Me.ToolStripButton_Chart.AutoSize = False
        Me.ToolStripButton_Chart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Chart.Image = CType(resources.GetObject("ToolStripButton_Chart.Image"), System.Drawing.Image)
        Me.ToolStripButton_Chart.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Chart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Chart.Name = "ToolStripButton_Chart"
        Me.ToolStripButton_Chart.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Chart.Text = "Chart Window"
        '
        'ToolStripButton_Download
        '
        Me.ToolStripButton_Download.AutoSize = False
        Me.ToolStripButton_Download.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Download.Image = CType(resources.GetObject("ToolStripButton_Download.Image"), System.Drawing.Image)
        Me.ToolStripButton_Download.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Download.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Download.Name = "ToolStripButton_Download"
        Me.ToolStripButton_Download.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Download.Text = "Data Download"
        '
        'ToolStripButton_Browser
        '
        Me.ToolStripButton_Browser.AutoSize = False
        Me.ToolStripButton_Browser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Browser.Image = CType(resources.GetObject("ToolStripButton_Browser.Image"), System.Drawing.Image)
        Me.ToolStripButton_Browser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Browser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Browser.Name = "ToolStripButton_Browser"
        Me.ToolStripButton_Browser.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Browser.Text = "ToolStripButton4"
        Me.ToolStripButton_Browser.ToolTipText = "myBrowser"
        '
        'ToolStripButton_OpenListCod
        '
        Me.ToolStripButton_OpenListCod.AutoSize = False
        Me.ToolStripButton_OpenListCod.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_OpenListCod.Image = CType(resources.GetObject("ToolStripButton_OpenListCod.Image"), System.Drawing.Image)
        Me.ToolStripButton_OpenListCod.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_OpenListCod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_OpenListCod.Name = "ToolStripButton_OpenListCod"
        Me.ToolStripButton_OpenListCod.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_OpenListCod.Text = "Open File List"
        Me.ToolStripButton_OpenListCod.ToolTipText = "Open File List"
        '
        'ToolStripButton_Custom
        '
        Me.ToolStripButton_Custom.AutoSize = False
        Me.ToolStripButton_Custom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Custom.Image = CType(resources.GetObject("ToolStripButton_Custom.Image"), System.Drawing.Image)
        Me.ToolStripButton_Custom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Custom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Custom.Name = "ToolStripButton_Custom"
        Me.ToolStripButton_Custom.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Custom.Text = "ToolStripButton5"
        Me.ToolStripButton_Custom.ToolTipText = "Custom Data"
        '
        'ToolStripButton_History
        '
        Me.ToolStripButton_History.AutoSize = False
        Me.ToolStripButton_History.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_History.Image = CType(resources.GetObject("ToolStripButton_History.Image"), System.Drawing.Image)
        Me.ToolStripButton_History.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_History.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_History.Name = "ToolStripButton_History"
        Me.ToolStripButton_History.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_History.Text = "Signal History"
        '
        'ToolStripButton_Config
        '
        Me.ToolStripButton_Config.AutoSize = False
        Me.ToolStripButton_Config.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Config.Image = CType(resources.GetObject("ToolStripButton_Config.Image"), System.Drawing.Image)
        Me.ToolStripButton_Config.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Config.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Config.Name = "ToolStripButton_Config"
        Me.ToolStripButton_Config.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Config.Text = "Configuration"
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Help.Text = "Help"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Close.Text = "Close"
        '
        'BtDonate
        '
        Me.BtDonate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtDonate.BackgroundImage = CType(resources.GetObject("BtDonate.BackgroundImage"), System.Drawing.Image)
        Me.BtDonate.Location = New System.Drawing.Point(762, 6)
        Me.BtDonate.Name = "BtDonate"
        Me.BtDonate.Size = New System.Drawing.Size(60, 34)
        Me.BtDonate.TabIndex = 48
        Me.BtDonate.UseVisualStyleBackColor = True
        '
        'v8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 515)
        Me.Controls.Add(Me.BtDonate)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "v8"
        Me.Text = "easyTradeTool"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents NomeProduto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Autor As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Chart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Download As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Browser As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_OpenListCod As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Custom As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_History As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Config As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtDonate As System.Windows.Forms.Button

End Class
End Namespace
