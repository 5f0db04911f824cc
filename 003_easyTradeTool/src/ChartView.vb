' Loads price files from the Dados folder under appData.AppPath, runs indicator calculations
' through the shared appData object and shows the results as a chart (a local report) and in a
' panel of text boxes, arrows and a signal light. Form_Load subscribes to the Indicators events
' and then fills the file combo. Selecting the first file starts the main path: load quotes,
' optionally fetch current quotes or add a custom day, set the track-bar range, calculate
' retracements, save parameters, then ShowChart. ShowChart calls Indicators.Calculate, then
' CreateReport binds the data tables to the report file named by ChartFile, and
' SetReportParameters passes control state to the report. The subscribed handlers copy results
' back into the controls. The UsrCmdEditarChart1 commands rerun parts of this path, sharing
' appData, ChartFile and RetracementsActive.
Imports myBLL
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.ComponentModel
Imports System.Xml

Namespace easyTradeTool
Public Class ChartView
    ''' <summary>
    ''' Shared object taken from v8.yw92y19 in Form_Load; every method reads quotes, indicators and
    ''' kv39k9 through it. It stays Nothing until Form_Load runs, which is why the candlestick and
    ''' indicator handlers test it before use.
    ''' </summary>
    Dim appData As de12d1
    ''' <summary>
    ''' Decides two things: whether ShowRetracements fills or empties the retracement boxes, and
    ''' whether SetReportParameters sends real levels or "x" to the report.
    ''' </summary>
    Public RetracementsActive As Boolean
    ''' <summary>
    ''' Report definition in use. The candlestick option sets Chart2.xml (the default) and the line
    ''' option sets Chart1.xml. CreateReport loads it from AppPath &amp; ChartFile.
    ''' </summary>
    Dim chartFileName As String = "Chart2.xml"
    ''' <summary>
    ''' Declared without a type, so it is Object; the getter returns whatever string was last
    ''' stored.
    ''' </summary>
    Property ChartFile()
        Get
            Return chartFileName
        End Get
        Set(ByVal value)
            chartFileName = value
        End Set
    End Property
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The wait cursor is put back to default in both branches of the data check below.
            Me.Cursor = Cursors.WaitCursor
            appData = v8.yw92y19
            ' Handlers are attached before LoadDataFiles, because selecting the first data file there
            ' loads and calculates data and raises these events.
            AddHandler appData.Indicators.CalculationDone, AddressOf ShowLastValues
            AddHandler appData.Indicators.SignalsCalculated, AddressOf ShowSignalLight
            AddHandler appData.Indicators.ExtensionsCalculated, AddressOf ShowProjections
            AddHandler appData.Indicators.RetracementsCalculated, AddressOf ShowRetracements
            AddHandler appData.Indicators.DataCleared, AddressOf ShowRange
            ' Cleared before LoadDataFiles, so the first calculation run by the file selection
            ' leaves the retracement boxes empty and sends "x" levels to the report.
            RetracementsActive = False
            ' Index 0 is the extension option that CalculateExtensions receives unless the user
            ' picks another.
            cboFibo.SelectedIndex = 0
            ' The default chart is the candlestick one, where the moving averages are off;
            ' RadioButton_Line enables these boxes.
            chkMMS1.Enabled = False
            chkMMS2.Enabled = False
            txtSignal.Visible = False
            ' The hidden box's text sets the slider, so it must convert to an integer inside the
            ' TrackBar range; otherwise the exception lands in the Catch below.
            TrackBarSinal.Value = txtSignal.Text
            ' Selecting index 0 inside LoadDataFiles raises cboDataFile_SelectedIndexChanged, so
            ' loading, calculating and drawing the first file all happen within this call.
            LoadDataFiles()
            ' Only TXT sources offer fetching current quotes; with CSV the option is disabled.
            If appData.kv39k9.ReadFromCSV = True Then
                RadioButton_GetCurrentQuotes.Enabled = False
            ElseIf appData.kv39k9.ReadFromTXT = True Then
                RadioButton_GetCurrentQuotes.Enabled = True
            End If
            ' No tables means no data set was filled. In that case the view is reset and the user
            ' is told to download data.
            If appData.Quotes.dsQuotes.tables.count > 0 Then
                ' Data is treated as missing when the table has no rows or when neither WeightRSI
                ' nor WeightMACD is set.
                If Not appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count > 0 Or (appData.kv39k9.WeightRSI Is Nothing And appData.kv39k9.WeightMACD Is Nothing) Then
                    ' Tells which of the two source files is absent before the view is blanked.
                    If appData.kv39k9.ReadFromCSV = "True" Then
                        If Not System.IO.File.Exists(appData.AppPath & "Dados\" & cboDataFile.SelectedItem & ".csv") Then
                            MsgBox("Data file missing (.CSV)", MsgBoxStyle.Information)
                        End If
                    ElseIf appData.kv39k9.ReadFromTXT = "True" Then
                        If Not System.IO.File.Exists(appData.AppPath & "Dados\" & cboDataFile.SelectedItem & ".txt") Then
                            MsgBox("Data file missing (.TXT) - You must get Data from the server", MsgBoxStyle.Information)
                        End If
                    End If
                    ' Runs whether or not the file exists, because the rows or weights checked
                    ' above are missing either way.
                    ResetView()
                End If
                Me.Cursor = Cursors.Default
            Else
                ResetView()
                Me.Cursor = Cursors.Default
                MsgBox("You must get Data from the server", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox("Form_Load", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Hides the four result group boxes, switches the signal light image off and clears the
    ''' indicator values in appData. Callers use it whenever there is no usable data.
    ''' </summary>
    Public Sub ResetView()
        GroupBox2.Visible = False
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        PictureBox1.Image = My.Resources.SemaforoApagado
        appData.Indicators.ResetValues()
    End Sub

    ''' <summary>
    ''' Runs the full pipeline for the chosen file. It clears the boxes and track bars, reloads
    ''' dsQuotes from the CSV or TXT file, optionally fetches current quotes, loads the last quote
    ''' and optionally appends a custom day. When all four weights are numeric, it computes the
    ''' range and retracements, saves parameters and draws.
    ''' </summary>
    Private Sub cboDataFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDataFile.SelectedIndexChanged
        ClearValues(True, True, True)
        If appData.kv39k9.ReadFromCSV = "True" Then
            ' The path is AppPath & "Dados\" & name & ".csv", so AppPath must end with a path
            ' separator.
            appData.Quotes.FileName = appData.AppPath & "Dados\" & cboDataFile.SelectedItem & ".csv"
            appData.Quotes.fillDataSetFromCSV()
        Else
            appData.Quotes.FileName = appData.AppPath & "Dados\" & cboDataFile.SelectedItem & ".txt"
            appData.Quotes.fillDataSetFromTXT()
        End If

        ' A failed fetch only shows a message; the rows already loaded from the file are kept.
        If RadioButton_GetCurrentQuotes.Checked Then
            If Not appData.Quotes.GetCurrentQuotes(cboDataFile.SelectedItem) Then
                MsgBox("Current quotes not updated")
            End If
        End If
        ' Must run before AddCustomDay, which is built from the LastQuote Open, High, Low, Close
        ' and Volume values loaded here.
        appData.LastQuote.LoadLastQuote()
        If RadioButton_CustomDayForecast.Checked Then
            appData.Quotes.AddCustomDay(appData.LastQuote.Open, appData.LastQuote.High, appData.LastQuote.Low, appData.LastQuote.Close, appData.LastQuote.Volume)
        End If

        ' If any one of the four weights is not numeric, nothing is calculated; the view is reset
        ' and a download is requested.
        If IsNumeric(appData.kv39k9.WeightRSI) And IsNumeric(appData.kv39k9.WeightMACD) And IsNumeric(appData.kv39k9.WeightFastSTO) And IsNumeric(appData.kv39k9.WeightLastPrice) Then
            CalcRange()
            ' Uses the low and high texts that the track-bar handler has just written, because
            ' CalcRange moves both sliders.
            appData.Indicators.CalculateRetracements(txtTrackBarStart.Text, txtTrackBarStop.Text)
            ' Saved before ShowChart, so Indicators.Calculate works with the periods currently
            ' typed in the boxes.
            SaveIndicatorParameters()
            ShowChart()

            Dim lastQuoteDate As Date
            ' Date of the last row. Example: last quote on Monday and today Wednesday: Monday + 1
            ' day = Tuesday < Wednesday, so the message appears; if today is Tuesday, it does not.
            ' A last date of 1-1-1900 never triggers it.
            lastQuoteDate = appData.Quotes.GetDate(appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count - 1)
            If DateAdd(DateInterval.Day, 1, lastQuoteDate) < Today And lastQuoteDate <> "1-1-1900" Then
                MsgBox("The last quote of this title is " & lastQuoteDate, MsgBoxStyle.Information, "Download Data Required")
            End If
        Else
            ResetView()
            MsgBox("You must get Data from the server.", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Needs both Chart1.xml and Chart2.xml, checked relative to the current directory. The size
    ''' warnings are informational only; with more than 300 or fewer than 30 rows the chart is still
    ''' calculated and built. Order matters: Calculate fills the indicator data, CreateReport binds
    ''' it, SetReportParameters sets values and refreshes.
    ''' </summary>
    Private Sub ShowChart()
        If System.IO.File.Exists("Chart1.xml") And System.IO.File.Exists("Chart2.xml") Then
            If appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count > 300 Then
                MsgBox("File too large. It may take a few of time to open depending to performance of the machine.", MsgBoxStyle.Information)
            ElseIf appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count < 30 Then
                MsgBox("Insuficient rows. Some indicators may not be calculated.", MsgBoxStyle.Information, "Calculation of Indicators")
            End If
            ' An empty signal box is passed as "0".
            appData.Indicators.Calculate(IIf(txtSignal.Text = "", "0", txtSignal.Text))
            CreateReport()
            SetReportParameters()
        Else
            MsgBox("Chart file missing!", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Switching to the line chart selects Chart1.xml and turns both moving averages on.
    ''' SetReportParameters sends them as paramChkMMS1/2 with the txtMMS1/2 periods.
    ''' </summary>
    Private Sub RadioButton_Line_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Line.CheckedChanged
        If appData.Quotes.dsQuotes.Tables.Count > 0 Then
            If RadioButton_Line.Checked Then
                ChartFile = "Chart1.xml"
                chkMMS1.Enabled = True
                chkMMS2.Enabled = True
                chkMMS1.Checked = True
                chkMMS2.Checked = True
                txtMMS1.Enabled = True
                txtMMS2.Enabled = True
                ShowChart()
            End If
        End If
    End Sub
    Private Sub RadioButton_Candlestick_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Candlestick.CheckedChanged
        If Not appData Is Nothing Then 'primeiro load e qdo estiver a instanciar data file
            If appData.Quotes.dsQuotes.Tables.Count > 0 Then
                If RadioButton_Candlestick.Checked Then
                    ' Candlestick mode empties the projection boxes and turns off and locks both
                    ' moving-average options before redrawing.
                    ChartFile = "Chart2.xml"
                    txtProj382.Text = ""
                    txtProj50.Text = ""
                    txtProj618.Text = ""
                    chkMMS1.Checked = False
                    chkMMS2.Checked = False
                    chkMMS1.Enabled = False
                    chkMMS2.Enabled = False
                    txtMMS1.Enabled = False
                    txtMMS2.Enabled = False
                    ShowChart()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both sliders share this handler, so moving either one refreshes both date labels, the low of
    ''' the start row and the high of the stop row. Dots become commas in the texts. lblTrackRange
    ''' is Stop − Start, e.g. 40 − 10 = 30 rows. The two value boxes feed CalculateRetracements.
    ''' </summary>
    Private Sub TrackBar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Start.ValueChanged, TrackBar_Stop.ValueChanged
        Label17.Text = "Day Min: " & FormatDateTime(appData.Quotes.GetDate(TrackBar_Start.Value), DateFormat.ShortDate)
        Label18.Text = "Day Max: " & FormatDateTime(appData.Quotes.GetDate(TrackBar_Stop.Value), DateFormat.ShortDate)
        txtTrackBarStart.Text = appData.Quotes.GetLow(TrackBar_Start.Value).Replace(".", ",")
        txtTrackBarStop.Text = appData.Quotes.GetHigh(TrackBar_Stop.Value).Replace(".", ",")
        lblTrackRange.Text = (TrackBar_Stop.Value - TrackBar_Start.Value).ToString().Replace(".", ",")
    End Sub

    'indicadores
    Private Sub Indicators_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_RSI.CheckedChanged, RadioButton_Volume.CheckedChanged, RadioButton_VolumeAD.CheckedChanged, RadioButton_Stochastic.CheckedChanged, RadioButton_Signal.CheckedChanged, RadioButton_MACD.CheckedChanged
        ' Changing the indicator shown only resends parameters and refreshes the report; quotes
        ' and indicators are not recalculated.
        If appData IsNot Nothing Then
            If appData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes) IsNot Nothing Then
                SetReportParameters()
                ReportViewer1.RefreshReport()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rendering finished: the progress bar is hidden and reset, and the timer is stopped even if
    ''' it has not reached 100.
    ''' </summary>
    Private Sub ReportViewer1_RenderingComplete(ByVal sender As System.Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False
        Timer1.Enabled = False
    End Sub
    Private Sub ReportViewer1_RenderingBegin(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' The fake progress starts at 20, and each tick adds 10, so eight ticks reach exactly 100
        ' (20 + 8 × 10) and stop the timer.
        ProgressBar1.Value = 20
        ProgressBar1.Visible = True
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar1.Value += 10
        If ProgressBar1.Value >= 100 Then
            Timer1.Enabled = False
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------------------
    Private Sub TrackBarSinal_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarSinal.Scroll
        ' Copying the slider value into txtSignal raises txtSignal_TextChanged, which updates
        ' lblSignal.
        txtSignal.Text = TrackBarSinal.Value
    End Sub
    Private Sub txtSignal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSignal.TextChanged
        ' The text is converted for comparison with the integer cases. A value n from 6 to 14
        ' shows n / 10, e.g. 7 shows 0.7. Any other value leaves lblSignal unchanged.
        Select Case txtSignal.Text
            Case 6
                lblSignal.Text = 0.6
            Case 7
                lblSignal.Text = 0.7
            Case 8
                lblSignal.Text = 0.8
            Case 9
                lblSignal.Text = 0.9
            Case 10
                lblSignal.Text = 1.0
            Case 11
                lblSignal.Text = 1.1
            Case 12
                lblSignal.Text = 1.2
            Case 13
                lblSignal.Text = 1.3
            Case 14
                lblSignal.Text = 1.4
        End Select
    End Sub

    ''' <summary>
    ''' Items are added to whatever the combo already holds; nothing is cleared first. With an empty
    ''' fileName the first entry is selected. Otherwise the entry named like fileName without its
    ''' extension is selected, which also raises SelectedIndexChanged when it changes the selection.
    ''' </summary>
    Public Sub LoadDataFiles(Optional ByVal fileName As String = "")
        Try
            Dim lstFiles As New List(Of String)
            ' The source type from kv39k9 decides which extension is listed, the same choice the
            ' loaders make.
            If appData.kv39k9.ReadFromCSV = True Then
                lstFiles = GetDataFiles("csv")

                For i As Integer = 0 To lstFiles.Count - 1
                    cboDataFile.Items.Add(lstFiles(i))
                Next
            Else
                lstFiles = GetDataFiles("txt")
                For i As Integer = 0 To lstFiles.Count - 1
                    cboDataFile.Items.Add(lstFiles(i))
                Next
            End If
            If fileName = String.Empty And cboDataFile.Items.Count > 0 Then
                cboDataFile.SelectedIndex = 0
            Else
                cboDataFile.SelectedItem = Path.GetFileNameWithoutExtension(fileName)
            End If
        Catch ex As Exception
            ' Any failure, such as a missing Dados folder in GetDataFiles, ends here and leaves
            ' the combo as filled so far.
            MsgBox("wx85w331", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Colours a value against two limits by rule type. Type 1, used for RSI with 70 and 30: 75 →
    ''' red, 25 → green, 50 → no match. Type 2, used with 0 and 0: −1 → red, 0 → red (tested first),
    ''' 2 → green. Type 3 tests a fixed band of 20 to 80 before the limits: 50 → black, 10 → green,
    ''' 90 → red. With limits 20 and 80, exactly 20 or 80 matches nothing. Without a match, or with
    ''' another Tipo, the function returns the default Color.
    ''' </summary>
    Public Function IndicatorColor(ByVal valor As Decimal, ByVal limInf As Decimal, ByVal limSup As Decimal, ByVal Tipo As Integer) As Color
        Select Case Tipo
            Case 1 'criterios dos osciladores
                If valor >= limInf Then
                    IndicatorColor = Color.Red
                ElseIf valor <= limSup Then
                    IndicatorColor = Color.Green
                End If
            Case 2
                If valor <= limInf Then
                    IndicatorColor = Color.Red
                ElseIf valor >= limSup Then
                    IndicatorColor = Color.Green
                End If
            Case 3 'criterios do Modulo STO
                If valor > 20 And valor < 80 Then
                    IndicatorColor = Color.Black
                ElseIf valor < limInf Then
                    IndicatorColor = Color.Green
                ElseIf (valor > limSup) Then
                    IndicatorColor = Color.Red
                End If
        End Select
    End Function
    ''' <summary>
    ''' Only "Black", "Green" and "Red" are recognised; any other name leaves the current image in
    ''' place.
    ''' </summary>
    Public Sub SetArrow(ByVal objImage As PictureBox, ByVal colorName As String)
        Select Case colorName
            Case "Black"
                objImage.Image = My.Resources.setaPreta
            Case "Green"
                objImage.Image = My.Resources.setaVerde
            Case "Red"
                objImage.Image = My.Resources.setaVermelha
        End Select
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------

    Private Sub ShowLastValues()
        ' Dots are replaced by commas for display; the later calculations read the Indicators
        ' values, not this text.
        txtPrice.Text = appData.Indicators.LastClose.ToString().Replace(".", ",")
        Dim _percentagemValor As Decimal = 0
        If appData.Indicators.LastClose > 0 Then
            ' Percent change against PrevClose, rounded to 2 places: 10.5 against 10 gives 5. When
            ' LastClose is 0 or less, 0% is shown.
            _percentagemValor = Math.Round(((ToRoundedDecimal(CStr(appData.Indicators.LastClose)) - ToRoundedDecimal(appData.Indicators.PrevClose)) / ToRoundedDecimal(appData.Indicators.PrevClose)) * 100, 2)
        End If
        txtPercPrice.Text = _percentagemValor.ToString() & "%"
        If _percentagemValor > 0 Then
            txtPercPrice.ForeColor = Color.Green
            txtPrice.ForeColor = Color.Green
        ElseIf _percentagemValor < 0 Then
            txtPercPrice.ForeColor = Color.Red
            txtPrice.ForeColor = Color.Red
        Else
            txtPercPrice.ForeColor = Color.Black
            txtPrice.ForeColor = Color.Black
        End If

        ' The arrow compares the raw closes, while the colours above use the rounded percentage. A
        ' change that rounds to 0.00% therefore shows black text with a green or red arrow.
        If appData.Indicators.LastClose > appData.Indicators.PrevClose Then
            SetArrow(PictureBox_SetaPrice, "Green")
        ElseIf appData.Indicators.LastClose < appData.Indicators.PrevClose Then
            SetArrow(PictureBox_SetaPrice, "Red")
        Else
            SetArrow(PictureBox_SetaPrice, "Black")
        End If

        txtValueRSI.Text = appData.Indicators.Rsi.ToString().Replace(".", ",")
        ' The colour is computed from the text just written, read back through ToRoundedDecimal:
        ' at 70 or above it is red, at 30 or below it is green.
        txtValueRSI.ForeColor = IndicatorColor(ToRoundedDecimal(txtValueRSI.Text), 70, 30, 1)
        If appData.Indicators.Rsi > appData.Indicators.PrevRsi Then
            SetArrow(PictureBox_SetaRSI, "Green")
        ElseIf appData.Indicators.Rsi < appData.Indicators.PrevRsi Then
            SetArrow(PictureBox_SetaRSI, "Red")
        Else
            SetArrow(PictureBox_SetaRSI, "Black")
        End If

        txtValueMACD.Text = appData.Indicators.Macd.ToString().Replace(".", ",")
        ' Limits 0 and 0 with rule 2: zero or negative MACD is red, positive is green.
        txtValueMACD.ForeColor = IndicatorColor(ToRoundedDecimal(txtValueMACD.Text), 0, 0, 2)
        If appData.Indicators.Macd > appData.Indicators.PrevMacd Then
            SetArrow(PictureBox_SetaMACD, "Green")
        ElseIf appData.Indicators.Macd < appData.Indicators.PrevMacd Then
            SetArrow(PictureBox_SetaMACD, "Red")
        Else
            SetArrow(PictureBox_SetaMACD, "Black")
        End If

        ' A zero Volume shows 0 instead of dividing by it.
        If appData.Indicators.Volume = 0 Then
            txtValueVolumeAD.Text = 0
        Else
            ' Shows the ratio VolumeAD / Volume rounded to 2 places: 150 over 100 gives 1,5.
            txtValueVolumeAD.Text = Math.Round(ToRoundedDecimal(appData.Indicators.VolumeAD) / ToRoundedDecimal(appData.Indicators.Volume), 2).ToString().Replace(".", ",")
        End If
        ' The ratio is coloured from its displayed text with the same zero rule as MACD, so a
        ' shown 0 is red.
        txtValueVolumeAD.ForeColor = IndicatorColor(ToRoundedDecimal(txtValueVolumeAD.Text), 0, 0, 2)
        If appData.Indicators.VolumeAD > appData.Indicators.PrevVolumeAD Then
            SetArrow(PictureBox_SetaVolAD, "Green")
        ElseIf appData.Indicators.VolumeAD < appData.Indicators.PrevVolumeAD Then
            SetArrow(PictureBox_SetaVolAD, "Red")
        Else
            SetArrow(PictureBox_SetaVolAD, "Black")
        End If

        ' Shows the average of the two values: 60 and 70 give 65. The arrow below compares this
        ' average with the average of PrevStochD and PrevStochK.
        txtValueFastSTO.Text = Math.Round((ToRoundedDecimal(appData.Indicators.StochD) + ToRoundedDecimal(appData.Indicators.StochK)) / 2, 2).ToString().Replace(".", ",")
        ' Averages strictly between 20 and 80 are black, below 20 are green and above 80 are red.
        txtValueFastSTO.ForeColor = IndicatorColor(ToRoundedDecimal(txtValueFastSTO.Text), 20, 80, 3)
        If ((ToRoundedDecimal(appData.Indicators.StochD) + ToRoundedDecimal(appData.Indicators.StochK)) / 2) > ((ToRoundedDecimal(appData.Indicators.PrevStochD) + ToRoundedDecimal(appData.Indicators.PrevStochK)) / 2) Then
            SetArrow(PictureBox_SetaSTO, "Green")
        ElseIf ((ToRoundedDecimal(appData.Indicators.StochD) + ToRoundedDecimal(appData.Indicators.StochK)) / 2) < ((ToRoundedDecimal(appData.Indicators.PrevStochD) + ToRoundedDecimal(appData.Indicators.PrevStochK)) / 2) Then
            SetArrow(PictureBox_SetaSTO, "Red")
        Else
            SetArrow(PictureBox_SetaSTO, "Black")
        End If
    End Sub

    ''' <summary>
    ''' Handler for SignalsCalculated; it compares GreenSignal with the two yellow limits from
    ''' kv39k9.
    ''' </summary>
    Private Sub ShowSignalLight()
        ' Above UpperYellowLimit is green. From LowerYellowLimit to UpperYellowLimit, both ends included, is yellow. Below
        ' LowerYellowLimit is red.
        If appData.Indicators.GreenSignal > appData.kv39k9.UpperYellowLimit Then
            PictureBox1.Image = My.Resources.SemaforoVerde
        ElseIf appData.Indicators.GreenSignal <= appData.kv39k9.UpperYellowLimit And appData.Indicators.GreenSignal >= appData.kv39k9.LowerYellowLimit Then
            PictureBox1.Image = My.Resources.SemaforoAmarelo
        ElseIf appData.Indicators.GreenSignal < appData.kv39k9.LowerYellowLimit Then
            PictureBox1.Image = My.Resources.SemaforoVermelho
        End If
    End Sub

    ''' <summary>
    ''' Handler for ExtensionsCalculated. The box names do not follow the levels: txtProj382
    ''' receives Extension1618, txtProj50 receives Extension100 and txtProj618 receives
    ''' Extension618.
    ''' </summary>
    Private Sub ShowProjections()
        txtProj382.Text = ToRoundedDecimal(appData.Indicators.Extension1618.ToString()).ToString().Replace(".", ",")
        txtProj50.Text = ToRoundedDecimal(appData.Indicators.Extension100.ToString()).ToString().Replace(".", ",")
        txtProj618.Text = ToRoundedDecimal(appData.Indicators.Extension618.ToString()).ToString().Replace(".", ",")
    End Sub

    Private Sub ShowRetracements()
        ' RetracementsActive is set only by the Fibonacci retracement command. It is cleared on load and on
        ' chart refresh, so otherwise the boxes are emptied.
        If RetracementsActive Then
            txt382.Text = ToRoundedDecimal(appData.Indicators.Retracement382.ToString()).ToString().Replace(".", ",")
            txt50.Text = ToRoundedDecimal(appData.Indicators.Retracement50.ToString()).ToString().Replace(".", ",")
            txt618.Text = ToRoundedDecimal(appData.Indicators.Retracement618.ToString()).ToString().Replace(".", ",")
            txtStop.Text = ToRoundedDecimal(appData.Indicators.FiboStop.ToString()).ToString().Replace(".", ",")
            txtStart.Text = ToRoundedDecimal(appData.Indicators.FiboStart.ToString()).ToString().Replace(".", ",")
            txtRange.Text = ToRoundedDecimal(appData.Indicators.FiboRange.ToString()).ToString().Replace(".", ",")
        Else
            txt382.Text = ""
            txt50.Text = ""
            txt618.Text = ""
            txtStop.Text = ""
            txtStart.Text = ""
            txtRange.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Handler for DataCleared. It shows the dates and prices at LowIndex and HighIndex and writes
    ''' ExtraLevel1 and ExtraLevel2 into txtStart and txtStop, which also hold retracement values.
    ''' </summary>
    Private Sub ShowRange()
        Label17.Text = "Day Min: " & FormatDateTime(appData.Quotes.GetDate(appData.Quotes.LowIndex), DateFormat.ShortDate)
        txtTrackBarStart.Text = appData.Quotes.GetLow(appData.Quotes.LowIndex)
        ' Day Max is read directly from the date column of row HighIndex, not through GetDate.
        Label18.Text = "Day Max: " & FormatDateTime(appData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(CInt(appData.Quotes.HighIndex))(AppConstants.QuoteColumns.QuoteDate), DateFormat.ShortDate)

        txtTrackBarStop.Text = appData.Quotes.GetHigh(appData.Quotes.HighIndex)
        txtStart.Text = ToRoundedDecimal(appData.Indicators.ExtraLevel1.ToString()).ToString().Replace(".", ",")
        txtStop.Text = ToRoundedDecimal(appData.Indicators.ExtraLevel2.ToString()).ToString().Replace(".", ",")
        txtRange.Text = ToRoundedDecimal(appData.Indicators.FiboRange.ToString()).ToString().Replace(".", ",")
    End Sub

    ''' <summary>
    ''' Sets both sliders to 0..rows − 1 (250 rows gives 0..249), then moves them to HighIndex and
    ''' LowIndex. Each Value change runs TrackBar_ValueChanged, filling the low and high boxes that
    ''' CalculateRetracements reads next. An index outside the range throws and is reported by the
    ''' Catch.
    ''' </summary>
    Public Sub CalcRange()
        Try
            If appData.Quotes.dsQuotes.Tables.Count > 0 Then
                If appData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Count > 0 Then
                    ' Maximum is set before Value, because a TrackBar rejects a Value beyond its
                    ' current range.
                    TrackBar_Stop.Minimum = 0
                    TrackBar_Stop.Maximum = appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count - 1
                    TrackBar_Start.Minimum = 0
                    TrackBar_Start.Maximum = appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count - 1
                    TrackBar_Stop.Value = appData.Quotes.HighIndex
                    TrackBar_Start.Value = appData.Quotes.LowIndex
                End If
            End If
        Catch ex As Exception
            MsgBox("Invalid Date - CalcRange")
        End Try
    End Sub
    ''' <summary>
    ''' The three flags work independently. Retracement and projection clearing only empty text
    ''' boxes. Track-bar clearing shrinks both ranges to 0..0 so the next CalcRange builds them
    ''' again for the current row count.
    ''' </summary>
    Public Sub ClearValues(Optional ByVal clearRetracements As Boolean = False, Optional ByVal clearProjections As Boolean = False, Optional ByVal clearTrackBars As Boolean = False)
        If clearRetracements Then
            txt382.Text = ""
            txt50.Text = ""
            txt618.Text = ""
            txtStop.Text = ""
            txtStart.Text = ""
            txtRange.Text = ""
        End If
        If clearProjections Then
            txtProj382.Text = ""
            txtProj50.Text = ""
            txtProj618.Text = ""
        End If
        If clearTrackBars Then
            TrackBar_Start.Minimum = 0
            TrackBar_Start.Maximum = 0
            TrackBar_Stop.Minimum = 0
            TrackBar_Stop.Maximum = 0
            lblTrackRange.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Copies the indicator text boxes into kv39k9. CurrentLevel takes the current GreenSignal.
    ''' </summary>
    Private Sub SaveIndicatorParameters()
        appData.kv39k9.VolumeADPeriod = txtVolume.Text
        appData.kv39k9.RsiPeriod = txtRSI.Text
        appData.kv39k9.FastMaPeriod = txtMMS1.Text
        appData.kv39k9.SlowMaPeriod = txtMMS2.Text
        appData.kv39k9.MacdPeriod = txtMACD.Text
        appData.kv39k9.StochKPeriod = txtSTO1.Text
        appData.kv39k9.StochDPeriod = txtSTO2.Text
        appData.kv39k9.CurrentLevel = appData.Indicators.GreenSignal
    End Sub
    ''' <summary>
    ''' Reads the chart definition from AppPath &amp; ChartFile and takes the first two DataSetName
    ''' entries. It then rebinds the viewer with table Quotes under the first name and Indicators
    ''' under the second. A file with fewer than two rd:TableName or DataSetName nodes makes the
    ''' indexing fail, and the Catch shows its message.
    ''' </summary>
    Public Sub CreateReport()
        Try
            Dim usarCSVDataSource As Boolean = False
            Dim xmlDOC As New XmlDocument 'leitura ficheiro
            ' With no resolver, XmlDocument.Load fetches no external resources that the report
            ' file refers to.
            xmlDOC.XmlResolver = Nothing
            xmlDOC.Load(appData.AppPath & ChartFile)
            Dim _connection As String = xmlDOC.GetElementsByTagName("ConnectString")(0).InnerText
            Dim _command As String = xmlDOC.GetElementsByTagName("CommandText")(0).InnerText
            Dim _dataTable1 As String = xmlDOC.GetElementsByTagName("rd:TableName")(0).InnerText
            Dim _dataTable2 As String = xmlDOC.GetElementsByTagName("rd:TableName")(1).InnerText
            Dim _dataSetName1 As String = xmlDOC.GetElementsByTagName("DataSetName")(0).InnerText
            Dim _dataSetName2 As String = xmlDOC.GetElementsByTagName("DataSetName")(1).InnerText
            Dim _schemaFields As XmlNodeList = xmlDOC.GetElementsByTagName("Field")
            Dim _schema1 As New DataTable
            Dim _schema2 As New DataTable
            _schema1.TableName = _dataTable1
            _schema2.TableName = _dataTable2
            Dim conta As Integer = 0
            ' Each Field node is expected to hold the type name in child 0 and the field name in
            ' child 1. The first seven fields go into _schema1 and the rest into _schema2.
            For Each itarator As XmlNode In _schemaFields
                If conta < 7 Then
                    Dim _field1Name As String = itarator.ChildNodes(1).InnerText
                    Dim _field1Type As String = itarator.ChildNodes(0).InnerText
                    Dim tp1 As Type = Type.GetType(_field1Type)
                    _schema1.Columns.Add(_field1Name, tp1)
                    conta = conta + 1
                ElseIf conta >= 7 Then
                    Dim _field2Type As String = itarator.ChildNodes(0).InnerText
                    Dim _field2Name As String = itarator.ChildNodes(1).InnerText
                    Dim tp2 As Type = Type.GetType(_field2Type)
                    _schema2.Columns.Add(_field2Name, tp2)
                    conta = conta + 1
                End If
            Next
            xmlDOC = Nothing
            ' The old data sources are removed and the viewer is reset before new ones are added,
            ' so a switch between Chart1 and Chart2 leaves nothing of the previous definition
            ' behind.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.Reset()

            If Not usarCSVDataSource Then
                ' Data source names must match the DataSetName entries in the report file. The
                ' first name is bound to table Quotes and the second to Indicators.
                Dim dt1 As New Microsoft.Reporting.WinForms.ReportDataSource(_dataSetName1, appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes))
                Dim dt2 As New Microsoft.Reporting.WinForms.ReportDataSource(_dataSetName2, appData.Quotes.dsQuotes.tables(AppConstants.Tables.Indicators))
                ReportViewer1.LocalReport.DataSources.Add(dt1)
                ReportViewer1.LocalReport.DataSources.Add(dt2)
                ReportViewer1.LocalReport.ReportPath = ChartFile
                ' The display name is the file name without extension, e.g. Chart2.
                ReportViewer1.LocalReport.DisplayName = Path.GetFileNameWithoutExtension(ChartFile)
            End If
        Catch ex As Exception
            MsgBox("Report creation error", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Builds every report parameter from the controls and kv39k9, applies them and refreshes the
    ''' viewer, so it runs after CreateReport. Checked states are passed as "True"/"False" text.
    ''' Every name here must exist in the report definition, or SetParameters throws and the Catch
    ''' shows its message.
    ''' </summary>
    Public Sub SetReportParameters()
        Try
            Dim _params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            ' Without active retracements the three levels are sent as "x" instead of numbers.
            If RetracementsActive Then
                _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("param382", txt382.Text))
                _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("param50", txt50.Text))
                _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("param618", txt618.Text))
            Else
                _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("param382", "x"))
                _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("param50", "x"))
                _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("param618", "x"))
            End If
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramMMS1", txtMMS1.Text))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramMMS2", txtMMS2.Text))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramChkMMS1", chkMMS1.Checked))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramChkMMS2", chkMMS2.Checked))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramRSI", RadioButton_RSI.Checked))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramTxtRSI", txtRSI.Text))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramVolume", RadioButton_Volume.Checked))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramMACD", RadioButton_MACD.Checked))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramVolumeAD", RadioButton_VolumeAD.Checked))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramSinal", RadioButton_Signal.Checked))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramSTO", RadioButton_Stochastic.Checked))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramAmareloInf", appData.kv39k9.LowerYellowLimit.ToString()))
            _params.Add(New Microsoft.Reporting.WinForms.ReportParameter("paramAmareloSup", appData.kv39k9.UpperYellowLimit.ToString()))
            ReportViewer1.LocalReport.SetParameters(_params)
            ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox("oa51o358", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds from the file. It clears the boxes, saves the typed periods, reloads the file
    ''' (dropping any cut or custom day) and turns retracements off. It adds current quotes or a
    ''' custom day only when rows exist, then recomputes the range and draws. It does not call
    ''' LoadLastQuote, so a custom day uses the LastQuote values from the last file selection.
    ''' </summary>
    Private Sub UsrCmdEditarChart1_ChartRefresh() Handles UsrCmdEditarChart1.ChartRefresh
        ClearValues(True, True, True)
        SaveIndicatorParameters()
        If appData.kv39k9.ReadFromCSV = "True" Then
            appData.Quotes.FileName = appData.AppPath & "Dados\" & cboDataFile.SelectedItem & ".csv"
            If Not appData.Quotes.fillDataSetFromCSV() Then
            End If
        Else
            appData.Quotes.FileName = appData.AppPath & "Dados\" & cboDataFile.SelectedItem & ".txt"
            If Not appData.Quotes.fillDataSetFromTXT() Then
            End If
        End If
        ' Cleared before ShowChart, so the redraw sends "x" levels and the retracement boxes stay
        ' empty.
        RetracementsActive = False
        If appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count > 0 Then
            If RadioButton_GetCurrentQuotes.Checked Then
                Me.Cursor = Cursors.WaitCursor
                If Not appData.Quotes.GetCurrentQuotes(cboDataFile.SelectedItem) Then
                    MsgBox("Current quotes not updated")
                End If
                Me.Cursor = Cursors.Default
            End If
            If RadioButton_CustomDayForecast.Checked Then
                appData.Quotes.AddCustomDay(appData.LastQuote.Open, appData.LastQuote.High, appData.LastQuote.Low, appData.LastQuote.Close, appData.LastQuote.Volume)
            End If
        End If
        CalcRange()
        ShowChart()
    End Sub

    ''' <summary>
    ''' Keeps only the rows between the two sliders, e.g. Start 10 and Stop 40 pass (10, 40) to
    ''' CutRange. It then recomputes the slider range on the shortened table and recalculates
    ''' retracements from the new low and high texts before drawing. Equal or reversed sliders only
    ''' show a message.
    ''' </summary>
    Private Sub UsrCmdEditarChart1_ChartCut() Handles UsrCmdEditarChart1.ChartCut
        If TrackBar_Start.Value < TrackBar_Stop.Value Then
            If appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count > 0 Then
                appData.Quotes.CutRange(TrackBar_Start.Value, TrackBar_Stop.Value)
                ClearValues(True, True, True)

                CalcRange()
                ' The texts pass through ToRoundedDecimal here, while the other callers pass the
                ' raw box texts.
                appData.Indicators.CalculateRetracements(ToRoundedDecimal(txtTrackBarStart.Text).ToString(), ToRoundedDecimal(txtTrackBarStop.Text).ToString())
                ShowChart()
            End If
        Else
            MsgBox("Track Bar Start value must be less then Track Bar Stop value")
        End If
    End Sub

    ''' <summary>
    ''' RetracementsActive is set before CalculateRetracements. This lets the RetracementsCalculated
    ''' handler fill the boxes, and lets ShowChart send the real levels instead of "x".
    ''' </summary>
    Private Sub UsrCmdEditarChart1_FiboRetracements() Handles UsrCmdEditarChart1.FiboRetracements
        If appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count > 0 Then
            ClearValues(True, True, True)
            RetracementsActive = True
            CalcRange()
            appData.Indicators.CalculateRetracements(txtTrackBarStart.Text, txtTrackBarStop.Text)
            ShowChart()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the retracement boxes and clears the projections and sliders, then calculates
    ''' extensions for the selected cboFibo option. The values appear through ShowProjections; the
    ''' report is not redrawn here.
    ''' </summary>
    Private Sub UsrCmdEditarChart1_FiboProjections() Handles UsrCmdEditarChart1.FiboProjections
        If appData.Quotes.dsQuotes.tables(AppConstants.Tables.Quotes).rows.count > 0 Then
            ClearValues(False, True, True)
            appData.Indicators.CalculateExtensions(cboFibo.SelectedIndex)
            CalcRange()
        End If
    End Sub

    ''' <summary>
    ''' Lists the files matching "*." &amp; extensao in AppPath &amp; "\Dados" and returns their
    ''' names without extension, in the order GetFiles returns them. A missing folder throws, and
    ''' the caller's Catch handles it.
    ''' </summary>
    Function GetDataFiles(ByVal extensao As String) As List(Of String)
        Dim item As String = String.Empty
        Dim lstFiles As New List(Of String)
        Dim info As DirectoryInfo = New DirectoryInfo(appData.AppPath & "\Dados")
        Dim files As FileInfo() = info.GetFiles("*." & extensao)
        For I As Integer = 0 To files.Length - 1
            item = Path.GetFileNameWithoutExtension(files(I).Name)
            lstFiles.Add(item)
        Next
        Return lstFiles
    End Function
End Class
End Namespace
