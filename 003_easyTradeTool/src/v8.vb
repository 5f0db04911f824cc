Namespace easyTradeTool
''' <summary>
''' Main window: an MDI container whose toolbar opens the program's windows. Its load sets the key
''' of the config file, builds the application components and runs the licence check.
''' </summary>
Public Class v8
    Public lbtVector As Byte() = New Byte() {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}
    Public jy35j392 As String = "YOUR_PASSPHRASE"
    Public yw92y19 As New de12d1
    Private loading As Boolean
    Private closeWhenLoaded As Boolean

    Private Sub BtDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtDonate.Click
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=YOUR_PAYPAL_BUSINESS_ID&lc=PT&item_name=AppDonation&currency_code=EUR&bn=PP%2dDonationsBF%3abtn_donate_LG%2egif%3aNonHosted")
    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        My.Forms.HelpBox.MdiParent = Me
        My.Forms.HelpBox.Show()
    End Sub

    ''' <summary>
    ''' InstallDate "0" means not registered yet: the register dialog opens, and the program ends
    ''' when it closes without a confirmed serial. A failed check or InstallDate "2" blocks the
    ''' licence and ends the program. Only a passed check reaches the working window.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loading = True
        Me.Hide()
        Dim screen1 As New SplashScreen1
        Dim versao As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        Me.Text = Me.Text & " v" & versao & " - System of Decision Support for Market Trends"
        screen1.Show()
        screen1.Update()
        Threading.Thread.Sleep(2000)
        Try
            myBLL.RegHelper.init(Me.lbtVector, Me.jy35j392)
            Me.yw92y19.w84w12()
            If Me.yw92y19.kv39k9.InstallDate.Trim() = CStr(0) Then
                Dim im As New im30i399
                im.Initialize(Me.yw92y19)
                screen1.Close()
                Me.Show()
                im.ShowDialog(Me)
                If Me.yw92y19.kv39k9.InstallDate.Trim() = CStr(0) Then Me.Close()
            ElseIf Not Me.yw92y19.kv39k9.CheckLicence() Or Me.yw92y19.kv39k9.InstallDate.Trim() = CStr(2) Then
                Me.yw92y19.kv39k9.BlockLicence()
                screen1.Close()
                Me.Close()
            Else
                Me.Show()
                Me.yw92y19.kv39k9.GetUserParameters()
                Me.yw92y19.kv39k9.LastUseDate = Format(Today, "dd-MM-yyyy")
                Me.yw92y19.kv39k9.SaveConfig()
                screen1.Close()
            End If
        Catch ex As Exception
            screen1.Close()
            Me.Close()
        End Try
        loading = False
        If closeWhenLoaded Then Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    ''' <summary>
    ''' A window closed during its own load cannot finish showing under Mono, so a close asked for
    ''' then ends the program once the load has returned.
    ''' </summary>
    Private Sub v8_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If loading Then
            e.Cancel = True
            closeWhenLoaded = True
        End If
    End Sub

    Private Sub ToolStripButton_Chart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Chart.Click
        My.Forms.ChartView.MdiParent = Me
        My.Forms.ChartView.Show()
    End Sub

    Private Sub ToolStripButton_Custom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Custom.Click
        My.Forms.CustomDataView.MdiParent = Me
        My.Forms.CustomDataView.Show()
    End Sub

    Private Sub ToolStripButton_Browser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Browser.Click
        Dim view1 As New myBrowserView
        view1.MdiParent = Me
        view1.Show()
    End Sub

    Private Sub ToolStripButton_OpenListCod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_OpenListCod.Click
        My.Forms.CodeListView.MdiParent = Me
        My.Forms.CodeListView.Show()
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Config.Click
        My.Forms.frmConfiguration.MdiParent = Me
        My.Forms.frmConfiguration.Show()
    End Sub

    Private Sub ToolStripButton_History_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_History.Click
        My.Forms.SignalHistoryView.MdiParent = Me
        My.Forms.SignalHistoryView.Show()
    End Sub

    Private Sub ToolStripButton_Download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Download.Click
        My.Forms.Downloads.MdiParent = Me
        My.Forms.Downloads.Show()
    End Sub
End Class
End Namespace
