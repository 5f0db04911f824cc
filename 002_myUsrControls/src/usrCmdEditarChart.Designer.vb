<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrCmdEditarChart
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(usrCmdEditarChart))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_ChartCut = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Retracements = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Projections = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Refresh, Me.ToolStripButton_ChartCut, Me.ToolStripButton_Retracements, Me.ToolStripButton_Projections})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(193, 44)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Refresh
        '
        Me.ToolStripButton_Refresh.AutoSize = False
        Me.ToolStripButton_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Refresh.Image = CType(resources.GetObject("ToolStripButton_Refresh.Image"), System.Drawing.Image)
        Me.ToolStripButton_Refresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Refresh.Name = "ToolStripButton_Refresh"
        Me.ToolStripButton_Refresh.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Refresh.Text = "ToolStripButton1"
        Me.ToolStripButton_Refresh.ToolTipText = "Chart Refresh"
        '
        'ToolStripButton_ChartCut
        '
        Me.ToolStripButton_ChartCut.AutoSize = False
        Me.ToolStripButton_ChartCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_ChartCut.Image = My.Resources.Resources.check1
        Me.ToolStripButton_ChartCut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_ChartCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_ChartCut.Name = "ToolStripButton_ChartCut"
        Me.ToolStripButton_ChartCut.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_ChartCut.Text = "ToolStripButton2"
        Me.ToolStripButton_ChartCut.ToolTipText = "Chart Cut"
        '
        'ToolStripButton_Retracements
        '
        Me.ToolStripButton_Retracements.AutoSize = False
        Me.ToolStripButton_Retracements.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Retracements.Image = CType(resources.GetObject("ToolStripButton_Retracements.Image"), System.Drawing.Image)
        Me.ToolStripButton_Retracements.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Retracements.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Retracements.Name = "ToolStripButton_Retracements"
        Me.ToolStripButton_Retracements.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Retracements.Text = "ToolStripButton1"
        Me.ToolStripButton_Retracements.ToolTipText = "Retracements"
        '
        'ToolStripButton_Projections
        '
        Me.ToolStripButton_Projections.AutoSize = False
        Me.ToolStripButton_Projections.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Projections.Image = CType(resources.GetObject("ToolStripButton_Projections.Image"), System.Drawing.Image)
        Me.ToolStripButton_Projections.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton_Projections.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Projections.Name = "ToolStripButton_Projections"
        Me.ToolStripButton_Projections.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton_Projections.Text = "ToolStripButton1"
        Me.ToolStripButton_Projections.ToolTipText = "Projections"
        '
        'usrCmdEditarChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "usrCmdEditarChart"
        Me.Size = New System.Drawing.Size(193, 44)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_ChartCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Retracements As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Projections As System.Windows.Forms.ToolStripButton

End Class
