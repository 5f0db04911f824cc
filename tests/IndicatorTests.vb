Imports System.IO
Imports easyTradeTool

''' <summary>The rules the chart window's jobs rest on: indicators, signal scoring, Fibonacci levels,
''' colours, and reading quote files.</summary>
Public Class IndicatorTests

    ''' <summary>Components built on a quote file of the given closes, high = close + 0.3,
    ''' low = close - 0.7, volume 1000 + 100 a day, with short indicator periods.</summary>
    Private Shared Function Calculated(ByVal closes As Decimal(), ByVal configure As Action(Of Users)) As de12d1
        Dim app As de12d1 = Setup.Start()
        Dim lines As New List(Of String)
        For i As Integer = 0 To closes.Length - 1
            ' Lines are inserted at the front, so the file lists the newest day first and the
            ' oldest last, the same order the reader is shown to invert. Open is close - 0.2, and
            ' volume rises by 100 from 1000 on the oldest bar.
            lines.Insert(0, String.Format(Globalization.CultureInfo.InvariantCulture, "{0:dd-MM-yyyy};{1};{2};{3};{4};{5}",
                Today.AddDays(i - closes.Length), closes(i) - 0.2D, closes(i) + 0.3D, closes(i) - 0.7D, closes(i), 1000 + 100 * i))
        Next
        ' The relative path works because Setup.Start has just made a new working folder, with an
        ' empty Dados folder, the current directory.
        File.WriteAllLines("Dados/SERIES.txt", lines)
        app.Quotes.FileName = "Dados/SERIES.txt"
        app.Quotes.fillDataSetFromTXT()
        With app.kv39k9
            ' Periods are passed as text and kept at 2 or 3, so the eight closes are enough for
            ' every indicator to warm up well before the last bar.
            .RsiPeriod = "3" : .FastMaPeriod = "2" : .SlowMaPeriod = "3" : .MacdPeriod = "2"
            .StochKPeriod = "3" : .StochDPeriod = "2" : .VolumeADPeriod = "2" : .CurrentLevel = "0"
        End With
        ' The caller's changes run after these defaults, so a test can override any weight or
        ' level before calculation.
        configure(app.kv39k9)
        ' The argument is the number of bars the signal is averaged over; the signal test below
        ' shows a 2-bar mean.
        app.Indicators.Calculate("2")
        Return app
    End Function

    ''' <summary>
    ''' The closes alternate between rising and falling around a slow climb. The last three changes
    ''' are +1.5, -0.5 and +1.5.
    ''' </summary>
    Private Shared ReadOnly Closes As Decimal() = {10D, 11D, 10.5D, 12D, 11.5D, 13D, 12.5D, 14D}

    <Fact>
    Public Sub Indicators_OnAKnownSeries()
        Dim app As de12d1 = Calculated(Closes, Sub(u)
                                               End Sub)
        With app.Indicators
            ' RSI 3: gains 1.5, 1.5 and loss 0.5 in the last three changes.
            Assert.Equal(100 - 100 / (1 + (3 / 3) / (0.5 / 3)), CDbl(.Rsi), 6)
            ' Volume A/D 2: multiplier (0.7 - 0.3) / 1 = 0.4 of volumes 1600 and 1700.
            Assert.Equal(660D, CDec(.VolumeAD))
            ' MACD 2 over slow(3) - fast(2) differences of the last two bars.
            Dim diff6 As Double = (11.5 + 13 + 12.5) / 3 - (13 + 12.5) / 2, diff7 As Double = (13 + 12.5 + 14) / 3 - (12.5 + 14) / 2
            ' Worked through, diff6 is 12.333 - 12.75 = -0.4167 and diff7 is 13.1667 - 13.25 =
            ' -0.0833. Their mean is -0.25, so MACD is 2 * 0.1667, about 0.333.
            Assert.Equal(2 * (diff7 - (diff6 + diff7) / 2), CDbl(.Macd), 6)
            ' This is the 2-bar mean of the last two closes: (12.5 + 14) / 2.
            Assert.Equal(13.25D, CDec(.FastMa))
            ' %K 3: (14 - 11.8) / (14.3 - 11.8); %D 2: mean with the previous %K of 68.
            Assert.Equal(88D, CDec(.StochK))
            ' The earlier %K comes from bar 6. Its lows are 10.8, 12.3 and 11.8, and its highs
            ' 11.8, 13.3 and 12.8, giving (12.5 - 10.8) / (13.3 - 10.8) = 1.7 / 2.5.
            Assert.Equal(78D, CDec(.StochD))
            Assert.Equal(14D, CDec(.LastClose))
            Assert.Equal(12.5D, CDec(.PrevClose))
        End With
        ' The second table holds one row of indicator text per quote. Rows run oldest first, so
        ' row 7 is the newest bar.
        Dim indicators As DataTable = app.Quotes.dsQuotes.Tables(1)
        Assert.Equal(Closes.Length, indicators.Rows.Count)
        ' Values are stored as text with a comma decimal and two places, not as numbers.
        Assert.Equal("88,00", CStr(indicators.Rows(7)("strSTOK")))
        ' Only rising closes in the RSI window: no losses give 100.
        Assert.Equal(100D, CDec(Calculated({10D, 11D, 12D, 13D, 14D}, Sub(u)
                                                                         End Sub).Indicators.Rsi))
    End Sub

    <Fact>
    Public Sub Signal_ScoresThePriceTrend_AveragesOverTheSignalPeriod_AndMarksYellow()
        Dim app As de12d1 = Calculated(Closes, Sub(u)
                                               ' Every weight except the last-price one is zeroed,
                                               ' so the score reduces to whether the close rose.
                                               u.WeightRSI = "0" : u.WeightMACD = "0" : u.WeightVolumeAD = "0" : u.WeightFastSTO = "0"
                                               u.WeightLastRSI = "0" : u.WeightLastMACD = "0" : u.WeightLastVolumeAD = "0" : u.WeightLastFastSTO = "0"
                                               u.WeightLastPrice = "100" : u.CurrentLevel = "50"
                                           End Sub)
        ' The last bar rose (100) and the one before fell (0): the 2-bar mean is 50.
        Assert.Equal(50, CInt(app.Indicators.GreenSignal))
        ' Red also comes out as 50 here, matching green.
        Assert.Equal(50, CInt(app.Indicators.RedSignal))
        Dim last As DataRow = app.Quotes.dsQuotes.Tables(1).Rows(7)
        ' The newest row carries the three signal columns as text. Yellow shows 50, the
        ' CurrentLevel set above.
        Assert.Equal(New String() {"50", "50", "50"}, New String() {CStr(last("strGreen")), CStr(last("strRed")), CStr(last("strYellow"))})
        ' Bars 3 to 7 are scored: RSI and MACD are 0 while they warm up.
        Assert.Equal(5, app.Indicators.SignalLog.Count)
    End Sub

    <Fact>
    Public Sub FewerThanTwoQuotes_ResetsAndClearsTheValues()
        Dim events As New List(Of String)
        Dim app As de12d1 = Calculated(Closes, Sub(u)
                                               End Sub)
        ' The handler is added after the first calculation, so only the next Calculate call is
        ' counted.
        AddHandler app.Indicators.CalculationDone, Sub() events.Add("done")
        ' This cut leaves fewer than two quotes in the dataset.
        app.Quotes.CutRange(3, 3)
        app.Indicators.Calculate("2")
        ' The event is still raised on the reset path, once for this call.
        Assert.Equal(New String() {"done"}, events)
        Assert.Equal(0D, CDec(app.Indicators.Rsi))
        Assert.Equal(0D, CDec(app.Indicators.LastClose))
    End Sub

    <Fact>
    Public Sub Fibonacci_RetracementsAndExtensions()
        Dim levels As New indicator
        Dim raised As Integer = 0
        AddHandler levels.RetracementsCalculated, Sub() raised += 1
        levels.CalculateRetracements("100", "110")
        ' Range 10, so the levels are 110 - 0.382*10 = 106.18, 110 - 5 = 105 and 110 - 6.18 =
        ' 103.82.
        Assert.Equal(New Decimal() {106.18D, 105D, 103.82D, 10D}, New Decimal() {CDec(levels.Retracement382), CDec(levels.Retracement50), CDec(levels.Retracement618), CDec(levels.FiboRange)})
        levels.CalculateExtensions(0)
        ' With argument 0 the extensions are measured from the 38.2% retracement: 106.18 + 6.18,
        ' 106.18 + 10 and 106.18 + 16.18.
        Assert.Equal(New Decimal() {112.36D, 116.18D, 122.36D}, New Decimal() {CDec(levels.Extension618), CDec(levels.Extension100), CDec(levels.Extension1618)})
        levels.CalculateExtensions(2)
        ' With argument 2 the base is the 61.8% level: 103.82 + 6.18 = 110.
        Assert.Equal(110D, CDec(levels.Extension618))
        levels.CalculateRetracements("110,5", "100")
        ' "110,5" is read with a comma decimal. An end below the start zeroes the levels and the
        ' start, but FiboRange still holds the negative difference.
        Assert.Equal(New Decimal() {0, 0, -10.5D}, New Decimal() {CDec(levels.Retracement382), CDec(levels.FiboStart), CDec(levels.FiboRange)})
        ' A stop below the start gives no extensions either.
        levels.CalculateExtensions(0)
        Assert.Equal(New Decimal() {0, 0, 0}, New Decimal() {CDec(levels.Extension618), CDec(levels.Extension100), CDec(levels.Extension1618)})
        ' Only the first, valid retracement call raised the event; the reversed one did not.
        Assert.Equal(1, raised)
    End Sub

    <Fact>
    Public Sub ToDecimalValue_TakesDotOrComma_WithoutRounding()
        Assert.Equal(12.5D, Utils.ToDecimalValue("12,5"))
        Assert.Equal(12.5D, Utils.ToDecimalValue("12.5"))
        Assert.Equal(-1234.56789D, Utils.ToDecimalValue("-1234.56789"))
        ' Empty text throws rather than yielding zero.
        Assert.Throws(Of FormatException)(Function() Utils.ToDecimalValue(""))
        ' The chart's own reader, under a culture with a comma decimal point.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Under this culture the comma is the decimal separator, yet the reader still takes "0.5"
        ' as one half.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-PT")
        Try
            Assert.Equal(0.5D, Helpers.ToRoundedDecimal("0.5"))
        Finally
            ' The culture is put back in Finally so a failed assertion cannot leak it into later
            ' tests.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub Colours_OfIndicatorValues()
        Dim colours As New List(Of Color)
        ' ChartView is a window control, so it is built and used on the shared UI thread.
        Ui.Run(Sub()
                   Dim chart As New ChartView
                   ' Each tuple is value, two limits and a mode. In mode 1, above 70 is red, below
                   ' 30 green, and between them empty. In mode 2, 0 gives red and 1 green. In mode
                   ' 3, below 20 is green, above 80 red, between them black, and exactly 20 empty.
                   For Each c In {(75D, 70D, 30D, 1), (25D, 70D, 30D, 1), (50D, 70D, 30D, 1), (0D, 0D, 0D, 2), (1D, 0D, 0D, 2), (50D, 20D, 80D, 3), (10D, 20D, 80D, 3), (90D, 20D, 80D, 3), (20D, 20D, 80D, 3)}
                       colours.Add(chart.IndicatorColor(c.Item1, c.Item2, c.Item3, c.Item4))
                   Next
                   chart.Dispose()
               End Sub)
        Assert.Equal(New Color() {Color.Red, Color.Green, Color.Empty, Color.Red, Color.Green, Color.Black, Color.Green, Color.Red, Color.Empty}, colours)
    End Sub

    <Fact>
    Public Sub QuoteFiles_AreInvertedToOldestFirst_AndABadLineFailsTheRead()
        Dim app As de12d1 = Nothing
        Dim read As Boolean = True
        ' The program's components are built on the UI thread, since its default form instances
        ' belong to the thread that made them.
        Ui.Run(Sub() app = Setup.Start())
        ' The three text lines are newest first. The CSV has a header row, ISO dates and an extra
        ' adjusted-close column.
        File.WriteAllLines("Dados/T.txt", {"02-01-2026;1.5;2.5;1;1.8;200", "01-01-2026;1;2.2;0.4;1.5;150", "31-12-2025;1;2;0.5;1.2;100"})
        File.WriteAllLines("Dados/C.csv", {"Date,Open,High,Low,Close,Volume,Adj Close", "2026-01-02,1.5,2,1,1.8,200,1.8", "2026-01-01,1,2,0.5,1.2,100,1.2"})
        Dim quotes As QuoteData = app.Quotes
        Ui.Run(Sub()
                   quotes.FileName = "Dados/T.txt"
                   Assert.True(quotes.fillDataSetFromTXT())
                   Dim rows As DataRowCollection = quotes.dsQuotes.Tables(0).Rows
                   Assert.Equal(New Object() {0, New Date(2025, 12, 31), "1,2"}, New Object() {rows(0)(0), rows(0)(1), rows(0)(5)})
                   ' Oldest first, the highs are 2, 2.2 and 2.5, and the lows 0.5, 0.4 and 1. So
                   ' the highest high is at row 2 and the lowest low at row 1.
                   Assert.Equal(New Object() {2, "1,8", 2, 1}, New Object() {rows(2)(0), rows(2)(5), quotes.HighIndex, quotes.LowIndex})
                   quotes.FileName = "Dados/C.csv"
                   Assert.True(quotes.fillDataSetFromCSV())
                   ' The CSV is inverted too. GetClose may return dot decimals, so dots are
                   ' swapped for commas before comparing.
                   Assert.Equal(New Object() {New Date(2026, 1, 1), "1,2", "1,8"}, New Object() {quotes.dsQuotes.Tables(0).Rows(0)(1), quotes.GetClose(0).Replace(".", ","), quotes.GetClose(1).Replace(".", ",")})
               End Sub)
        Ui.Run(Sub()
                   ' The middle line has an empty date field, which fails the whole read.
                   File.WriteAllLines("Dados/T.txt", {"02-01-2026;1.5;2;1;1.8;200", ";1;2;0.5;1.5;150", "31-12-2025;1;2;0.5;1.2;100"})
                   quotes.FileName = "Dados/T.txt"
                   Assert.False(quotes.fillDataSetFromTXT())
                   ' A failed read leaves the quote table empty rather than partly filled.
                   Assert.Equal(0, quotes.dsQuotes.Tables(0).Rows.Count)
                   ' A line with only two fields also fails.
                   File.WriteAllLines("Dados/T.txt", {"02-01-2026;1.5"})
                   read = quotes.fillDataSetFromTXT()
                   File.AppendAllLines("Dados/C.csv", {"x,y"})
                   quotes.FileName = "Dados/C.csv"
                   quotes.fillDataSetFromCSV()
               End Sub)
        Assert.False(read)
        ' The three failing reads show four message boxes between them, in this order.
        Assert.Equal(New String() {"Error reading datafile", "Unable to fill dataset", "Unable to fill dataset", "Unable to fill dataset"}, Ui.Messages)
    End Sub
End Class
