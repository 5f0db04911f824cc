Namespace easyTradeTool
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChartView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChartView))
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Me.txtStart = New System.Windows.Forms.TextBox
        Me.lblStart = New System.Windows.Forms.Label
        Me.lblStop = New System.Windows.Forms.Label
        Me.txtStop = New System.Windows.Forms.TextBox
        Me.txtRange = New System.Windows.Forms.TextBox
        Me.lblRange = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt382 = New System.Windows.Forms.TextBox
        Me.txt50 = New System.Windows.Forms.TextBox
        Me.txt618 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboFibo = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtProj618 = New System.Windows.Forms.TextBox
        Me.txtProj50 = New System.Windows.Forms.TextBox
        Me.txtProj382 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblTrackRange = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TrackBar_Stop = New System.Windows.Forms.TrackBar
        Me.TrackBar_Start = New System.Windows.Forms.TrackBar
        Me.txtTrackBarStart = New System.Windows.Forms.Label
        Me.txtTrackBarStop = New System.Windows.Forms.Label
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioButton_CustomDayForecast = New System.Windows.Forms.RadioButton
        Me.RadioButton_GetCurrentQuotes = New System.Windows.Forms.RadioButton
        Me.RadioButton_FileData = New System.Windows.Forms.RadioButton
        Me.cboDataFile = New System.Windows.Forms.ComboBox
        Me.lblDataFile = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RadioButton_Candlestick = New System.Windows.Forms.RadioButton
        Me.RadioButton_Line = New System.Windows.Forms.RadioButton
        Me.txtRSI = New System.Windows.Forms.TextBox
        Me.chkMMS2 = New System.Windows.Forms.CheckBox
        Me.chkMMS1 = New System.Windows.Forms.CheckBox
        Me.txtMMS2 = New System.Windows.Forms.TextBox
        Me.txtMMS1 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RadioButton_RSI = New System.Windows.Forms.RadioButton
        Me.RadioButton_Volume = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lblSignal = New System.Windows.Forms.Label
        Me.txtSignal = New System.Windows.Forms.TextBox
        Me.TrackBarSinal = New System.Windows.Forms.TrackBar
        Me.txtSTO2 = New System.Windows.Forms.TextBox
        Me.RadioButton_Signal = New System.Windows.Forms.RadioButton
        Me.txtSTO1 = New System.Windows.Forms.TextBox
        Me.RadioButton_Stochastic = New System.Windows.Forms.RadioButton
        Me.txtMACD = New System.Windows.Forms.TextBox
        Me.txtVolume = New System.Windows.Forms.TextBox
        Me.RadioButton_MACD = New System.Windows.Forms.RadioButton
        Me.RadioButton_VolumeAD = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.PictureBox_SetaSTO = New System.Windows.Forms.PictureBox
        Me.PictureBox_SetaMACD = New System.Windows.Forms.PictureBox
        Me.PictureBox_SetaVolAD = New System.Windows.Forms.PictureBox
        Me.PictureBox_SetaRSI = New System.Windows.Forms.PictureBox
        Me.PictureBox_SetaPrice = New System.Windows.Forms.PictureBox
        Me.txtPercPrice = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtValueVolumeAD = New System.Windows.Forms.TextBox
        Me.txtValueMACD = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtValueRSI = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtValueFastSTO = New System.Windows.Forms.TextBox
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbl_DadosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.bd1DataSet = New Global.easyTradeTool.bd1DataSet
        Me.tbl_DadosTableAdapter = New Global.easyTradeTool.bd1DataSetTableAdapters.tbl_DadosTableAdapter
        Me.TblDadosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.UsrCmdEditarChart1 = New myUsrControls.usrCmdEditarChart
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TrackBar_Stop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.TrackBarSinal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox_SetaSTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SetaMACD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SetaVolAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SetaRSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SetaPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_DadosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bd1DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblDadosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtStart
        '
        Me.txtStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStart.ForeColor = System.Drawing.Color.Firebrick
        Me.txtStart.Location = New System.Drawing.Point(43, 77)
        Me.txtStart.Name = "txtStart"
        Me.txtStart.ReadOnly = True
        Me.txtStart.Size = New System.Drawing.Size(60, 20)
        Me.txtStart.TabIndex = 3
        Me.txtStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Location = New System.Drawing.Point(8, 80)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(29, 13)
        Me.lblStart.TabIndex = 5
        Me.lblStart.Text = "Start"
        '
        'lblStop
        '
        Me.lblStop.AutoSize = True
        Me.lblStop.Location = New System.Drawing.Point(109, 81)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(29, 13)
        Me.lblStop.TabIndex = 7
        Me.lblStop.Text = "Stop"
        '
        'txtStop
        '
        Me.txtStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStop.ForeColor = System.Drawing.Color.Firebrick
        Me.txtStop.Location = New System.Drawing.Point(144, 77)
        Me.txtStop.Name = "txtStop"
        Me.txtStop.ReadOnly = True
        Me.txtStop.Size = New System.Drawing.Size(60, 20)
        Me.txtStop.TabIndex = 8
        Me.txtStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRange
        '
        Me.txtRange.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRange.ForeColor = System.Drawing.Color.Firebrick
        Me.txtRange.Location = New System.Drawing.Point(255, 78)
        Me.txtRange.Name = "txtRange"
        Me.txtRange.ReadOnly = True
        Me.txtRange.Size = New System.Drawing.Size(60, 20)
        Me.txtRange.TabIndex = 10
        Me.txtRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Location = New System.Drawing.Point(210, 80)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(39, 13)
        Me.lblRange.TabIndex = 9
        Me.lblRange.Text = "Range"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(82, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "38,2%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(189, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "50%"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(294, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "61,8%"
        '
        'txt382
        '
        Me.txt382.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt382.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt382.ForeColor = System.Drawing.Color.Firebrick
        Me.txt382.Location = New System.Drawing.Point(126, 16)
        Me.txt382.Name = "txt382"
        Me.txt382.ReadOnly = True
        Me.txt382.Size = New System.Drawing.Size(60, 20)
        Me.txt382.TabIndex = 17
        Me.txt382.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt50
        '
        Me.txt50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt50.ForeColor = System.Drawing.Color.Firebrick
        Me.txt50.Location = New System.Drawing.Point(228, 16)
        Me.txt50.Name = "txt50"
        Me.txt50.ReadOnly = True
        Me.txt50.Size = New System.Drawing.Size(60, 20)
        Me.txt50.TabIndex = 18
        Me.txt50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt618
        '
        Me.txt618.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt618.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt618.ForeColor = System.Drawing.Color.Firebrick
        Me.txt618.Location = New System.Drawing.Point(342, 16)
        Me.txt618.Name = "txt618"
        Me.txt618.ReadOnly = True
        Me.txt618.Size = New System.Drawing.Size(60, 20)
        Me.txt618.TabIndex = 19
        Me.txt618.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(9, 260)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "John Doe - 2009"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtStop)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboFibo)
        Me.GroupBox1.Controls.Add(Me.txtStart)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtRange)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.lblStart)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.lblStop)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lblRange)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtProj618)
        Me.GroupBox1.Controls.Add(Me.txtProj50)
        Me.GroupBox1.Controls.Add(Me.txtProj382)
        Me.GroupBox1.Controls.Add(Me.txt382)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txt50)
        Me.GroupBox1.Controls.Add(Me.txt618)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(425, 106)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fibonacci Level"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(342, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "New Point"
        '
        'cboFibo
        '
        Me.cboFibo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFibo.FormattingEnabled = True
        Me.cboFibo.Items.AddRange(New Object() {"38,2%", "50%", "61,8%"})
        Me.cboFibo.Location = New System.Drawing.Point(342, 78)
        Me.cboFibo.Name = "cboFibo"
        Me.cboFibo.Size = New System.Drawing.Size(60, 21)
        Me.cboFibo.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(294, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "161,8%"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(189, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "100%"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(82, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "61,8%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(8, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Projections"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(8, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Retracements"
        '
        'txtProj618
        '
        Me.txtProj618.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProj618.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProj618.ForeColor = System.Drawing.Color.Firebrick
        Me.txtProj618.Location = New System.Drawing.Point(126, 41)
        Me.txtProj618.Name = "txtProj618"
        Me.txtProj618.ReadOnly = True
        Me.txtProj618.Size = New System.Drawing.Size(60, 20)
        Me.txtProj618.TabIndex = 22
        Me.txtProj618.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProj50
        '
        Me.txtProj50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProj50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProj50.ForeColor = System.Drawing.Color.Firebrick
        Me.txtProj50.Location = New System.Drawing.Point(228, 41)
        Me.txtProj50.Name = "txtProj50"
        Me.txtProj50.ReadOnly = True
        Me.txtProj50.Size = New System.Drawing.Size(60, 20)
        Me.txtProj50.TabIndex = 21
        Me.txtProj50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProj382
        '
        Me.txtProj382.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProj382.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProj382.ForeColor = System.Drawing.Color.Firebrick
        Me.txtProj382.Location = New System.Drawing.Point(342, 41)
        Me.txtProj382.Name = "txtProj382"
        Me.txtProj382.ReadOnly = True
        Me.txtProj382.Size = New System.Drawing.Size(60, 20)
        Me.txtProj382.TabIndex = 20
        Me.txtProj382.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(701, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(172, 61)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Signal-Making"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(27, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(125, 35)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.ProgressBar1)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.lblTrackRange)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.TrackBar_Stop)
        Me.GroupBox3.Controls.Add(Me.TrackBar_Start)
        Me.GroupBox3.Controls.Add(Me.txtTrackBarStart)
        Me.GroupBox3.Controls.Add(Me.txtTrackBarStop)
        Me.GroupBox3.Controls.Add(Me.ReportViewer1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 117)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(688, 435)
        Me.GroupBox3.TabIndex = 41
        Me.GroupBox3.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(240, 170)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(210, 23)
        Me.ProgressBar1.Step = 20
        Me.ProgressBar1.TabIndex = 9
        Me.ProgressBar1.Value = 20
        Me.ProgressBar1.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(310, 358)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 16)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Days"
        '
        'lblTrackRange
        '
        Me.lblTrackRange.AutoSize = True
        Me.lblTrackRange.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrackRange.ForeColor = System.Drawing.Color.Blue
        Me.lblTrackRange.Location = New System.Drawing.Point(364, 358)
        Me.lblTrackRange.Name = "lblTrackRange"
        Me.lblTrackRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrackRange.Size = New System.Drawing.Size(18, 19)
        Me.lblTrackRange.TabIndex = 21
        Me.lblTrackRange.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(431, 358)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 16)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "Day Max"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(23, 358)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 16)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Day Min"
        '
        'TrackBar_Stop
        '
        Me.TrackBar_Stop.AutoSize = False
        Me.TrackBar_Stop.Location = New System.Drawing.Point(24, 409)
        Me.TrackBar_Stop.Name = "TrackBar_Stop"
        Me.TrackBar_Stop.Size = New System.Drawing.Size(619, 26)
        Me.TrackBar_Stop.TabIndex = 18
        '
        'TrackBar_Start
        '
        Me.TrackBar_Start.AutoSize = False
        Me.TrackBar_Start.Location = New System.Drawing.Point(24, 380)
        Me.TrackBar_Start.Name = "TrackBar_Start"
        Me.TrackBar_Start.Size = New System.Drawing.Size(619, 22)
        Me.TrackBar_Start.TabIndex = 17
        '
        'txtTrackBarStart
        '
        Me.txtTrackBarStart.AutoSize = True
        Me.txtTrackBarStart.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrackBarStart.ForeColor = System.Drawing.Color.Blue
        Me.txtTrackBarStart.Location = New System.Drawing.Point(187, 358)
        Me.txtTrackBarStart.Name = "txtTrackBarStart"
        Me.txtTrackBarStart.Size = New System.Drawing.Size(16, 16)
        Me.txtTrackBarStart.TabIndex = 16
        Me.txtTrackBarStart.Text = "0"
        Me.txtTrackBarStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTrackBarStop
        '
        Me.txtTrackBarStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTrackBarStop.AutoSize = True
        Me.txtTrackBarStop.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrackBarStop.ForeColor = System.Drawing.Color.Blue
        Me.txtTrackBarStop.Location = New System.Drawing.Point(595, 358)
        Me.txtTrackBarStop.Name = "txtTrackBarStop"
        Me.txtTrackBarStop.Size = New System.Drawing.Size(16, 16)
        Me.txtTrackBarStop.TabIndex = 15
        Me.txtTrackBarStop.Text = "0"
        Me.txtTrackBarStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ReportViewer1
        '
        Me.ReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ReportViewer1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.ReportViewer1.ForeColor = System.Drawing.Color.Gainsboro
        Me.ReportViewer1.IsDocumentMapWidthFixed = True
        ReportDataSource1.Value = Nothing
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = ""
        Me.ReportViewer1.Location = New System.Drawing.Point(6, 11)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.ShowBackButton = False
        Me.ReportViewer1.ShowContextMenu = False
        Me.ReportViewer1.ShowCredentialPrompts = False
        Me.ReportViewer1.ShowDocumentMapButton = False
        Me.ReportViewer1.ShowFindControls = False
        Me.ReportViewer1.ShowPageNavigationControls = False
        Me.ReportViewer1.ShowParameterPrompts = False
        Me.ReportViewer1.ShowProgress = False
        Me.ReportViewer1.ShowPromptAreaButton = False
        Me.ReportViewer1.ShowRefreshButton = False
        Me.ReportViewer1.ShowStopButton = False
        Me.ReportViewer1.ShowToolBar = False
        Me.ReportViewer1.Size = New System.Drawing.Size(670, 344)
        Me.ReportViewer1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton_CustomDayForecast)
        Me.GroupBox4.Controls.Add(Me.RadioButton_GetCurrentQuotes)
        Me.GroupBox4.Controls.Add(Me.RadioButton_FileData)
        Me.GroupBox4.Controls.Add(Me.cboDataFile)
        Me.GroupBox4.Controls.Add(Me.lblDataFile)
        Me.GroupBox4.Location = New System.Drawing.Point(440, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(254, 106)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Data File"
        '
        'RadioButton_CustomDayForecast
        '
        Me.RadioButton_CustomDayForecast.AutoSize = True
        Me.RadioButton_CustomDayForecast.Location = New System.Drawing.Point(6, 59)
        Me.RadioButton_CustomDayForecast.Name = "RadioButton_CustomDayForecast"
        Me.RadioButton_CustomDayForecast.Size = New System.Drawing.Size(126, 17)
        Me.RadioButton_CustomDayForecast.TabIndex = 9
        Me.RadioButton_CustomDayForecast.Text = "Custom Day Forecast"
        Me.RadioButton_CustomDayForecast.UseVisualStyleBackColor = True
        '
        'RadioButton_GetCurrentQuotes
        '
        Me.RadioButton_GetCurrentQuotes.AutoSize = True
        Me.RadioButton_GetCurrentQuotes.Location = New System.Drawing.Point(6, 39)
        Me.RadioButton_GetCurrentQuotes.Name = "RadioButton_GetCurrentQuotes"
        Me.RadioButton_GetCurrentQuotes.Size = New System.Drawing.Size(108, 17)
        Me.RadioButton_GetCurrentQuotes.TabIndex = 8
        Me.RadioButton_GetCurrentQuotes.Text = "Get current quote"
        Me.RadioButton_GetCurrentQuotes.UseVisualStyleBackColor = True
        '
        'RadioButton_FileData
        '
        Me.RadioButton_FileData.AutoSize = True
        Me.RadioButton_FileData.Checked = True
        Me.RadioButton_FileData.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton_FileData.Name = "RadioButton_FileData"
        Me.RadioButton_FileData.Size = New System.Drawing.Size(67, 17)
        Me.RadioButton_FileData.TabIndex = 7
        Me.RadioButton_FileData.TabStop = True
        Me.RadioButton_FileData.Text = "File Data"
        Me.RadioButton_FileData.UseVisualStyleBackColor = True
        '
        'cboDataFile
        '
        Me.cboDataFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDataFile.FormattingEnabled = True
        Me.cboDataFile.Location = New System.Drawing.Point(85, 81)
        Me.cboDataFile.MaxDropDownItems = 20
        Me.cboDataFile.Name = "cboDataFile"
        Me.cboDataFile.Size = New System.Drawing.Size(157, 21)
        Me.cboDataFile.TabIndex = 2
        '
        'lblDataFile
        '
        Me.lblDataFile.AutoSize = True
        Me.lblDataFile.Location = New System.Drawing.Point(5, 84)
        Me.lblDataFile.Name = "lblDataFile"
        Me.lblDataFile.Size = New System.Drawing.Size(74, 13)
        Me.lblDataFile.TabIndex = 5
        Me.lblDataFile.Text = "Select Symbol"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton_Candlestick)
        Me.GroupBox5.Controls.Add(Me.RadioButton_Line)
        Me.GroupBox5.Location = New System.Drawing.Point(701, 70)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(172, 41)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Graphic Type"
        '
        'RadioButton_Candlestick
        '
        Me.RadioButton_Candlestick.AutoSize = True
        Me.RadioButton_Candlestick.Checked = True
        Me.RadioButton_Candlestick.Location = New System.Drawing.Point(83, 17)
        Me.RadioButton_Candlestick.Name = "RadioButton_Candlestick"
        Me.RadioButton_Candlestick.Size = New System.Drawing.Size(83, 17)
        Me.RadioButton_Candlestick.TabIndex = 1
        Me.RadioButton_Candlestick.TabStop = True
        Me.RadioButton_Candlestick.Text = "Candlestick "
        Me.RadioButton_Candlestick.UseVisualStyleBackColor = True
        '
        'RadioButton_Line
        '
        Me.RadioButton_Line.AutoSize = True
        Me.RadioButton_Line.Location = New System.Drawing.Point(19, 17)
        Me.RadioButton_Line.Name = "RadioButton_Line"
        Me.RadioButton_Line.Size = New System.Drawing.Size(45, 17)
        Me.RadioButton_Line.TabIndex = 0
        Me.RadioButton_Line.Text = "Line"
        Me.RadioButton_Line.UseVisualStyleBackColor = True
        '
        'txtRSI
        '
        Me.txtRSI.Location = New System.Drawing.Point(100, 74)
        Me.txtRSI.Name = "txtRSI"
        Me.txtRSI.Size = New System.Drawing.Size(30, 20)
        Me.txtRSI.TabIndex = 28
        Me.txtRSI.Text = "14"
        Me.txtRSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkMMS2
        '
        Me.chkMMS2.AutoSize = True
        Me.chkMMS2.Location = New System.Drawing.Point(19, 51)
        Me.chkMMS2.Name = "chkMMS2"
        Me.chkMMS2.Size = New System.Drawing.Size(81, 17)
        Me.chkMMS2.TabIndex = 25
        Me.chkMMS2.Text = "Mov. AVG2"
        Me.chkMMS2.UseVisualStyleBackColor = True
        '
        'chkMMS1
        '
        Me.chkMMS1.AutoSize = True
        Me.chkMMS1.Location = New System.Drawing.Point(19, 25)
        Me.chkMMS1.Name = "chkMMS1"
        Me.chkMMS1.Size = New System.Drawing.Size(81, 17)
        Me.chkMMS1.TabIndex = 24
        Me.chkMMS1.Text = "Mov. AVG1"
        Me.chkMMS1.UseVisualStyleBackColor = True
        '
        'txtMMS2
        '
        Me.txtMMS2.Location = New System.Drawing.Point(100, 49)
        Me.txtMMS2.Name = "txtMMS2"
        Me.txtMMS2.Size = New System.Drawing.Size(30, 20)
        Me.txtMMS2.TabIndex = 23
        Me.txtMMS2.Text = "26"
        Me.txtMMS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMMS1
        '
        Me.txtMMS1.Location = New System.Drawing.Point(100, 23)
        Me.txtMMS1.Name = "txtMMS1"
        Me.txtMMS1.Size = New System.Drawing.Size(30, 20)
        Me.txtMMS1.TabIndex = 21
        Me.txtMMS1.Text = "12"
        Me.txtMMS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'RadioButton_RSI
        '
        Me.RadioButton_RSI.AutoSize = True
        Me.RadioButton_RSI.Location = New System.Drawing.Point(19, 75)
        Me.RadioButton_RSI.Name = "RadioButton_RSI"
        Me.RadioButton_RSI.Size = New System.Drawing.Size(43, 17)
        Me.RadioButton_RSI.TabIndex = 30
        Me.RadioButton_RSI.Text = "RSI"
        Me.RadioButton_RSI.UseVisualStyleBackColor = True
        '
        'RadioButton_Volume
        '
        Me.RadioButton_Volume.AutoSize = True
        Me.RadioButton_Volume.Location = New System.Drawing.Point(19, 147)
        Me.RadioButton_Volume.Name = "RadioButton_Volume"
        Me.RadioButton_Volume.Size = New System.Drawing.Size(60, 17)
        Me.RadioButton_Volume.TabIndex = 31
        Me.RadioButton_Volume.Text = "Volume"
        Me.RadioButton_Volume.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblSignal)
        Me.GroupBox6.Controls.Add(Me.txtSignal)
        Me.GroupBox6.Controls.Add(Me.TrackBarSinal)
        Me.GroupBox6.Controls.Add(Me.txtSTO2)
        Me.GroupBox6.Controls.Add(Me.RadioButton_Signal)
        Me.GroupBox6.Controls.Add(Me.txtSTO1)
        Me.GroupBox6.Controls.Add(Me.RadioButton_Stochastic)
        Me.GroupBox6.Controls.Add(Me.txtMACD)
        Me.GroupBox6.Controls.Add(Me.txtVolume)
        Me.GroupBox6.Controls.Add(Me.RadioButton_MACD)
        Me.GroupBox6.Controls.Add(Me.chkMMS2)
        Me.GroupBox6.Controls.Add(Me.RadioButton_VolumeAD)
        Me.GroupBox6.Controls.Add(Me.txtMMS1)
        Me.GroupBox6.Controls.Add(Me.txtMMS2)
        Me.GroupBox6.Controls.Add(Me.RadioButton_RSI)
        Me.GroupBox6.Controls.Add(Me.RadioButton_Volume)
        Me.GroupBox6.Controls.Add(Me.chkMMS1)
        Me.GroupBox6.Controls.Add(Me.txtRSI)
        Me.GroupBox6.Location = New System.Drawing.Point(701, 117)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(172, 227)
        Me.GroupBox6.TabIndex = 47
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Indicators View"
        '
        'lblSignal
        '
        Me.lblSignal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSignal.Location = New System.Drawing.Point(138, 195)
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.Size = New System.Drawing.Size(30, 18)
        Me.lblSignal.TabIndex = 42
        Me.lblSignal.Text = "1"
        Me.lblSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSignal
        '
        Me.txtSignal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSignal.Location = New System.Drawing.Point(136, 169)
        Me.txtSignal.Name = "txtSignal"
        Me.txtSignal.Size = New System.Drawing.Size(30, 20)
        Me.txtSignal.TabIndex = 40
        Me.txtSignal.Text = "10"
        Me.txtSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TrackBarSinal
        '
        Me.TrackBarSinal.AutoSize = False
        Me.TrackBarSinal.Location = New System.Drawing.Point(79, 191)
        Me.TrackBarSinal.Maximum = 14
        Me.TrackBarSinal.Minimum = 6
        Me.TrackBarSinal.Name = "TrackBarSinal"
        Me.TrackBarSinal.Size = New System.Drawing.Size(62, 22)
        Me.TrackBarSinal.TabIndex = 41
        Me.TrackBarSinal.Value = 10
        '
        'txtSTO2
        '
        Me.txtSTO2.Location = New System.Drawing.Point(136, 146)
        Me.txtSTO2.Name = "txtSTO2"
        Me.txtSTO2.Size = New System.Drawing.Size(30, 20)
        Me.txtSTO2.TabIndex = 39
        Me.txtSTO2.Text = "3"
        Me.txtSTO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton_Signal
        '
        Me.RadioButton_Signal.AutoSize = True
        Me.RadioButton_Signal.Checked = True
        Me.RadioButton_Signal.Location = New System.Drawing.Point(19, 193)
        Me.RadioButton_Signal.Name = "RadioButton_Signal"
        Me.RadioButton_Signal.Size = New System.Drawing.Size(54, 17)
        Me.RadioButton_Signal.TabIndex = 38
        Me.RadioButton_Signal.TabStop = True
        Me.RadioButton_Signal.Text = "Signal"
        Me.RadioButton_Signal.UseVisualStyleBackColor = True
        '
        'txtSTO1
        '
        Me.txtSTO1.Location = New System.Drawing.Point(100, 146)
        Me.txtSTO1.Name = "txtSTO1"
        Me.txtSTO1.Size = New System.Drawing.Size(30, 20)
        Me.txtSTO1.TabIndex = 37
        Me.txtSTO1.Text = "14"
        Me.txtSTO1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton_Stochastic
        '
        Me.RadioButton_Stochastic.AutoSize = True
        Me.RadioButton_Stochastic.Location = New System.Drawing.Point(19, 124)
        Me.RadioButton_Stochastic.Name = "RadioButton_Stochastic"
        Me.RadioButton_Stochastic.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton_Stochastic.TabIndex = 36
        Me.RadioButton_Stochastic.Text = "Fast STO"
        Me.RadioButton_Stochastic.UseVisualStyleBackColor = True
        '
        'txtMACD
        '
        Me.txtMACD.Location = New System.Drawing.Point(100, 100)
        Me.txtMACD.Name = "txtMACD"
        Me.txtMACD.Size = New System.Drawing.Size(30, 20)
        Me.txtMACD.TabIndex = 35
        Me.txtMACD.Text = "9"
        Me.txtMACD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVolume
        '
        Me.txtVolume.Location = New System.Drawing.Point(100, 169)
        Me.txtVolume.Name = "txtVolume"
        Me.txtVolume.Size = New System.Drawing.Size(30, 20)
        Me.txtVolume.TabIndex = 34
        Me.txtVolume.Text = "3"
        Me.txtVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton_MACD
        '
        Me.RadioButton_MACD.AutoSize = True
        Me.RadioButton_MACD.Location = New System.Drawing.Point(19, 101)
        Me.RadioButton_MACD.Name = "RadioButton_MACD"
        Me.RadioButton_MACD.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton_MACD.TabIndex = 32
        Me.RadioButton_MACD.Text = "MACD"
        Me.RadioButton_MACD.UseVisualStyleBackColor = True
        '
        'RadioButton_VolumeAD
        '
        Me.RadioButton_VolumeAD.AutoSize = True
        Me.RadioButton_VolumeAD.Location = New System.Drawing.Point(19, 170)
        Me.RadioButton_VolumeAD.Name = "RadioButton_VolumeAD"
        Me.RadioButton_VolumeAD.Size = New System.Drawing.Size(78, 17)
        Me.RadioButton_VolumeAD.TabIndex = 33
        Me.RadioButton_VolumeAD.Text = "Volume AD"
        Me.RadioButton_VolumeAD.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.PictureBox_SetaSTO)
        Me.GroupBox7.Controls.Add(Me.PictureBox_SetaMACD)
        Me.GroupBox7.Controls.Add(Me.PictureBox_SetaVolAD)
        Me.GroupBox7.Controls.Add(Me.PictureBox_SetaRSI)
        Me.GroupBox7.Controls.Add(Me.PictureBox_SetaPrice)
        Me.GroupBox7.Controls.Add(Me.txtPercPrice)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.txtValueVolumeAD)
        Me.GroupBox7.Controls.Add(Me.txtValueMACD)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.txtValueRSI)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.txtValueFastSTO)
        Me.GroupBox7.Controls.Add(Me.txtPrice)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Location = New System.Drawing.Point(700, 350)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(172, 153)
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Last Values"
        '
        'PictureBox_SetaSTO
        '
        Me.PictureBox_SetaSTO.InitialImage = Nothing
        Me.PictureBox_SetaSTO.Location = New System.Drawing.Point(144, 121)
        Me.PictureBox_SetaSTO.Name = "PictureBox_SetaSTO"
        Me.PictureBox_SetaSTO.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox_SetaSTO.TabIndex = 69
        Me.PictureBox_SetaSTO.TabStop = False
        '
        'PictureBox_SetaMACD
        '
        Me.PictureBox_SetaMACD.InitialImage = Nothing
        Me.PictureBox_SetaMACD.Location = New System.Drawing.Point(144, 93)
        Me.PictureBox_SetaMACD.Name = "PictureBox_SetaMACD"
        Me.PictureBox_SetaMACD.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox_SetaMACD.TabIndex = 68
        Me.PictureBox_SetaMACD.TabStop = False
        '
        'PictureBox_SetaVolAD
        '
        Me.PictureBox_SetaVolAD.InitialImage = Nothing
        Me.PictureBox_SetaVolAD.Location = New System.Drawing.Point(144, 68)
        Me.PictureBox_SetaVolAD.Name = "PictureBox_SetaVolAD"
        Me.PictureBox_SetaVolAD.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox_SetaVolAD.TabIndex = 67
        Me.PictureBox_SetaVolAD.TabStop = False
        '
        'PictureBox_SetaRSI
        '
        Me.PictureBox_SetaRSI.InitialImage = Nothing
        Me.PictureBox_SetaRSI.Location = New System.Drawing.Point(144, 42)
        Me.PictureBox_SetaRSI.Name = "PictureBox_SetaRSI"
        Me.PictureBox_SetaRSI.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox_SetaRSI.TabIndex = 66
        Me.PictureBox_SetaRSI.TabStop = False
        '
        'PictureBox_SetaPrice
        '
        Me.PictureBox_SetaPrice.InitialImage = Nothing
        Me.PictureBox_SetaPrice.Location = New System.Drawing.Point(144, 16)
        Me.PictureBox_SetaPrice.Name = "PictureBox_SetaPrice"
        Me.PictureBox_SetaPrice.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox_SetaPrice.TabIndex = 65
        Me.PictureBox_SetaPrice.TabStop = False
        '
        'txtPercPrice
        '
        Me.txtPercPrice.BackColor = System.Drawing.SystemColors.Control
        Me.txtPercPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPercPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtPercPrice.ForeColor = System.Drawing.Color.Black
        Me.txtPercPrice.Location = New System.Drawing.Point(38, 20)
        Me.txtPercPrice.Name = "txtPercPrice"
        Me.txtPercPrice.Size = New System.Drawing.Size(35, 13)
        Me.txtPercPrice.TabIndex = 64
        Me.txtPercPrice.Text = "0%"
        Me.txtPercPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 57
        Me.Label24.Text = "Volume AD"
        '
        'txtValueVolumeAD
        '
        Me.txtValueVolumeAD.AcceptsReturn = True
        Me.txtValueVolumeAD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtValueVolumeAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueVolumeAD.Location = New System.Drawing.Point(73, 67)
        Me.txtValueVolumeAD.Name = "txtValueVolumeAD"
        Me.txtValueVolumeAD.ReadOnly = True
        Me.txtValueVolumeAD.Size = New System.Drawing.Size(69, 23)
        Me.txtValueVolumeAD.TabIndex = 56
        Me.txtValueVolumeAD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValueMACD
        '
        Me.txtValueMACD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtValueMACD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueMACD.Location = New System.Drawing.Point(73, 93)
        Me.txtValueMACD.Name = "txtValueMACD"
        Me.txtValueMACD.ReadOnly = True
        Me.txtValueMACD.Size = New System.Drawing.Size(69, 23)
        Me.txtValueMACD.TabIndex = 55
        Me.txtValueMACD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 98)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 13)
        Me.Label23.TabIndex = 54
        Me.Label23.Text = "MACD"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 46)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(25, 13)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "RSI"
        '
        'txtValueRSI
        '
        Me.txtValueRSI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtValueRSI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueRSI.Location = New System.Drawing.Point(73, 41)
        Me.txtValueRSI.Name = "txtValueRSI"
        Me.txtValueRSI.ReadOnly = True
        Me.txtValueRSI.Size = New System.Drawing.Size(69, 23)
        Me.txtValueRSI.TabIndex = 52
        Me.txtValueRSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 126)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "Fast STO"
        '
        'txtValueFastSTO
        '
        Me.txtValueFastSTO.AcceptsReturn = True
        Me.txtValueFastSTO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtValueFastSTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueFastSTO.Location = New System.Drawing.Point(73, 121)
        Me.txtValueFastSTO.Name = "txtValueFastSTO"
        Me.txtValueFastSTO.ReadOnly = True
        Me.txtValueFastSTO.Size = New System.Drawing.Size(69, 23)
        Me.txtValueFastSTO.TabIndex = 50
        Me.txtValueFastSTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrice
        '
        Me.txtPrice.AcceptsReturn = True
        Me.txtPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(73, 15)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.ReadOnly = True
        Me.txtPrice.Size = New System.Drawing.Size(69, 23)
        Me.txtPrice.TabIndex = 1
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Price"
        '
        'tbl_DadosBindingSource
        '
        Me.tbl_DadosBindingSource.DataMember = "tbl_Dados"
        Me.tbl_DadosBindingSource.DataSource = Me.bd1DataSet
        '
        'bd1DataSet
        '
        Me.bd1DataSet.DataSetName = "bd1DataSet"
        Me.bd1DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tbl_DadosTableAdapter
        '
        Me.tbl_DadosTableAdapter.ClearBeforeFill = True
        '
        'UsrCmdEditarChart1
        '
        Me.UsrCmdEditarChart1.Location = New System.Drawing.Point(688, 509)
        Me.UsrCmdEditarChart1.Name = "UsrCmdEditarChart1"
        Me.UsrCmdEditarChart1.Size = New System.Drawing.Size(191, 44)
        Me.UsrCmdEditarChart1.TabIndex = 48
        '
        'ChartView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 554)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.UsrCmdEditarChart1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(868, 585)
        Me.Name = "ChartView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chart Analysis"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TrackBar_Stop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_Start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.TrackBarSinal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox_SetaSTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SetaMACD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SetaVolAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SetaRSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SetaPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_DadosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bd1DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblDadosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents lblStop As System.Windows.Forms.Label
    Friend WithEvents txtStop As System.Windows.Forms.TextBox
    Friend WithEvents txtRange As System.Windows.Forms.TextBox
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt382 As System.Windows.Forms.TextBox
    Friend WithEvents txt50 As System.Windows.Forms.TextBox
    Friend WithEvents txt618 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents cboDataFile As System.Windows.Forms.ComboBox
    Friend WithEvents TblDadosBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents lblDataFile As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Candlestick As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Line As System.Windows.Forms.RadioButton
    Friend WithEvents cboFibo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProj382 As System.Windows.Forms.TextBox
    Friend WithEvents txtProj618 As System.Windows.Forms.TextBox
    Friend WithEvents txtProj50 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTrackBarStart As System.Windows.Forms.Label
    Friend WithEvents txtTrackBarStop As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Stop As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar_Start As System.Windows.Forms.TrackBar
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtMMS1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMMS2 As System.Windows.Forms.TextBox
    Friend WithEvents tbl_DadosBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents bd1DataSet As easyTradeTool.bd1DataSet
    Friend WithEvents tbl_DadosTableAdapter As easyTradeTool.bd1DataSetTableAdapters.tbl_DadosTableAdapter
    Friend WithEvents chkMMS2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMMS1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrackRange As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtRSI As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_Volume As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_RSI As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_MACD As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtValueFastSTO As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtValueRSI As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_VolumeAD As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtValueMACD As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtValueVolumeAD As System.Windows.Forms.TextBox
    Friend WithEvents txtVolume As System.Windows.Forms.TextBox
    Friend WithEvents txtMACD As System.Windows.Forms.TextBox
    Friend WithEvents txtSTO1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_Stochastic As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Signal As System.Windows.Forms.RadioButton
    Friend WithEvents txtSTO2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_CustomDayForecast As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_GetCurrentQuotes As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_FileData As System.Windows.Forms.RadioButton
    Friend WithEvents txtSignal As System.Windows.Forms.TextBox
    Friend WithEvents txtPercPrice As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox_SetaPrice As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_SetaSTO As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_SetaMACD As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_SetaVolAD As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_SetaRSI As System.Windows.Forms.PictureBox
    Friend WithEvents UsrCmdEditarChart1 As myUsrControls.usrCmdEditarChart
    Friend WithEvents TrackBarSinal As System.Windows.Forms.TrackBar
    Friend WithEvents lblSignal As System.Windows.Forms.Label
End Class
End Namespace
