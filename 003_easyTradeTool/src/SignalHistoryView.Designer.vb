Namespace easyTradeTool
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SignalHistoryView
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
        Me.UserCmdEditarSoGrava1 = New myUsrControls.UserCmdEditarSoGrava()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.colIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOpen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHigh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClose = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSinalVerde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMACD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UserCmdEditarSoGrava1
        '
        Me.UserCmdEditarSoGrava1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
        Me.UserCmdEditarSoGrava1.Location = New System.Drawing.Point(0, 323)
        Me.UserCmdEditarSoGrava1.MostraBotaoAdd = True
        Me.UserCmdEditarSoGrava1.MostraBotaoPreview = False
        Me.UserCmdEditarSoGrava1.MostraBotaoPrint = False
        Me.UserCmdEditarSoGrava1.MostraBotaoReceive = True
        Me.UserCmdEditarSoGrava1.MostraBotaoRefresh = False
        Me.UserCmdEditarSoGrava1.MostraBotaoSave = True
        Me.UserCmdEditarSoGrava1.MostraBotaoSend = True
        Me.UserCmdEditarSoGrava1.Name = "UserCmdEditarSoGrava1"
        Me.UserCmdEditarSoGrava1.Size = New System.Drawing.Size(699, 44)
        Me.UserCmdEditarSoGrava1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(675, 305)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIndex, Me.colData, Me.colOpen, Me.colHigh, Me.colLow, Me.colClose, Me.colSinalVerde, Me.colRSI, Me.colMACD, Me.colSTO})
        Me.DataGridView1.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(663, 280)
        Me.DataGridView1.TabIndex = 0
        '
        'colIndex
        '
        Me.colIndex.DataPropertyName = "ID"
        Me.colIndex.HeaderText = "ID"
        Me.colIndex.Name = "colIndex"
        Me.colIndex.ReadOnly = True
        Me.colIndex.Width = 60
        '
        'colData
        '
        Me.colData.DataPropertyName = "dtaData"
        Me.colData.HeaderText = "Data"
        Me.colData.Name = "colData"
        Me.colData.ReadOnly = True
        Me.colData.Width = 70
        '
        'colOpen
        '
        Me.colOpen.DataPropertyName = "strOpen"
        Me.colOpen.HeaderText = "Open"
        Me.colOpen.Name = "colOpen"
        Me.colOpen.ReadOnly = True
        Me.colOpen.Width = 60
        '
        'colHigh
        '
        Me.colHigh.DataPropertyName = "strHigh"
        Me.colHigh.HeaderText = "High"
        Me.colHigh.Name = "colHigh"
        Me.colHigh.ReadOnly = True
        Me.colHigh.Width = 60
        '
        'colLow
        '
        Me.colLow.DataPropertyName = "strLow"
        Me.colLow.HeaderText = "Low"
        Me.colLow.Name = "colLow"
        Me.colLow.ReadOnly = True
        Me.colLow.Width = 60
        '
        'colClose
        '
        Me.colClose.DataPropertyName = "strClose"
        Me.colClose.HeaderText = "Close"
        Me.colClose.Name = "colClose"
        Me.colClose.ReadOnly = True
        Me.colClose.Width = 60
        '
        'colSinalVerde
        '
        Me.colSinalVerde.DataPropertyName = "strSinal"
        Me.colSinalVerde.HeaderText = "Sinal Verde"
        Me.colSinalVerde.Name = "colSinalVerde"
        Me.colSinalVerde.ReadOnly = True
        Me.colSinalVerde.Width = 70
        '
        'colRSI
        '
        Me.colRSI.DataPropertyName = "strRSI"
        Me.colRSI.HeaderText = "RSI"
        Me.colRSI.Name = "colRSI"
        Me.colRSI.ReadOnly = True
        Me.colRSI.Width = 60
        '
        'colMACD
        '
        Me.colMACD.DataPropertyName = "strMACD"
        Me.colMACD.HeaderText = "MACD"
        Me.colMACD.Name = "colMACD"
        Me.colMACD.ReadOnly = True
        Me.colMACD.Width = 60
        '
        'colSTO
        '
        Me.colSTO.DataPropertyName = "strSTO"
        Me.colSTO.HeaderText = "Stoc"
        Me.colSTO.Name = "colSTO"
        Me.colSTO.ReadOnly = True
        Me.colSTO.Width = 60
        '
        'SignalHistoryView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 367)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.UserCmdEditarSoGrava1)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(478, 342)
        Me.Name = "SignalHistoryView"
        Me.ShowIcon = False
        Me.Text = "Signal History"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UserCmdEditarSoGrava1 As myUsrControls.UserCmdEditarSoGrava
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOpen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHigh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClose As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSinalVerde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMACD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSTO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
