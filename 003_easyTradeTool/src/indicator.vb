' Computes technical indicators and buy/sell signal scores from the application's quote rows, plus
' Fibonacci retracement and extension levels from a start and stop price. Calculate first resets
' every rolling window. It then walks the quotes in order, passing each bar to the running-sum
' helpers (volume A/D, RSI, fast and slow SMA, MACD, stochastic K and D) and writing one row per
' bar into the Indicators table. Each helper keeps its own queue and sum between calls, so it must
' get one call per bar, in bar order, after that reset. ComputeSignals turns current and previous
' indicator values into a weighted green score smoothed by SignalSma. initialize must run first,
' because every calculation reads quotes and settings through app.
Namespace easyTradeTool
Public Class indicator
    ''' <summary>
    ''' CalculationDone and SignalsCalculated are raised back to back, and only when Calculate
    ''' finishes without an exception; the Fibonacci methods raise RetracementsCalculated and
    ''' ExtensionsCalculated.
    ''' </summary>
    Public Event CalculationDone()
    Public Event SignalsCalculated()
    Public Event ExtensionsCalculated()
    Public Event RetracementsCalculated()
    Public Event DataCleared()

#Region "System Components"
    ''' <summary>
    ''' Set by initialize and read on every bar for quote values, the Quotes and Indicators tables
    ''' and the kv39k9 settings; it is Nothing until initialize runs.
    ''' </summary>
    Private app As de12d1
#End Region

#Region "Member Variables"

    ' Macro variables for RSI Calculation
    Private rsiGainSum As Decimal = 0
    Private rsiLossSum As Decimal = 0
    ''' <summary>
    ''' Gains and losses are parallel queues: each RSI call enqueues exactly one value into both, so
    ''' their counts stay equal and they can be dequeued together.
    ''' </summary>
    Private rsiGains As Queue(Of Decimal) = New Queue(Of Decimal)
    Private rsiLosses As Queue(Of Decimal) = New Queue(Of Decimal)
    ''' <summary>
    ''' Zero marks "no previous close yet", so the first RSI call records a change of 0.
    ''' </summary>
    Private rsiPrevClose As Decimal = 0
    Private rsiChange As Decimal = 0
    Private rsiAvgGain As Decimal = 0
    Private rsiAvgLoss As Decimal = 0

    'Macro Variables for fast MA
    Private fastMaSum As Decimal = 0
    Private fastMaInitialized As Boolean = False
    ''' <summary>
    ''' Holds at most the last period prices; the sum beside it is kept equal to their total so the
    ''' average costs no loop.
    ''' </summary>
    Private fastMaQueue As Queue(Of Decimal) = New Queue(Of Decimal)

    'Macro Variables for slow MA
    Private slowMaSum As Decimal = 0
    Private slowMaInitialized As Boolean = False
    Private slowMaQueue As Queue(Of Decimal) = New Queue(Of Decimal)

    'Macro Variables for Accumulation/Distribution
    Private volumeADSum As Decimal = 0
    Private volumeADInitialized As Boolean = False
    ''' <summary>
    ''' Holds per-bar money-flow values (range-position multiplier times volume), not raw volumes.
    ''' </summary>
    Private volumeADQueue As Queue(Of Decimal) = New Queue(Of Decimal)

    'Macro Variables for MACD
    Private macdSum As Decimal = 0
    Private macdInitialized As Boolean = False
    ''' <summary>
    ''' Holds slow-minus-fast moving-average differences, one per bar once the slow average is warm.
    ''' </summary>
    Private macdQueue As Queue(Of Decimal) = New Queue(Of Decimal)

    'Macro Variables for signal average
    Private signalSum As Decimal = 0
    Private signalInitialized As Boolean = False
    ''' <summary>
    ''' Holds raw green scores from ComputeSignals, added only on bars where signals were computed.
    ''' </summary>
    Private signalQueue As Queue(Of Decimal) = New Queue(Of Decimal)

    ' Stochastic Variables
    Private stochHighSum As Decimal = 0
    Private stochLowSum As Decimal = 0
    Private stochInitialized As Boolean = False
    ''' <summary>
    ''' Parallel windows of recent highs and lows, scanned for the extreme values on each bar once
    ''' full.
    ''' </summary>
    Private stochHighQueue As Queue(Of Decimal) = New Queue(Of Decimal)
    Private stochLowQueue As Queue(Of Decimal) = New Queue(Of Decimal)
    Private stochSmaSum As Decimal = 0
    Private stochSmaInitialized As Boolean = False
    ''' <summary>
    ''' Holds recent stochastic K values, including the zeros K returns during its warm-up.
    ''' </summary>
    Private stochSmaQueue As Queue(Of Decimal) = New Queue(Of Decimal)

#End Region

#Region "Indicator Variables"
    ''' <summary>
    ''' Each current value has a Prev partner: Calculate copies current into Prev before working out
    ''' the new bar, and ComputeSignals compares the two pairs to score direction.
    ''' </summary>
    Private _lastClose As Decimal
    Private _prevClose As Decimal
    Private _rsi As Decimal
    Private _prevRsi As Decimal
    Private _volume As Decimal
    Private _prevVolume As Decimal
    Private _volumeAD As Decimal
    Private _prevVolumeAD As Decimal
    Private _macd As Decimal
    Private _prevMacd As Decimal
    Private _stochK As Decimal
    Private _stochD As Decimal
    Private _prevStochK As Decimal
    Private _prevStochD As Decimal
    Private _fastMa As Decimal
    Private _slowMa As Decimal
    Private _greenSignal As Integer
    Private _redSignal As Integer
    ''' <summary>
    ''' Fibonacci levels stay 0 until CalculateRetracements and CalculateExtensions fill them.
    ''' </summary>
    Private _extension1618 As Decimal = 0
    Private _extension100 As Decimal = 0
    Private _extension618 As Decimal = 0
    Private _retracement382 As Decimal = 0
    Private _retracement50 As Decimal = 0
    Private _retracement618 As Decimal = 0
    Private _fiboRange As Decimal = 0
    Private _fiboStart As Decimal = 0
    Private _fiboStop As Decimal = 0
    Private _extraLevel1 As Decimal = 0
    Private _extraLevel2 As Decimal = 0
    ''' <summary>
    ''' Gets one text line per bar that runs ComputeSignals; Calculate clears it at the start of
    ''' each run.
    ''' </summary>
    Private _signalLog As List(Of String) = New List(Of String)
#End Region

#Region "Initialize"
    ''' <summary>
    ''' Must be called before Calculate, because every calculation dereferences app.
    ''' </summary>
    Public Sub initialize(ByVal Apl As de12d1)
        app = Apl
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Every property exposes a typed field as Object, so a setter converts the assigned value to
    ''' the field's type through late-bound conversion, and a value that cannot convert raises an
    ''' exception.
    ''' </summary>
    Public Property LastClose() As Object
        Get
            Return _lastClose
        End Get
        Set(ByVal value As Object)
            Me._lastClose = value
        End Set
    End Property
    Public Property PrevClose() As Object
        Get
            Return _prevClose
        End Get
        Set(ByVal value As Object)
            Me._prevClose = value
        End Set
    End Property
    Public Property Rsi() As Object
        Get
            Return _rsi
        End Get
        Set(ByVal value As Object)
            Me._rsi = value
        End Set
    End Property
    Public Property PrevRsi() As Object
        Get
            Return _prevRsi
        End Get
        Set(ByVal value As Object)
            Me._prevRsi = value
        End Set
    End Property
    Public Property VolumeAD() As Object
        Get
            Return _volumeAD
        End Get
        Set(ByVal value As Object)
            Me._volumeAD = value
        End Set
    End Property
    Public Property PrevVolumeAD() As Object
        Get
            Return _prevVolumeAD
        End Get
        Set(ByVal value As Object)
            Me._prevVolumeAD = value
        End Set
    End Property
    Public Property Macd() As Object
        Get
            Return _macd
        End Get
        Set(ByVal value As Object)
            Me._macd = value
        End Set
    End Property
    Public Property PrevMacd() As Object
        Get
            Return _prevMacd
        End Get
        Set(ByVal value As Object)
            Me._prevMacd = value
        End Set
    End Property
    Public Property StochK() As Object
        Get
            Return _stochK
        End Get
        Set(ByVal value As Object)
            Me._stochK = value
        End Set
    End Property
    Public Property StochD() As Object
        Get
            Return _stochD
        End Get
        Set(ByVal value As Object)
            Me._stochD = value
        End Set
    End Property
    Public Property PrevStochK() As Object
        Get
            Return _prevStochK
        End Get
        Set(ByVal value As Object)
            Me._prevStochK = value
        End Set
    End Property
    Public Property PrevStochD() As Object
        Get
            Return _prevStochD
        End Get
        Set(ByVal value As Object)
            Me._prevStochD = value
        End Set
    End Property
    Public Property Volume() As Object
        Get
            Return _volume
        End Get
        Set(ByVal value As Object)
            Me._volume = value
        End Set
    End Property
    Public Property PrevVolume() As Object
        Get
            Return _prevVolume
        End Get
        Set(ByVal value As Object)
            Me._prevVolume = value
        End Set
    End Property
    ''' <summary>
    ''' The backing field is Integer, so a fractional score such as 62.4 from SignalSma is rounded
    ''' to a whole number when stored.
    ''' </summary>
    Public Property GreenSignal() As Object
        Get
            Return _greenSignal
        End Get
        Set(ByVal value As Object)
            Me._greenSignal = value
        End Set
    End Property
    Public Property RedSignal() As Object
        Get
            Return _redSignal
        End Get
        Set(ByVal value As Object)
            Me._redSignal = value
        End Set
    End Property
    Public Property Extension1618() As Object
        Get
            Return _extension1618
        End Get
        Set(ByVal value As Object)
            Me._extension1618 = value
        End Set
    End Property
    Public Property Extension100() As Object
        Get
            Return _extension100
        End Get
        Set(ByVal value As Object)
            Me._extension100 = value
        End Set
    End Property
    Public Property Extension618() As Object
        Get
            Return _extension618
        End Get
        Set(ByVal value As Object)
            Me._extension618 = value
        End Set
    End Property
    ''' <summary>
    ''' CalculateRetracements assigns these a string, which the setter converts back to Decimal.
    ''' </summary>
    Public Property Retracement382() As Object
        Get
            Return _retracement382
        End Get
        Set(ByVal value As Object)
            Me._retracement382 = value
        End Set
    End Property
    Public Property Retracement50() As Object
        Get
            Return _retracement50
        End Get
        Set(ByVal value As Object)
            Me._retracement50 = value
        End Set
    End Property
    Public Property Retracement618() As Object
        Get
            Return _retracement618
        End Get
        Set(ByVal value As Object)
            Me._retracement618 = value
        End Set
    End Property
    Public Property FiboRange() As Object
        Get
            Return _fiboRange
        End Get
        Set(ByVal value As Object)
            Me._fiboRange = value
        End Set
    End Property
    Public Property FiboStart() As Object
        Get
            Return _fiboStart
        End Get
        Set(ByVal value As Object)
            Me._fiboStart = value
        End Set
    End Property
    Public Property FiboStop() As Object
        Get
            Return _fiboStop
        End Get
        Set(ByVal value As Object)
            Me._fiboStop = value
        End Set
    End Property
    Public Property ExtraLevel1() As Object
        Get
            Return _extraLevel1
        End Get
        Set(ByVal value As Object)
            Me._extraLevel1 = value
        End Set
    End Property
    Public Property ExtraLevel2() As Object
        Get
            Return _extraLevel2
        End Get
        Set(ByVal value As Object)
            Me._extraLevel2 = value
        End Set
    End Property
    Public Property FastMa() As Object
        Get
            Return _fastMa
        End Get
        Set(ByVal value As Object)
            Me._fastMa = value
        End Set
    End Property
    Public Property SlowMa() As Object
        Get
            Return _slowMa
        End Get
        Set(ByVal value As Object)
            Me._slowMa = value
        End Set
    End Property
    Public Property SignalLog() As List(Of String)
        Get
            Return _signalLog
        End Get
        Set(ByVal value As List(Of String))
            Me._signalLog = value
        End Set
    End Property
#End Region

#Region "Fibonacci"
    ''' <summary>
    ''' Takes the move from start to stop and places the 38.2%, 50% and 61.8% levels back down from
    ''' stop. Start 100 and stop 110 give a range of 10 and levels 106.18, 105 and 103.82.
    ''' </summary>
    Public Sub CalculateRetracements(ByVal newStart As String, ByVal newStop As String)
        ' The range is rounded to cents first, so every level below is derived from the rounded
        ' value.
        FiboRange = Math.Round(Utils.ToDecimalValue(newStop) - Utils.ToDecimalValue(newStart), 2)
        If FiboRange > 0 Then
            FiboStart = Utils.ToDecimalValue(newStart)
            FiboStop = Utils.ToDecimalValue(newStop)
            Me.Retracement382 = (Utils.ToDecimalValue(newStop) - Math.Round(CDec(FiboRange * 0.382), 2)).ToString
            Me.Retracement50 = (Utils.ToDecimalValue(newStop) - Math.Round(CDec(FiboRange * 0.5), 2)).ToString
            Me.Retracement618 = (Utils.ToDecimalValue(newStop) - Math.Round(CDec(FiboRange * 0.618), 2)).ToString
            RaiseEvent RetracementsCalculated()
        Else
            ' A range of zero or less clears the levels and raises no event, but FiboRange keeps
            ' that value, which makes CalculateExtensions produce zeros too.
            FiboStart = 0
            FiboStop = 0
            Retracement382 = 0
            Retracement50 = 0
            Retracement618 = 0
        End If
    End Sub

    ''' <summary>
    ''' Levels 0, 1 and 2 choose the 38.2, 50 or 61.8 retracement as the base. Any other
    ''' non-negative level leaves the base at 0, and a negative level or a range that is not
    ''' positive leaves every extension at 0. A base of 106.18 with a range of 10 gives 112.36,
    ''' 116.18 and 122.36.
    ''' </summary>
    Public Sub CalculateExtensions(ByVal level As Object)
        Dim roundedRange As Decimal = 0
        Dim basePrice As Decimal = 0
        Try
            ' Cleared up front, so an invalid range or level cannot leave extensions from an
            ' earlier call in place.
            Extension1618 = 0
            Extension100 = 0
            Extension618 = 0
            If FiboRange > 0 Then
                Select Case level
                    Case 0
                        basePrice = Math.Round(Retracement382, 2)
                    Case 1
                        basePrice = Math.Round(Retracement50, 2)
                    Case 2
                        basePrice = Math.Round(Retracement618, 2)
                End Select
                If level >= 0 Then
                    Me.Extension618 = Math.Round(basePrice + FiboRange * 0.618, 2)
                    Me.Extension100 = Math.Round(basePrice + FiboRange * 1, 2)
                    Me.Extension1618 = Math.Round(basePrice + FiboRange * 1.618, 2)
                    roundedRange = Math.Round(FiboRange, 2)
                End If
            End If
            ' Raised even when FiboRange is not positive and all extensions were cleared.
            RaiseEvent ExtensionsCalculated()
        Catch ex As Exception
            ' Any failure is reported in a message box and swallowed, leaving the extensions at 0
            ' and raising no event.
            MsgBox("CalculateExtensions", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region

#Region "Main Procedures"
    ''' <summary>
    ''' Rebuilds the Indicators table from the whole quote set; signalPeriod is the smoothing window
    ''' for the green score, converted to Integer when SignalSma is called.
    ''' </summary>
    Public Sub Calculate(ByVal signalPeriod As String)
        Dim open As Decimal = 0
        Dim high As Decimal = 0
        Dim low As Decimal = 0
        Dim close As Decimal = 0
        Dim row As DataRow = Nothing

        ' Every rolling window is emptied so the run starts fresh; leftover queue entries would
        ' otherwise mix bars from an earlier run into the first averages.
        fastMaSum = 0
        fastMaInitialized = False
        fastMaQueue.Clear()
        slowMaSum = 0
        slowMaInitialized = False
        slowMaQueue.Clear()
        rsiGains.Clear()
        rsiLosses.Clear()
        rsiGainSum = 0
        rsiLossSum = 0
        rsiPrevClose = 0
        macdSum = 0
        macdInitialized = False
        macdQueue.Clear()
        signalSum = 0
        signalInitialized = False
        signalQueue.Clear()
        stochHighSum = 0
        stochLowSum = 0
        stochInitialized = False
        stochHighQueue.Clear()
        stochLowQueue.Clear()
        stochSmaSum = 0
        stochSmaInitialized = False
        stochSmaQueue.Clear()
        volumeADSum = 0
        volumeADQueue.Clear()
        SignalLog.Clear()

        ' Cleared so that the rows added below are numbered from 0 and match the quote indexes.
        app.Quotes.dsQuotes.tables(AppConstants.Tables.Indicators).CLear()

        Try
            ' At least two quote rows are needed: with one row lastIndex is 0, and the run only
            ' resets the current values.
            Dim lastIndex As Object = app.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Count - 1
            If lastIndex > 0 Then
                For i As Integer = 0 To lastIndex
                    open = Utils.ToDecimalValue(app.Quotes.GetOpen(i))
                    high = Utils.ToDecimalValue(app.Quotes.GetHigh(i))
                    low = Utils.ToDecimalValue(app.Quotes.GetLow(i))
                    close = Utils.ToDecimalValue(app.Quotes.GetClose(i))

                    ' The snapshot has to come before the new values are assigned; reversing the
                    ' order would make each Prev equal its current value and flatten every
                    ' direction test in ComputeSignals.
                    PrevClose = Utils.ToDecimalValue(LastClose.ToString)
                    PrevVolumeAD = Utils.ToDecimalValue(VolumeAD.ToString)
                    PrevVolume = Utils.ToDecimalValue(Volume.ToString)
                    PrevRsi = Utils.ToDecimalValue(Rsi.ToString)
                    PrevMacd = Utils.ToDecimalValue(Macd.ToString)
                    PrevStochK = Utils.ToDecimalValue(StochK.ToString)
                    PrevStochD = Utils.ToDecimalValue(StochD.ToString)

                    LastClose = Utils.ToDecimalValue(app.Quotes.GetClose(i))
                    Volume = Utils.ToDecimalValue(app.Quotes.GetVolume(i))

                    ' Each helper result is sent through ToString and ToDecimalValue before being
                    ' stored.
                    Me.VolumeAD = Utils.ToDecimalValue(CalculateVolumeAD(open, high, low, close, app.kv39k9.VolumeADPeriod, Volume).ToString)
                    Me.Rsi = Utils.ToDecimalValue(CalculateRsi(close, app.kv39k9.RsiPeriod).ToString)
                    FastMa = FastSma(LastClose, app.kv39k9.FastMaPeriod)
                    SlowMa = SlowSma(LastClose, app.kv39k9.SlowMaPeriod)

                    ' MACD waits until the slow average has a full window. With SlowMaPeriod 26
                    ' and MacdPeriod 9, the MACD queue gets its first difference at row 25 and
                    ' first returns a non-zero result at row 33.
                    If i >= app.kv39k9.SlowMaPeriod - 1 Then
                        Me.Macd = Utils.ToDecimalValue(CalculateMacd(FastMa, SlowMa, app.kv39k9.MacdPeriod).ToString)
                    Else
                        Macd = 0
                    End If

                    ' K must be computed before D, because D is the moving average of the K
                    ' values.
                    StochK = Utils.ToDecimalValue(CStr(CalculateStochastic(close, high, low, app.kv39k9.StochKPeriod)))
                    StochD = Utils.ToDecimalValue(CStr(StochSma(StochK, app.kv39k9.StochDPeriod)))

                    ' Columns 0 to 3, 7 and 8 are filled now; 4 to 6 are set later on the same
                    ' DataRow object, which is already in the table after Add.
                    row = app.Quotes.dsQuotes.tables(AppConstants.Tables.Indicators).NewRow
                    row(0) = i
                    ' Decimal points are stored as commas in the table's text values.
                    row(1) = Macd.ToString.Replace(".", ",")
                    row(2) = VolumeAD.ToString.Replace(".", ",")
                    row(3) = Rsi.ToString.Replace(".", ",")
                    row(7) = StochK.ToString.Replace(".", ",")
                    row(8) = StochD.ToString.Replace(".", ",")
                    app.Quotes.dsQuotes.Tables(AppConstants.Tables.Indicators).Rows.Add(row)

                    ' A zero RSI or MACD is treated as not ready yet, which covers their warm-up
                    ' rows, so no signal is scored and the log gets no entry. An RSI of exactly 0,
                    ' or a MACD that lands on exactly 0, skips the bar as well.
                    If Rsi = 0 Or Macd = 0 Then
                        GreenSignal = 0
                        RedSignal = 0
                    Else
                        ComputeSignals(i, app.Quotes.GetDate(i), CStr(open), CStr(high), CStr(low), CStr(close), signalPeriod)
                    End If

                    ' During the signal warm-up SignalSma returns 0, which makes RedSignal 100, so
                    ' those bars already write 0 and 100 here.
                    If GreenSignal > 0 Or RedSignal > 0 Then
                        row(4) = GreenSignal.ToString.Replace(".", ",")
                        row(5) = RedSignal.ToString.Replace(".", ",")
                    End If

                    ' IIf evaluates both branches and substitutes 0 for a non-numeric limit. The
                    ' green score is tested against the upper limit, but the lower limit is tested
                    ' against CurrentLevel rather than the score.
                    If GreenSignal < IIf(IsNumeric(app.kv39k9.UpperYellowLimit), app.kv39k9.UpperYellowLimit, 0) And app.kv39k9.CurrentLevel >= IIf(IsNumeric(app.kv39k9.LowerYellowLimit), app.kv39k9.LowerYellowLimit, 0) Then
                        row(6) = GreenSignal.ToString.Replace(".", ",")
                    Else
                        row(6) = 0
                    End If
                Next

                ' After the loop, row still refers to the last bar, so its signal columns are
                ' written even when both values are 0.
                row(4) = GreenSignal.ToString.Replace(".", ",")
                row(5) = RedSignal.ToString.Replace(".", ",")

                ' Here the yellow limits are compared as they are, without the IsNumeric fallback
                ' used inside the loop.
                If GreenSignal < app.kv39k9.UpperYellowLimit And app.kv39k9.CurrentLevel >= app.kv39k9.LowerYellowLimit Then
                    row(6) = GreenSignal.ToString.Replace(".", ",")
                Else
                    row(6) = 0
                End If
            Else
                ' With fewer than two quotes the current and previous values are zeroed, and the
                ' events below are still raised.
                ResetValues()
            End If

            ' Not reached after an exception, so listeners only hear about runs that finished.
            RaiseEvent CalculationDone()
            RaiseEvent SignalsCalculated()
        Catch ex As Exception
            ' An exception stops the loop, and rows already added stay in the Indicators table.
            MsgBox("Calculate", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Zeroes only the current and previous values and the signals; rolling windows and Fibonacci
    ''' levels keep their state.
    ''' </summary>
    Public Sub ResetValues()
        LastClose = 0
        PrevClose = 0
        Rsi = 0
        PrevRsi = 0
        Volume = 0
        PrevVolume = 0
        VolumeAD = 0
        PrevVolumeAD = 0
        Macd = 0
        PrevMacd = 0
        StochK = 0
        StochD = 0
        PrevStochK = 0
        PrevStochD = 0
        FastMa = 0
        SlowMa = 0
        GreenSignal = 0
        RedSignal = 0
    End Sub
#End Region

#Region "Indicators"
    ''' <summary>
    ''' Returns the average of per-bar money flow over the last period bars, or 0 until period bars
    ''' have been seen.
    ''' </summary>
    Public Function CalculateVolumeAD(ByVal Open As Decimal, ByVal High As Decimal, ByVal Low As Decimal, ByVal Close As Decimal, ByVal period As Integer, ByVal vol As Decimal) As Decimal
        Dim removed As Decimal = 0
        Dim value As Decimal

        ' The oldest entry is dropped before the new one is added, which keeps the queue at period
        ' entries and lets the sum subtract exactly what left.
        If volumeADQueue.Count >= period Then removed = volumeADQueue.Dequeue

        If High - Low <> 0 Then
            If vol = 0 Then
                value = 0
            Else
                ' Close-location multiplier from -1 to +1, times volume. High 12, low 10, close
                ' 11.5 and volume 1000 give (1.5 - 0.5) / 2 * 1000 = 500.
                value = ((Close - Low) - (High - Close)) / (High - Low) * vol
            End If
        Else
            ' A bar with no range contributes 0 but still takes a slot in the window.
            value = 0
        End If

        volumeADSum = volumeADSum + value
        volumeADSum = volumeADSum - removed
        volumeADQueue.Enqueue(value)

        If volumeADQueue.Count < period Then
            Return 0
        ElseIf volumeADQueue.Count = period And Not volumeADInitialized Then
            volumeADInitialized = True
            Return volumeADSum / period
        Else
            Return volumeADSum / period
        End If
    End Function

    ''' <summary>
    ''' Running-sum simple moving average. With period 3, prices 10, 11 and 12 return 0, 0 and 11; a
    ''' fourth price of 13 drops the 10, so the sum becomes 36 and the result 12.
    ''' </summary>
    Public Function FastSma(ByVal price As Decimal, ByVal period As Integer) As Decimal
        Dim removed As Decimal = 0
        If fastMaQueue.Count >= period Then removed = fastMaQueue.Dequeue
        fastMaSum = fastMaSum + price
        fastMaSum = fastMaSum - removed
        fastMaQueue.Enqueue(price)

        If fastMaQueue.Count < period Then
            Return 0
        ElseIf fastMaQueue.Count = period And Not fastMaInitialized Then
            fastMaInitialized = True
            Return fastMaSum / period
        Else
            Return fastMaSum / period
        End If
    End Function

    ''' <summary>
    ''' Same algorithm as FastSma, with separate state so the two averages can use different periods
    ''' on the same closes.
    ''' </summary>
    Public Function SlowSma(ByVal price As Decimal, ByVal period As Integer) As Decimal
        Dim removed As Decimal = 0
        If slowMaQueue.Count >= period Then removed = slowMaQueue.Dequeue
        slowMaSum = slowMaSum + price
        slowMaSum = slowMaSum - removed
        slowMaQueue.Enqueue(price)

        If slowMaQueue.Count < period Then
            Return 0
        ElseIf slowMaQueue.Count = period And Not slowMaInitialized Then
            slowMaInitialized = True
            Return slowMaSum / period
        Else
            Return slowMaSum / period
        End If
    End Function

    ''' <summary>
    ''' Uses plain averages of the gains and losses over the last period changes, and returns 0
    ''' until period changes have been recorded.
    ''' </summary>
    Private Function CalculateRsi(ByVal price As Decimal, ByVal period As Integer) As Decimal
        Dim removed As Decimal = 0
        Dim result As Decimal

        ' The first bar counts as a zero change and takes one slot in the window.
        If rsiPrevClose = 0 Then
            rsiChange = 0
        Else
            rsiChange = price - rsiPrevClose
        End If

        ' Both queues are trimmed together, relying on their equal counts.
        If rsiGains.Count >= period Then
            removed = rsiGains.Dequeue
            rsiGainSum = rsiGainSum - removed
            removed = rsiLosses.Dequeue
            rsiLossSum = rsiLossSum - removed
        End If

        If rsiChange > 0 Then
            rsiGainSum = rsiGainSum + rsiChange
            rsiGains.Enqueue(rsiChange)
            rsiLosses.Enqueue(0)
        ElseIf rsiChange < 0 Then
            rsiLossSum = rsiLossSum + Math.Abs(rsiChange)
            rsiLosses.Enqueue(Math.Abs(rsiChange))
            rsiGains.Enqueue(0)
        ElseIf rsiChange = 0 Then
            rsiLosses.Enqueue(0)
            rsiGains.Enqueue(0)
        End If

        rsiPrevClose = price

        If rsiGains.Count < period Then
            Return 0
        Else
            rsiAvgGain = rsiGainSum / period
            rsiAvgLoss = rsiLossSum / period
            ' With no losses in the window the result is 100, or 50 when the closes did not move.
            If rsiAvgLoss = 0 Then
                result = If(rsiAvgGain = 0, 50, 100)
            Else
                ' Average gain 2 and average loss 1 give RS 2 and an RSI of 100 - 100 / 3, about
                ' 66.67.
                result = 100 - (100 / (1 + rsiAvgGain / rsiAvgLoss))
            End If
            Return result
        End If
    End Function

    ''' <summary>
    ''' Calculate passes the fast average as MM1 and the slow one as MM2, so diff is slow minus
    ''' fast.
    ''' </summary>
    Public Function CalculateMacd(ByVal MM1 As Decimal, ByVal MM2 As Decimal, ByVal period As Integer) As Decimal
        Dim removed As Decimal = 0
        Dim diff As Decimal = MM2 - MM1
        If macdQueue.Count >= period Then removed = macdQueue.Dequeue
        macdSum = macdSum + diff
        macdSum = macdSum - removed
        macdQueue.Enqueue(diff)

        If macdQueue.Count < period Then
            Return 0
        ElseIf macdQueue.Count = period And Not macdInitialized Then
            macdInitialized = True
            ' Twice the gap between the latest difference and its window average. With period 3
            ' and differences 1, 2 and 6, the average is 3 and the result is 2 * (6 - 3) = 6.
            Return 2 * (diff - macdSum / period)
        Else
            Return 2 * (diff - macdSum / period)
        End If
    End Function

    ''' <summary>
    ''' Stochastic %K: where the close sits between the lowest low and highest high of the last
    ''' period bars, the current bar included, from 0 to 100.
    ''' </summary>
    Private Function CalculateStochastic(ByVal close As Decimal, ByVal high As Decimal, ByVal low As Decimal, ByVal period As Integer) As Decimal
        Dim highest As Decimal = 0
        Dim lowest As Decimal = 0
        Try
            Dim removedHigh As Decimal = 0
            Dim removedLow As Decimal = 0
            If stochHighQueue.Count >= period Then removedHigh = stochHighQueue.Dequeue
            If stochLowQueue.Count >= period Then removedLow = stochLowQueue.Dequeue
            stochHighSum = stochHighSum + high
            stochHighSum = stochHighSum - removedHigh
            stochLowSum = stochLowSum + low
            stochLowSum = stochLowSum - removedLow
            stochHighQueue.Enqueue(high)
            stochLowQueue.Enqueue(low)

            ' Until the window is full the function returns 0, and those zeros feed StochSma.
            If stochHighQueue.Count < period Then
                Return 0
            End If

            ' Dequeue-then-enqueue keeps the count at period after warm-up, so this branch runs on
            ' every later bar.
            If stochHighQueue.Count = period Then
                stochInitialized = True
                Dim highs As Decimal() = stochHighQueue.ToArray
                Dim lows As Decimal() = stochLowQueue.ToArray
                For i As Integer = 0 To period - 1
                    If i = 0 Then
                        highest = highs(i)
                        lowest = lows(i)
                    Else
                        If highs(i) > highest Then highest = highs(i)
                        If lows(i) < lowest Then lowest = lows(i)
                    End If
                Next
                ' A window with no spread skips the return, and the function gives back Decimal's
                ' default of 0. Highest 15, lowest 10 and close 12 give 40.
                If (highest - lowest) * 100 > 0 Then
                    Return (close - lowest) / (highest - lowest) * 100
                End If
            End If
        Catch ex As Exception
            MsgBox("Error CalculateStochastic", MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' %D as a running-sum average of K; warm-up zeros from K count in the window, and an exception
    ''' shows a message box and yields 0.
    ''' </summary>
    Private Function StochSma(ByVal price As Decimal, ByVal period As Integer) As Decimal
        Try
            Dim removed As Decimal = 0
            If stochSmaQueue.Count >= period Then removed = stochSmaQueue.Dequeue
            stochSmaSum = stochSmaSum + price
            stochSmaSum = stochSmaSum - removed
            stochSmaQueue.Enqueue(price)

            If stochSmaQueue.Count < period Then
                Return 0
            End If

            If stochSmaQueue.Count = period And Not stochSmaInitialized Then
                stochSmaInitialized = True
                Return stochSmaSum / period
            End If

            Return stochSmaSum / period
        Catch ex As Exception
            MsgBox("Error StochSma", MsgBoxStyle.Critical)
        End Try
    End Function
#End Region

#Region "Signals"
    ''' <summary>
    ''' Every criterion shares its whole weight between green and red, so green + red equals the sum
    ''' of the weights on each bar.
    ''' </summary>
    Public Sub ComputeSignals(ByVal index As Integer, ByVal data As Date, ByVal open As String, ByVal high As String, ByVal low As String, ByVal close As String, ByVal signalPeriod As String)
        Dim green As Decimal = 0
        Dim red As Decimal = 0

        ' RSI bands split the RSI weight; with WeightRSI 20, an RSI of 35 adds 16 to green and 4
        ' to red. An RSI of exactly 70 lands in the 60 to 70 band, so the last branch only sees
        ' values above 70.
        If Rsi <= 30 Then
            green = green + app.kv39k9.WeightRSI
        ElseIf Rsi > 30 And Rsi <= 40 Then
            green = green + app.kv39k9.WeightRSI * 0.8
            red = red + app.kv39k9.WeightRSI * 0.2
        ElseIf Rsi > 40 And Rsi <= 60 Then
            green = green + app.kv39k9.WeightRSI * 0.7
            red = red + app.kv39k9.WeightRSI * 0.3
        ElseIf Rsi > 60 And Rsi <= 70 Then
            green = green + app.kv39k9.WeightRSI * 0.3
            red = red + app.kv39k9.WeightRSI * 0.7
        ElseIf Rsi >= 70 Then
            red = red + app.kv39k9.WeightRSI
        End If

        ' Direction tests count "unchanged" as green.
        If PrevRsi <= Rsi Then
            green = green + app.kv39k9.WeightLastRSI
        Else
            red = red + app.kv39k9.WeightLastRSI
        End If

        If Macd >= 0 Then
            green = green + app.kv39k9.WeightMACD
        Else
            red = red + app.kv39k9.WeightMACD
        End If

        If PrevMacd <= Macd Then
            green = green + app.kv39k9.WeightLastMACD
        Else
            red = red + app.kv39k9.WeightLastMACD
        End If

        If VolumeAD >= 0 Then
            green = green + app.kv39k9.WeightVolumeAD
        Else
            red = red + app.kv39k9.WeightVolumeAD
        End If

        If PrevVolumeAD <= VolumeAD Then
            green = green + app.kv39k9.WeightLastVolumeAD
        Else
            red = red + app.kv39k9.WeightLastVolumeAD
        End If

        ' Extreme D levels decide first, with 80 or above counted green and 20 or below red;
        ' between them the direction of D decides, and an unchanged D splits the weight evenly.
        If StochD >= 80 Then
            green = green + app.kv39k9.WeightFastSTO
        ElseIf StochD <= 20 Then
            red = red + app.kv39k9.WeightFastSTO
        ElseIf StochD > PrevStochD Then
            green = green + app.kv39k9.WeightFastSTO
        ElseIf StochD < PrevStochD Then
            red = red + app.kv39k9.WeightFastSTO
        Else
            red = red + app.kv39k9.WeightFastSTO / 2
            green = green + app.kv39k9.WeightFastSTO / 2
        End If

        ' Dropping from 80 or above to 80 or below counts fully red, and rising from 20 or below
        ' to 20 or above fully green. Any other move gives 3/4 of the weight to its direction, and
        ' an unchanged D takes the red-leaning branch.
        If StochD <= 80 And PrevStochD >= 80 Then
            red = red + app.kv39k9.WeightLastFastSTO
        ElseIf StochD >= 20 And PrevStochD <= 20 Then
            green = green + app.kv39k9.WeightLastFastSTO
        ElseIf StochD <= PrevStochD Then
            red = red + app.kv39k9.WeightLastFastSTO / 4 * 3
            green = green + app.kv39k9.WeightLastFastSTO / 4
        ElseIf StochD >= PrevStochD Then
            green = green + app.kv39k9.WeightLastFastSTO / 4 * 3
            red = red + app.kv39k9.WeightLastFastSTO / 4
        Else
            green = green + app.kv39k9.WeightLastFastSTO / 2
            red = red + app.kv39k9.WeightLastFastSTO / 2
        End If

        ' Price direction uses the closes Calculate stored in PrevClose and LastClose.
        If PrevClose <= LastClose Then
            green = green + app.kv39k9.WeightLastPrice
        Else
            red = red + app.kv39k9.WeightLastPrice
        End If

        ' Only the green tally is smoothed; it returns 0 until signalPeriod scored bars have been
        ' collected.
        GreenSignal = SignalSma(green, signalPeriod)
        ' When the weights add up to 100, this complement equals the averaged red tally.
        RedSignal = 100 - GreenSignal

        ' The Date and the numeric values are joined into the line through implicit string
        ' conversion.
        SignalLog.Add(index.ToString & " " & data & " " & open & " " & high & " " & low & " " & close & " Green Signal:" & GreenSignal & " Red Signal:" & RedSignal & vbCrLf)
    End Sub

    ''' <summary>
    ''' Same running-sum average as FastSma, applied to raw green scores; the window only advances
    ''' on bars where ComputeSignals runs.
    ''' </summary>
    Public Function SignalSma(ByVal price As Decimal, ByVal period As Integer) As Decimal
        Dim removed As Decimal = 0
        If signalQueue.Count >= period Then removed = signalQueue.Dequeue
        signalSum = signalSum + price
        signalSum = signalSum - removed
        signalQueue.Enqueue(price)

        If signalQueue.Count < period Then
            Return 0
        ElseIf signalQueue.Count = period And Not signalInitialized Then
            signalInitialized = True
            Return signalSum / period
        Else
            Return signalSum / period
        End If
    End Function
#End Region

End Class
End Namespace
