Imports System.IO
Imports System.Net.Sockets
Imports easyTradeTool

''' <summary>Starts the quote service stand-in on the port the program's setting names, and stops it.</summary>
Public Class QuoteService
    Implements IDisposable

    Private ReadOnly server As Process

    Public Sub New()
        ' Starts QuoteServer.exe under mono on port 8765, without the shell. The path is quoted so
        ' that a space in Setup.Output stays part of it.
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Setup.Output, "QuoteServer.exe") & """ 8765") With {.UseShellExecute = False})
        ' Polls up to 100 times, 100 ms apart (about 10 seconds), until a TCP connection is
        ' accepted. Exit For leaves the Using block, which closes the probe client. If the server
        ' never answers, the constructor still returns and the tests fail later.
        For i As Integer = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", 8765)
                    Exit For
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The server is killed and awaited so that port 8765 is free when another fixture starts
        ' it again.
        server.Kill()
        server.WaitForExit()
    End Sub
End Class

''' <summary>Data Download in both modes, current quotes, and a downloaded file in the chart window,
''' against the quote service stand-in.</summary>
Public Class DownloadTests
    Implements IClassFixture(Of QuoteService)

    Private Shared Sub Download(ByVal first As Date, ByVal last As Date)
        Dim window As Downloads = Global.My.MyProject.Forms.Downloads
        window.Show()
        Ui.Pump()
        ' The date range is set before Save is clicked, since clicking Save starts the download
        ' for that range.
        window.CheckBox1.Checked = True
        window.dtpDataDe.Value = first
        window.dtpDataAte.Value = last
        CType(window.UserCmdEditarSoGrava1.Controls(0), ToolStrip).Items("ToolStripButton_Save").PerformClick()
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub Txt_ListsTheServiceSymbols_StoresWeights_AndDownloadsEachCheckedOne()
        Dim items As Object() = Nothing
        Ui.Run(Sub()
                   ' Without stored weights, the download also fetches the weights and the symbol
                   ' list from the server.
                   Setup.Start(Setup.Registered.Where(Function(l) Not l.StartsWith("Peso")))
                   Download(Today.AddDays(-10), Today)
                   items = Global.My.MyProject.Forms.Downloads.CheckedListBox1.Items.Cast(Of Object)().ToArray()
               End Sub)
        Assert.Equal(New Object() {"AAA", "BBB", "CCC"}, items)
        Assert.Empty(Ui.Messages)
        For Each code As String In items
            Dim lines As String() = File.ReadAllLines(Path.Combine("Dados", code & ".txt"))
            ' Ten days back through today is 11 days, one line each. The server sends the oldest
            ' day first, yet lines(0) is today, so the file is stored newest first.
            Assert.Equal(11, lines.Length)
            Assert.StartsWith(Format(Today, "dd-MM-yyyy") & ";", lines(0))
            Assert.StartsWith(Format(Today.AddDays(-10), "dd-MM-yyyy") & ";", lines(10))
        Next
        Dim saved As Users = Setup.ReadConfig()
        ' These values come from the server's "15,15,10,10,10,10,10,10,10,40,60": RSI 15, MACD 15,
        ' price trend (the ninth) 10, then the lower and upper yellow limits 40 and 60.
        Assert.Equal(New String() {"15", "15", "10", "40", "60"}, New String() {saved.WeightRSI, saved.WeightMACD, saved.WeightLastPrice, saved.LowerYellowLimit, saved.UpperYellowLimit})
        ' DownloadDate holds the first day of the range, with its time.
        Assert.Equal(Format(Today.AddDays(-10), "dd-MM-yyyy HH:mm:ss"), saved.DownloadDate)
        Assert.Equal("AAA;Alpha Industries;BBB;Beta Energy;CCC;Gamma Retail", saved.SampleCodes)
    End Sub

    <Fact>
    Public Sub Csv_ListsTheCodeListFile_AndDownloadsTheRangeOfEachCheckedName()
        Dim items As Object() = Nothing
        Dim first As Date = Today.AddDays(-40), last As Date = Today.AddDays(-20)
        Ui.Run(Sub()
                   ' Swapping the two registered flags makes the download read CSV instead of TXT.
                   ' The code list file holds name;code lines, and the list shows the names.
                   Setup.Start(Setup.Registered.Select(Function(l) If(l = "ReadFromCSV|False", "ReadFromCSV|True", If(l = "ReadFromTXT|True", "ReadFromTXT|False", l))))
                   File.WriteAllLines("myListCod.txt", {"Alpha;AAA", "Gamma;CCC"})
                   Download(first, last)
                   items = Global.My.MyProject.Forms.Downloads.CheckedListBox1.Items.Cast(Of Object)().ToArray()
               End Sub)
        Assert.Equal(New Object() {"Alpha", "Gamma"}, items)
        Assert.Empty(Ui.Messages)
        Dim saveEnded As Boolean = False
        Ui.Run(Sub()
                   ' Every item unchecked by keyboard, which raises no Click, leaves Save on.
                   Dim window As Downloads = Global.My.MyProject.Forms.Downloads
                   window.Show()
                   Ui.Pump()
                   window.CheckBox1.Checked = True
                   For i As Integer = 0 To window.CheckedListBox1.Items.Count - 1
                       ' SetItemChecked raises no Click, so Save stays enabled and the click still
                       ' has to finish.
                       window.CheckedListBox1.SetItemChecked(i, False)
                   Next
                   CType(window.UserCmdEditarSoGrava1.Controls(0), ToolStrip).Items("ToolStripButton_Save").PerformClick()
                   saveEnded = window.UserCmdEditarSoGrava1.Enabled
               End Sub)
        Assert.True(saveEnded)
        For Each name As String In items
            Dim lines As String() = File.ReadAllLines(Path.Combine("Dados", name & ".csv"))
            Assert.Equal("Date,Open,High,Low,Close,Volume,Adj Close", lines(0))
            ' A header line plus one line for each day from 40 through 20 days back (21 days)
            ' gives 22 lines, with the newest day first after the header.
            Assert.Equal(22, lines.Length)
            Assert.StartsWith(last.ToString("yyyy-MM-dd") & ",", lines(1))
            Assert.StartsWith(first.ToString("yyyy-MM-dd") & ",", lines(21))
        Next
    End Sub

    <Fact>
    Public Sub UnknownSymbol_FailsItsDownload()
        Ui.Run(Sub()
                   ' The server returns no result for ZZZ. The program reports the failure and
                   ' leaves an empty ZZZ.txt.
                   Setup.Start().Quotes.getDataTXT({"ZZZ"}, Today.AddDays(-5), Today)
               End Sub)
        Assert.Equal(New String() {"Download Failed for ZZZ. Probably the title is not available for download."}, Ui.Messages)
        Assert.Empty(File.ReadAllLines(Path.Combine("Dados", "ZZZ.txt")))
    End Sub

    <Fact>
    Public Sub DownloadedFile_OpensInTheChart_AndCurrentQuotesAddToday()
        Ui.Run(Sub()
                   Setup.Start()
                   ' The downloaded range ends yesterday, so a current quote can still add today's
                   ' row.
                   Download(Today.AddDays(-60), Today.AddDays(-1))
                   Setup.CloseWindows()
                   Setup.WriteQuotes("ZZZ", 60)
                   Dim chart As ChartView = Global.My.MyProject.Forms.ChartView
                   chart.Show()
                   Ui.Pump()
                   Dim app As de12d1 = Setup.MainWindow.yw92y19
                   Assert.Equal(New Object() {"AAA", "BBB", "CCC", "ZZZ"}, chart.cboDataFile.Items.Cast(Of Object)().OrderBy(Function(i) i).ToArray())
                   chart.cboDataFile.SelectedItem = "BBB"
                   ' The close is the fifth field of the newest line of BBB.txt.
                   Dim close As String = File.ReadAllLines(Path.Combine("Dados", "BBB.txt"))(0).Split(";"c)(4)
                   Assert.Equal(close, chart.txtPrice.Text.Replace(",", "."))
                   Assert.Equal(60, app.Quotes.dsQuotes.Tables(1).Rows.Count)
                   Assert.Empty(Ui.Messages)

                   ' For BBB, the current quote adds a 61st row dated today. Choosing ZZZ
                   ' afterwards reloads its 60 rows from file.
                   chart.RadioButton_GetCurrentQuotes.Checked = True
                   CType(chart.UsrCmdEditarChart1.Controls(0), ToolStrip).Items("ToolStripButton_Refresh").PerformClick()
                   Dim quotes As DataTable = app.Quotes.dsQuotes.Tables(0)
                   Assert.Equal(61, quotes.Rows.Count)
                   Assert.Equal(Today, CDate(quotes.Rows(60)(1)))
                   chart.cboDataFile.SelectedItem = "ZZZ"
                   Assert.Equal(60, app.Quotes.dsQuotes.Tables(0).Rows.Count)
               End Sub)
        ' This single message comes from the current-quotes steps, since the message list was
        ' still empty before them.
        Assert.Equal(New String() {"Current quotes not updated"}, Ui.Messages)
    End Sub
End Class
