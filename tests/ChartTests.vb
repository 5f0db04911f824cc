Imports System.IO
Imports System.Globalization
Imports easyTradeTool

''' <summary>The chart window's jobs, driven as a user drives them, on a quote file the test writes.</summary>
Public Class ChartTests

    ''' <summary>
    ''' Turns a decimal comma into a point before parsing with the invariant culture, so text shown
    ''' in either culture compares with the test's decimals; for example "12,34" gives 12.34.
    ''' </summary>
    Private Shared Function Number(ByVal text As String) As Decimal
        Return Decimal.Parse(text.Replace(",", "."), CultureInfo.InvariantCulture)
    End Function

    Private Shared Sub Click(ByVal chart As ChartView, ByVal name As String)
        ' The command bar's first child control is its ToolStrip, and the button is looked up by
        ' name on it; PerformClick raises the button's Click handler, as a mouse click would.
        CType(chart.UsrCmdEditarChart1.Controls(0), ToolStrip).Items(name).PerformClick()
        Ui.Pump()
    End Sub

    ''' <summary>The chart window opened on a 60-day file, as the toolbar opens it.</summary>
    Private Shared Function OpenChart(ByRef closes As List(Of Decimal)) As ChartView
        ' Setup.Start runs first, then the quote file is written, so the chart window finds the
        ' file when it opens.
        Setup.Start()
        ' The returned closes are indexed by day: index i is the close for Today.AddDays(-60 + i),
        ' so index 0 is 60 days ago and index 59, the newest, is yesterday.
        closes = Setup.WriteQuotes("TEST", 60)
        ' The default form instance is the one that CustomDataView, SignalHistoryView and the
        ' later asserts reach through My.Forms and Setup.MainWindow.
        Dim chart As ChartView = Global.My.MyProject.Forms.ChartView
        chart.Show()
        Ui.Pump()
        Return chart
    End Function

    <Fact>
    Public Sub Open_LoadsTheFile_ShowsLastValuesSignalAndBindsTheReport()
        Ui.Run(Sub()
                   Dim closes As List(Of Decimal) = Nothing
                   Dim chart As ChartView = OpenChart(closes)
                   Dim app As de12d1 = Setup.MainWindow.yw92y19
                   Assert.Equal(New Object() {"TEST"}, chart.cboDataFile.Items.Cast(Of Object)().ToArray())
                   ' txtPrice shows the newest close.
                   Assert.Equal(closes(59), Number(chart.txtPrice.Text))
                   ' The percent change runs from the second-newest close to the newest, rounded
                   ' to 2 places; for example 10.00 to 10.50 gives 5.
                   Assert.Equal(Math.Round((closes(59) - closes(58)) / closes(58) * 100, 2).ToString() & "%", chart.txtPercPrice.Text)
                   Assert.Equal(CDec(app.Indicators.Rsi), Number(chart.txtValueRSI.Text))
                   ' The RSI text colour comes from IndicatorColor with 70 and 30 as its limits.
                   Assert.Equal(chart.IndicatorColor(Number(chart.txtValueRSI.Text), 70, 30, 1), chart.txtValueRSI.ForeColor)
                   ' Tables(1) holds one indicator row for each of the 60 quotes.
                   Assert.Equal(60, app.Quotes.dsQuotes.Tables(1).Rows.Count)
                   Assert.InRange(CInt(app.Indicators.GreenSignal), 1, 100)
                   ' Label17 and Label18 show the dates of the lowest and the highest close,
                   ' mapped back through Today.AddDays(-60 + index); IndexOf takes the first day
                   ' if a value repeats.
                   Assert.Equal(New String() {"Day Min: " & FormatDateTime(Today.AddDays(-60 + closes.IndexOf(closes.Min())), DateFormat.ShortDate),
                                              "Day Max: " & FormatDateTime(Today.AddDays(-60 + closes.IndexOf(closes.Max())), DateFormat.ShortDate)},
                                New String() {chart.Label17.Text, chart.Label18.Text})
                   ' After opening, the report path is Chart2.xml, the same one the Candlestick
                   ' option selects.
                   Assert.Equal("Chart2.xml", chart.ReportViewer1.LocalReport.ReportPath)
                   ' The report gets two data sources in a fixed order: quotes (Tables(0)) first,
                   ' then indicators (Tables(1)).
                   Assert.Equal(New Object() {app.Quotes.dsQuotes.Tables(0), app.Quotes.dsQuotes.Tables(1)},
                                chart.ReportViewer1.LocalReport.DataSources.Select(Function(d) d.Value).ToArray())
                   ' The upper yellow limit reaches the report as the string "60".
                   Assert.Contains(chart.ReportViewer1.LocalReport.Parameters, Function(p) p.Name = "paramAmareloSup" AndAlso p.Value = "60")
                   Assert.False(chart.ProgressBar1.Visible)
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub Open_WithoutWeights_AsksForDataFromTheServer()
        Ui.Run(Sub()
                   ' Registered lines that start with "Peso" are dropped, so no signal weights are
                   ' stored and the window must refuse to work.
                   Setup.Start(Setup.Registered.Where(Function(l) Not l.StartsWith("Peso")))
                   Setup.WriteQuotes("TEST", 60)
                   Global.My.MyProject.Forms.ChartView.Show()
                   Ui.Pump()
               End Sub)
        ' This text ends with a period. The no-data text in the next test has none, and each
        ' assertion depends on the exact wording.
        Assert.Equal(New String() {"You must get Data from the server."}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub Open_WithNoData_ShowsOnlyTheProgramsOwnMessages()
        Dim messages As New List(Of String())
        ' The first pass opens the window with no quote file at all. The second adds a zero-byte
        ' EMPTY.txt, so a file is found but it has no rows.
        For Each empty As Boolean In {False, True}
            Ui.Run(Sub()
                       Setup.Start()
                       If empty Then File.WriteAllText(Path.Combine("Dados", "EMPTY.txt"), "")
                       Global.My.MyProject.Forms.ChartView.Show()
                       Ui.Pump()
                   End Sub)
            ' A copy is taken after each pass so that each pass's messages are compared on their
            ' own.
            messages.Add(Ui.Messages.ToArray())
        Next
        Assert.Equal(New String() {"You must get Data from the server"}, messages(0))
        Assert.Equal(New String() {"Insuficient rows. Some indicators may not be calculated."}, messages(1))
    End Sub

    <Fact>
    Public Sub ChartType_Indicators_AndSignalPeriod()
        Ui.Run(Sub()
                   Dim chart As ChartView = OpenChart(Nothing)
                   ' Line mode uses Chart1.xml and turns on the moving-average check box;
                   ' Candlestick switches back to Chart2.xml and disables that box.
                   chart.RadioButton_Line.Checked = True
                   Assert.Equal("Chart1.xml", chart.ReportViewer1.LocalReport.ReportPath)
                   Assert.True(chart.chkMMS1.Enabled AndAlso chart.chkMMS1.Checked)
                   chart.RadioButton_Candlestick.Checked = True
                   Assert.Equal("Chart2.xml", chart.ReportViewer1.LocalReport.ReportPath)
                   Assert.False(chart.chkMMS1.Enabled)
                   chart.RadioButton_RSI.Checked = True
                   Assert.Contains(chart.ReportViewer1.LocalReport.Parameters, Function(p) p.Name = "paramRSI" AndAlso p.Value = "True")
                   ' lblSignal shows the signal period divided by 10 in the current culture, so 14
                   ' shows 1.4 and 6 shows 0.6.
                   chart.txtSignal.Text = "14"
                   Assert.Equal((1.4).ToString(), chart.lblSignal.Text)
                   chart.txtSignal.Text = "6"
                   Assert.Equal((0.6).ToString(), chart.lblSignal.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChartCommands_CutRetracementsProjectionsRefresh()
        Ui.Run(Sub()
                   Dim closes As List(Of Decimal) = Nothing
                   Dim chart As ChartView = OpenChart(closes)
                   Dim quotes As DataTable = Nothing
                   Dim app As de12d1 = Setup.MainWindow.yw92y19

                   Click(chart, "ToolStripButton_Retracements")
                   ' The expected range runs from 0.5 below the lowest close to 0.5 above the
                   ' highest; for closes of 20 to 30 that gives low 19.5, high 30.5 and range 11.
                   Dim low As Decimal = closes.Min() - 0.5D, high As Decimal = closes.Max() + 0.5D, range As Decimal = high - low
                   ' Each level is high minus the rounded share of the range. With range 11 and
                   ' high 30.5, the 38.2% level is 30.5 - 4.20 = 26.30, the 50% level is 25.00 and
                   ' the 61.8% level is 23.70.
                   Assert.Equal(New Decimal() {high - Math.Round(range * 0.382D, 2), high - Math.Round(range * 0.5D, 2), high - Math.Round(range * 0.618D, 2)},
                                New Decimal() {Number(chart.txt382.Text), Number(chart.txt50.Text), Number(chart.txt618.Text)})

                   ' Index 1 of cboFibo makes the 50% retracement the base. The three boxes then
                   ' hold base + 1.618, base + 1 and base + 0.618 ranges; with base 25.00 and
                   ' range 11 that gives 42.80, 36.00 and 31.80.
                   chart.cboFibo.SelectedIndex = 1
                   Click(chart, "ToolStripButton_Projections")
                   Dim base As Decimal = high - Math.Round(range * 0.5D, 2)
                   Assert.Equal(New Decimal() {Math.Round(base + range * 1.618D, 2), Math.Round(base + range, 2), Math.Round(base + range * 0.618D, 2)},
                                New Decimal() {Number(chart.txtProj382.Text), Number(chart.txtProj50.Text), Number(chart.txtProj618.Text)})

                   ' Cutting keeps days 10 through 40 inclusive, which is 31 rows, renumbered from
                   ' 0 in column 0. Column 5 of the first row holds the close of day 10, and the
                   ' indicator table is cut to the same 31 rows.
                   chart.TrackBar_Start.Value = 10
                   chart.TrackBar_Stop.Value = 40
                   Click(chart, "ToolStripButton_ChartCut")
                   quotes = app.Quotes.dsQuotes.Tables(0)
                   Assert.Equal(31, quotes.Rows.Count)
                   Assert.Equal(Enumerable.Range(0, 31).ToArray(), quotes.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
                   Assert.Equal(closes(10), Number(CStr(quotes.Rows(0)(5))))
                   Assert.Equal(31, app.Quotes.dsQuotes.Tables(1).Rows.Count)

                   ' A start equal to the stop is rejected with a single message, which also shows
                   ' that the first cut raised none.
                   chart.TrackBar_Start.Value = chart.TrackBar_Stop.Value
                   Click(chart, "ToolStripButton_ChartCut")
                   Assert.Equal(New String() {"Track Bar Start value must be less then Track Bar Stop value"}, Ui.Messages)

                   ' Refresh reloads all 60 rows and clears the retracement boxes.
                   Click(chart, "ToolStripButton_Refresh")
                   Assert.Equal(60, app.Quotes.dsQuotes.Tables(0).Rows.Count)
                   Assert.Equal("", chart.txt382.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomData_EditSave_ThenCustomDayForecastAddsTomorrow()
        Ui.Run(Sub()
                   Dim closes As List(Of Decimal) = Nothing
                   Dim chart As ChartView = OpenChart(closes)
                   Dim custom As CustomDataView = Global.My.MyProject.Forms.CustomDataView
                   custom.Show()
                   Ui.Pump()
                   ' The custom-data window opens on the newest close, with Save disabled until
                   ' something is edited.
                   Assert.Equal(closes(59), Number(custom.TextBox_Close.Text))
                   Assert.False(custom.UserCmdEditarSoGrava1.GravarEnabled)
                   Dim newClose As Decimal = Math.Round(closes(59) * 1.05D, 2)
                   custom.TextBox_Close.Text = newClose.ToString(CultureInfo.InvariantCulture)
                   ' Label_dif shows the change from the newest close as a percentage formatted
                   ' "#,##0.00 %", green for a rise; for example 5% above a close of 10.00 shows
                   ' 5.00 %. An empty close clears the label.
                   Assert.Equal(Format((newClose - closes(59)) * 100 / closes(59), "#,##0.00") & " %", custom.Label_dif.Text)
                   Assert.Equal(Color.Green, custom.Label_dif.ForeColor)
                   custom.TextBox_Close.Text = ""
                   Assert.Equal("", custom.Label_dif.Text)
                   custom.TextBox_Close.Text = newClose.ToString(CultureInfo.InvariantCulture)
                   ' Closing asks "Did you want to save?". Yes is set beforehand so the edit is
                   ' saved, the form is disposed and LastQuote.Close holds the new close.
                   Ui.Answer = DialogResult.Yes
                   CType(custom.UserCmdEditarSoGrava1.Controls(0), ToolStrip).Items("ToolStripButton_Close").PerformClick()
                   Ui.Pump()
                   Assert.Equal(New String() {"Did you want to save?"}, Ui.Messages)
                   Assert.True(custom.IsDisposed)
                   Dim app As de12d1 = Setup.MainWindow.yw92y19
                   Assert.Equal(newClose.ToString(CultureInfo.InvariantCulture), app.LastQuote.Close)

                   ' With CustomDayForecast selected, Refresh appends a 61st row dated tomorrow
                   ' whose column 5 holds the saved custom close.
                   chart.RadioButton_CustomDayForecast.Checked = True
                   Click(chart, "ToolStripButton_Refresh")
                   Dim quotes As DataTable = app.Quotes.dsQuotes.Tables(0)
                   Assert.Equal(61, quotes.Rows.Count)
                   Assert.Equal(Today.AddDays(1), CDate(quotes.Rows(60)(1)))
                   Assert.Equal(newClose, Number(CStr(quotes.Rows(60)(5))))
               End Sub)
    End Sub

    <Fact>
    Public Sub SignalHistory_ListsEveryQuoteWithItsIndicators()
        Ui.Run(Sub()
                   OpenChart(Nothing)
                   Dim history As SignalHistoryView = Global.My.MyProject.Forms.SignalHistoryView
                   history.Show()
                   Ui.Pump()
                   ' The grid holds one row per quote. strSinal, strRSI, strMACD and strSTO mirror
                   ' the indicator columns strGreen, strRSI, strMACD and strSTOD, checked at the
                   ' first, middle and last rows.
                   Dim grid As DataTable = CType(history.DataGridView1.DataSource, DataTable)
                   Dim indicators As DataTable = Setup.MainWindow.yw92y19.Quotes.dsQuotes.Tables(1)
                   Assert.Equal(60, grid.Rows.Count)
                   For Each i As Integer In {0, 30, 59}
                       Assert.Equal(New Object() {indicators.Rows(i)("strGreen"), indicators.Rows(i)("strRSI"), indicators.Rows(i)("strMACD"), indicators.Rows(i)("strSTOD")},
                                    New Object() {grid.Rows(i)("strSinal"), grid.Rows(i)("strRSI"), grid.Rows(i)("strMACD"), grid.Rows(i)("strSTO")})
                   Next
               End Sub)
    End Sub
End Class
